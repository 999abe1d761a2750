' Declares the controls of a Windows Forms window built mostly from Infragistics buttons, labels
' and grids, along with the state it keeps: a reservation object, a mode number, a data table,
' four Double amounts, a delete result and a busy flag.
Imports BarcodeControl.Barcode
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_REZ_RezervacijaItem2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle each control's events with Handles clauses, and
    ''' Friend lets other code in the same assembly reach the controls.
    ''' </summary>
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The ToolTip shows hover text only for controls that are given a caption through its
    ''' SetToolTip method.
    ''' </summary>
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnNalog As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNalog As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnRacun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblBill As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnAvans As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRacuni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCoppy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents grdGosti As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnAddGUEST As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDeleteGUEST As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetailGUEST As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMembershipCard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMembershipCard As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListUpiti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblUpit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnInfo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so that handler must not
    ''' touch these controls directly; its completion event is raised on the UI thread when the
    ''' worker was started from there.
    ''' </summary>
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnListRezervacijaResursa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblRezervacijaResursa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label19 As System.Windows.Forms.Label

    ''' <summary>
    ''' Because this field is Public, code outside the form can read or replace the reservation
    ''' directly.
    ''' </summary>
    Public m_Reservation As REZ_ResoutceRezervacija
    Private m_Mode As Integer
    Private m_dtDataSource As DataTable
    ''' <summary>
    ''' These Double fields start at 0 until code assigns them.
    ''' </summary>
    Private dTotal As Double
    Private dPDV As Double
    Private dAvans As Double
    Private dAvans_PDV As Double
    Private iDeleteResult As Integer
    Private IsBussy As Boolean
End Class

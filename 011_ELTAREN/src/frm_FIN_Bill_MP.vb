' Declares part of a partial Windows Forms class: controls bound with WithEvents, plus private
' state for a mode, totals, number formatting, data tables, a progress form and project
' identifiers. No methods appear here, so the fields only hold state that other members of the
' class read and write.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports System.ComponentModel
Imports System.Globalization
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The same threading rules as bwFileSave apply: no control access inside DoWork, and no second
    ''' RunWorkerAsync call while it is still busy.
    ''' </summary>
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a new control moves any
    ''' Handles-clause handlers to that instance, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents btn_eRacun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_PLACANJA As System.Windows.Forms.Label
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnTransactionsMonri As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAvansList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListDescriptions As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents panFISK As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblBL_FISK2_ID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBL_FISK2_STATUS As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblZastitniKod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblJIR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtParagon As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPartnerNarudzbaBroj As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbPoslProc As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents stat_PoslovniProces As System.Windows.Forms.Label
    Friend WithEvents lblBL_FISK2_IS_EXEPTION As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtOtpremnica As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtPROJEKT As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtUGOVOR As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label32 As Label
    Friend WithEvents btnListPoslovnice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtGLN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label33 As Label

    ''' <summary>
    ''' An Integer field starts at 0 until assigned, so 0 is the value seen before any mode is set.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Private IsBussy As Boolean
    Private m_frmRep As frm_Report
    ''' <summary>
    ''' Double fields start at 0.0, so a total read before any calculation shows zero rather than
    ''' failing.
    ''' </summary>
    Private TotalAccount As Double
    ''' <summary>
    ''' Starts as Nothing; a numeric ToString given a Nothing provider falls back to the current
    ''' culture.
    ''' </summary>
    Private nfi As NumberFormatInfo
    ''' <summary>
    ''' This is public and writable from outside. Replacing the reference does not by itself refresh
    ''' any control on this form.
    ''' </summary>
    Public m_Bill As FIN_Bill
    ''' <summary>
    ''' Starts as Nothing, so any read before assignment must check for Nothing.
    ''' </summary>
    Private m_dtDataSource As DataTable
    ''' <summary>
    ''' These seven Double fields all start at 0.0 and keep their last values until reassigned.
    ''' </summary>
    Private dTotal As Double
    Private dPDV As Double
    Private dPNP As Double
    Private dAvans As Double
    Private dAvans_PDV As Double
    Private dPN As Double
    Private dPopust As Double
    ''' <summary>
    ''' Starts at 0 until a result is stored.
    ''' </summary>
    Private iDeleteResult As Integer

    Private m_COMPANY_RABAT As Double

    Private m_EXPORT_OPTION As Integer

    ''' <summary>
    ''' Stays Nothing until a progress form instance is assigned.
    ''' </summary>
    Private _FRM_PROGRESS As frm_HELP_PROGRES
    ''' <summary>
    ''' Separate from m_dtDataSource; assigning one does not change the other.
    ''' </summary>
    Private _dt As DataTable

    ''' <summary>
    ''' Both project fields start at 0 until assigned.
    ''' </summary>
    Private m_PROJECT_ID As Integer
    Private m_PROJECT_STATUS_ID As Integer

End Class

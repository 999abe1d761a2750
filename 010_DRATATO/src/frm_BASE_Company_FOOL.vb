' Declares the controls and private working state of a Windows Forms form for a company record, as
' one part of a partial class. The controls are Infragistics editors, combos, labels and buttons,
' alongside standard WinForms labels, a group box, a check box and a background worker. Each
' control is declared WithEvents, so event handlers can attach to it with Handles clauses. Address
' input comes in two parallel sets of controls, a main set and a set suffixed _Delivery.
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_BASE_Company_FOOL
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents btnSiteDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSiteAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtStreet_Delivery As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtOIB As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMB As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtZiro As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPhone As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFAX As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtWEB As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtStreet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCompanyName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblUserAssign As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDistributer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbZIP As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblMail As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWEB As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbTown As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbState As Infragistics.Win.UltraWinEditors.UltraComboEditor
    ''' <summary>
    ''' These _Delivery combos match cmbZIP, cmbTown and cmbState in type and purpose, so a change
    ''' to one address set often needs the same change in the other.
    ''' </summary>
    Friend WithEvents cmbZIP_Delivery As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbTown_Delivery As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbState_Delivery As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnDetail_Copy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grpRabat As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents neRabat As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents neOdgodaPlacanja As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_COMPANY_INFO As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so that handler must not
    ''' touch the controls above directly and should pass results back through its completion event.
    ''' </summary>
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbCOMPANY_IS_GDPR As System.Windows.Forms.CheckBox
    Friend WithEvents lblCOMPANY_IS_GDPR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPoslovnaJedinica As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnCheckCompany As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCRM As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Typed as Object, so it can hold any value, including Nothing, and must be cast before use as
    ''' a specific type.
    ''' </summary>
    Public iInsertCompanyID As Object
    Public IsChanged As Boolean
    ''' <summary>
    ''' Until assigned, the Guid holds Guid.Empty and the Integer holds zero.
    ''' </summary>
    Private gSelected_Contact_id As Guid
    Private iSelected_Site_id As Integer
    Private m_CLOSE_AVTER_INSERT As Boolean

    Public m_Company As BASE_Company
    Private m_mode As Integer
    ''' <summary>
    ''' Declared without New, so the list is Nothing until assigned and must be created before any
    ''' item is added.
    ''' </summary>
    Private m_ListBussID As List(Of Integer)


    Private m_message As String
    Private err_messageTitle As String

    ''' <summary>
    ''' Typed as Object, so it needs a cast back to Control before any control member can be used.
    ''' </summary>
    Private m_ActiveControl As Object
    ''' <summary>
    ''' Starts at zero until code assigns a count.
    ''' </summary>
    Private m_FileCount As Integer

End Class

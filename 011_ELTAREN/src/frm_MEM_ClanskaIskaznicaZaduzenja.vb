' Declares the designer-managed controls of a Windows Forms window and the state fields the other
' parts of this partial class share: the MEM_MembershipCard being shown, an edit mode, error
' message text, a chosen option value and a cls_ISAPI_FARE_FINGERPRINT object. The Dispose
' override releases the designer's component container and then hands off to the base form. Event
' handlers for the controls are attached through the WithEvents fields rather than here.
Imports DRATATO.CLS_UTIL
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.CLS_MODUL
Imports DRATATO.DAL_DB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_MEM_ClanskaIskaznicaZaduzenja
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clauses elsewhere in the class bind to
    ''' whichever control the field currently holds; assigning a new control to a field moves those
    ''' handlers with it.
    ''' </summary>
    Friend WithEvents statCardNumber As System.Windows.Forms.Label
    Friend WithEvents statNapomena As System.Windows.Forms.Label
    Friend WithEvents statVrsta As System.Windows.Forms.Label
    Friend WithEvents statDateValidity As System.Windows.Forms.Label
    Friend WithEvents datDatumValjanosti As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statOrganisation As System.Windows.Forms.Label
    Friend WithEvents statClan As System.Windows.Forms.Label
    Friend WithEvents cbActive As System.Windows.Forms.CheckBox
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListClanarinaTip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnHistory As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PonistiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents statActivity As System.Windows.Forms.Label
    Friend WithEvents PictureBoxMAIN As System.Windows.Forms.PictureBox
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblClanarinaTip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblActive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnZaduzenja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tt_INFO As System.Windows.Forms.ToolTip
    Friend WithEvents btnPosjete As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' The number, amount and date editors below are declared without the System.Windows.Forms
    ''' prefix, which relies on that namespace being imported at project level.
    ''' </summary>
    Friend WithEvents txtBrojClanskeIskaznice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents statIznos As Label
    Friend WithEvents neIznos As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents statDateUpisa As Label
    Friend WithEvents datDatumUpisa As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents panOptionOne As Panel
    Friend WithEvents statOptionOne As Label
    Friend WithEvents cbOptionOne As CheckBox
    Friend WithEvents lblOptionOne As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents statDateValidityLjecnicki As Label
    Friend WithEvents datDatumValjanostiLjecnicki As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents panDateValidityLjecnicki As Panel
    Friend WithEvents statDatePrestankaClanstva As Label
    Friend WithEvents datPrestankaClanstva As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnDokumentiIspis As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblVALIDITY_STATUS As Label
    Friend WithEvents btnMjerenja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSync As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnImageCapture_HICVISION As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Public rather than Friend or Private, so code outside the form can set the card before
    ''' showing the form and read it back afterwards.
    ''' </summary>
    Public m_ClanskaIskaznica As MEM_MembershipCard

    ''' <summary>
    ''' Private, yet still visible to every other partial part of this class, which is where it and
    ''' the title below can be filled and shown.
    ''' </summary>
    Private m_errMess As String
    Private err_messageTitle As String

    Private m_mode As Integer


    ''' <summary>
    ''' Holds no value until other code assigns one, so it reads as 0 until then.
    ''' </summary>
    Private _CHOSED_OPTION As Integer

    ''' <summary>
    ''' Stays Nothing until another part of the class creates the object, so any use of it before
    ''' that point must tolerate Nothing.
    ''' </summary>
    Private _oISAPI As cls_ISAPI_FARE_FINGERPRINT

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' disposing is False when the call comes from the finalizer, where managed objects
            ' must not be touched. components is Nothing when the designer placed no component
            ' that needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and disposes the child controls,
            ' so the controls declared above need no separate cleanup here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

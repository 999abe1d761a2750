' Designer-generated half of the contact form that declares its labels, editors, combo boxes,
' buttons and a background worker as WithEvents fields, and disposes the component container when
' the form is disposed. It also holds three fields, a contact, a mode and an active control, which
' start unset and are filled by code outside this declaration.
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Newtonsoft.Json
Imports System.Drawing.Imaging
Imports AForge.Video
Imports AForge.Video.DirectShow
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_BASE_Contact_FOOL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True) and only when
            ' the container exists, so the finalizer path skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form then releases its own handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and Friend exposes each control to
    ''' other code in the same assembly.
    ''' </summary>
    Friend WithEvents statBASE_CONTACT_TEL As System.Windows.Forms.Label
    Friend WithEvents txtPhone As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFAX As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblUserAssign As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMail2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtTitle As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDepartment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPersonRole As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtTelPrvate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMob As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtOIB As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFamilyName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents statBASE_CONTACT_COMPANY As System.Windows.Forms.Label
    Friend WithEvents cmbSEX As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMail2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMail As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents statBASE_CONTACT_CITIZENSHIPE As System.Windows.Forms.Label
    Friend WithEvents cmbCitizenship As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents statBASE_CONTACT_BIRTHDAY_PLACE As System.Windows.Forms.Label
    Friend WithEvents cmbBirthdayPlace As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnCRM As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbCONTACT_IS_GDPR As System.Windows.Forms.CheckBox
    Friend WithEvents lblCONTACT_IS_GDPR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' A BackgroundWorker raises DoWork on a pool thread, so its handler must not touch these
    ''' controls directly.
    ''' </summary>
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnWhatsApp As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Public and without an initializer, so it is Nothing until a caller assigns it.
    ''' </summary>
    Public m_Contact As BASE_Contact
    ''' <summary>
    ''' An Integer field starts at 0 until a value is assigned.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Typed as Object, so any value can be stored here without a type check.
    ''' </summary>
    Private m_ActiveControl As Object
End Class

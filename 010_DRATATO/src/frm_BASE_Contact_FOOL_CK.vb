' Partial declaration of a contact-editing Windows Forms form that holds Infragistics and standard
' WinForms controls for contact details, plus three fields for the contact, an integer mode and an
' active control. The Dispose override releases the designer component container before the base
' form is disposed.
Imports System.ComponentModel
Imports DRATATO.BASE_Contact
Imports DRATATO.WebCam
Imports System.Web.HttpUtility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_BASE_Contact_FOOL_CK
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, where disposing is True,
            ' and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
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
    Friend WithEvents Label17 As Label
    Friend WithEvents cmbSEX As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMail2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMail As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZupanija As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label22 As Label
    Friend WithEvents txtOpcina As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label18 As Label
    Friend WithEvents txtKotar As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label14 As Label
    Friend WithEvents Label25 As Label
    ''' <summary>
    ''' This is a standard WinForms CheckBox, so it exposes Checked rather than the Value property
    ''' of the Infragistics editors.
    ''' </summary>
    Friend WithEvents cbCONTACT_IS_GDPR As CheckBox
    Friend WithEvents lblCONTACT_IS_GDPR As Infragistics.Win.Misc.UltraLabel

    Public m_Contact As BASE_Contact
    ''' <summary>
    ''' Defaults to 0 until it is assigned.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Typed as Object and starts as Nothing, so callers must cast and null-check it before use.
    ''' </summary>
    Private m_ActiveControl As Object
End Class

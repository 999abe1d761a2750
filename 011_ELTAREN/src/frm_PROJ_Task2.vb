' Part of a Windows Forms form: designer-created buttons, a checkbox and labels, fields holding a
' PROJ_Task and its editing state, and a Dispose override.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_PROJ_Task2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSendMail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtDetailToText As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbPT_IS_CONFIRMED As CheckBox
    Friend WithEvents Label23 As Label
    Friend WithEvents lblPT_IS_CONFIRMED As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnKalkulatorKartica As Infragistics.Win.Misc.UltraButton

    Public m_Task As PROJ_Task
    Dim m_mode As Integer
    Public IsChanged As Boolean
    Dim m_ActiveControl As Object
    Dim m_ProjectId As Integer
    Dim m_FileCount As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not during finalization, and only
        ' if the designer created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs either way, so the form's own handle and controls are still released.
        MyBase.Dispose(disposing)
    End Sub
End Class

' Declares the controls of a Windows Forms screen, made of standard and Infragistics labels,
' checkboxes, a button, a panel and a tab page, along with a mode value and a settings object.
' Disposal releases the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_ADMIN_SYSTEM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and
            ' only if a container was created.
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
    ''' WithEvents lets handlers attach through Handles clauses and moves them to a new control
    ''' whenever one of these fields is reassigned.
    ''' </summary>
    Friend WithEvents lblSER_SKLAD_ID_KOMISIJA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pabT3 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cb_PRINT_OTPREMNICA_PRICE As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbl_PRINT_OTPREMNICA_PRICE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbPC_IN_OTPREMNICA_MANDATOTY As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblPC_IN_OTPREMNICA_MANDATOTY As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSP_DOCUMENT_PATH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSP_DOCUMENT_PATH As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cbIspisSifre As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblIspisSifre As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' Starts at 0, and m_Postavke starts at Nothing, until assigned.
    ''' </summary>
    Private m_mode As Integer
    Private m_Postavke As RM_Postavke

End Class

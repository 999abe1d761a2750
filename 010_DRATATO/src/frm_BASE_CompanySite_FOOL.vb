' Partial designer half of a company-site form: it declares the grids, buttons, labels, text
' editors, check box, split containers and background worker as fields, plus the form's own state
' fields. Its Dispose override releases the designer's component container before handing off to
' the base Form disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_BASE_CompanySite_FOOL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' The container is released only on an explicit Dispose, where disposing is True, and
            ' only if it was ever created.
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
    ''' WithEvents lets handlers bind to these controls with Handles clauses, and Friend exposes
    ''' them to code in the same assembly.
    ''' </summary>
    Friend WithEvents btnListDistributer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblDistributer As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnContactDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdContacts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnContactDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnContactAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGroupDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGroupAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnDetail_Copy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbCOMPANY_IS_GDPR As System.Windows.Forms.CheckBox
    Friend WithEvents lblCOMPANY_IS_GDPR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPoslovnaJedinica As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtGLN As Infragistics.Win.UltraWinEditors.UltraTextEditor


#Region "DECLARATIONS" '<================================================================================================== DEKLARACIJE

    ''' <summary>
    ''' These public fields can be read and set by any code holding a reference to the form.
    ''' </summary>
    Public iInsertCompanyID As Object
    Public IsChanged As Boolean
    Public m_Company As BASE_Company
    Private m_mode As Integer
    ''' <summary>
    ''' This list stays Nothing until something assigns it, so it must be created before items are
    ''' added.
    ''' </summary>
    Private m_ListBussID As List(Of Integer)
    Private m_message As String
    Private err_messageTitle As String
    Private m_ActiveControl As Object

    ''' <summary>
    ''' Starts at zero, the Integer default, until code assigns it.
    ''' </summary>
    Private m_FileCount As Integer


#End Region 'DECLARATIONS

End Class

' Declares part of a Windows Forms form: its buttons, checkbox and background worker as WithEvents
' fields, plus private fields for a filter, a result DataTable, a report form, an Excel workbook
' and a progress form. Dispose releases the designer component container before the base form
' disposes itself.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_FIN_SellerOrderList_Administration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, not during finalization;
        ' components stays Nothing if the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs in both cases so the base form frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbKontakt As System.Windows.Forms.CheckBox
    Friend WithEvents bwWork As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton

    Dim m_Filter As BASE_FILTER
    Dim m_FilterIspis As String
    Dim m_dtResult As DataTable
    Dim bIsSelectActive As Boolean

    ''' <summary>
    ''' These fields are public, so code outside the form can read the chosen ID, name and grid
    ''' rows.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
    Dim m_FORM_LOADED As Boolean

    Dim m_frmRep As frm_Report
    Dim m_Path As String
    Dim m_OPTION_CHOSED As Integer

    Dim myWorkbook As Infragistics.Documents.Excel.Workbook
    Dim _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES

End Class

' Designer-side partial of a Windows form: it declares the form's Infragistics and WinForms
' controls, private fields for filter state and a result table, and public fields exposing a
' chosen ID and selected grid rows, and its Dispose releases the designer container before the
' base form cleans up.
Imports DRATATO
Imports DRATATO.BASE_CORE
Imports DRATATO.BASE_FILTER
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_IZV_FIN_SO_ARTIKLI_POJED
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in the other part of this partial class attach to these controls
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents btnColapse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExpand As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panArtGroupMain As System.Windows.Forms.Panel
    Friend WithEvents btnListNadGroups As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNadGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbGroupMain As System.Windows.Forms.CheckBox
    Friend WithEvents cbProfitniCentar As System.Windows.Forms.CheckBox
    Friend WithEvents panProfitniCentar As System.Windows.Forms.Panel
    Friend WithEvents lblProfitniCentar As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListProfitniCentri As Infragistics.Win.Misc.UltraButton

    Private m_Filter As DRATATO.BASE_FILTER
    Private m_FilterIspis As String
    Private m_dtResult As DataTable
    ''' <summary>
    ''' Public so callers can read them after showing the form; they start as 0 and Nothing.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only when disposing is True, so a finalizer call
        ' never touches managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class

' Partial designer-side part of a Windows list form: it disposes the form's component container
' and declares the event-bound controls plus fields for filter state, a result DataTable, the
' caller-visible selection, and report, Excel workbook and progress-form references.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports Infragistics.Win
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RezervacijeLista
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container exists only if the designer added components, and disposing is False on
        ' finalizer calls, when managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs regardless of disposing so the base form still releases its handle and controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class attach to this worker's events.
    ''' </summary>
    Friend WithEvents bwWork As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As System.Windows.Forms.Label


#Region "Class Varijable"
    Dim m_Filter As BASE_FILTER
    Dim m_FilterIspis As String
    Dim m_dtResult As DataTable

    Dim bIsSelectActive As Boolean
    ''' <summary>
    ''' Public so code outside the form can read the chosen id, name and selected rows.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String
    Public CHOSED_ROWS As SelectedRowsCollection

    Dim m_FORM_LOADED As Boolean

    Private m_frmRep As frm_Report
    Private m_Path As String
    Private m_OPTION_CHOSED As Integer

    Dim myWorkbook As Workbook

    Private _FRM_PROGRESS As frm_HELP_PROGRES
    Private m_LIST_COLUMN_FILTER_ACTIVE As Object

#End Region

End Class

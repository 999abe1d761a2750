' Declares the controls, components and private state of a Windows Forms form built mostly from
' Infragistics controls, along with two background workers, a tooltip and a grid-to-Excel
' exporter. Dispose releases the designer's component container and then always hands off to the
' base form's disposal. The private fields hold per-form state, such as DataTables, running totals
' and value lists, that the rest of the class shares.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so managed components
            ' must not be touched. The Nothing check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally means the base form still releases its window handle even if
            ' disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents lblSO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMjestoTroska As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListMjestoTroska As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnAutoImport As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so that handler must not
    ''' touch the form's controls directly. Its progress and completion events return to the UI
    ''' thread when the worker is started from that thread.
    ''' </summary>
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrintKolicine As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents btnRaspolozivost As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRecalculate_PRICES As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListStrojevi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblStroj As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnIzvozSwing As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArticleList_TOUCH As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwImportExcel As System.ComponentModel.BackgroundWorker

#Region "DECLARATION"
    Private m_mode As Integer
    Private IsBussy As Boolean

    Private TotalAccount As Double
    Private nfi As Globalization.NumberFormatInfo

    Public m_DODUMENT As RM_Document

    Private m_ds_Stavke As DataTable
    Private m_ds_ZavisniTroskovi As DataTable

    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer

    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList
    Private oDV As DataView
    Private _IS_MATERIJALNO As Boolean

    Private _DT_KOM As DataTable
    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES
    Private m_EXPORT_OPTION As Integer
    Private _dt As DataTable
    Private m_DT As DataTable
#End Region

End Class

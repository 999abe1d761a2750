' Declares the controls of a Windows Forms form together with the private state fields that the
' rest of the class works with, and releases the designer's component container when the form is
' disposed. Each control is declared WithEvents, so handler methods elsewhere in the class can
' attach to its events through Handles clauses. The fields hold an RM_Document instance,
' DataTables, Double values and Infragistics value lists, but the code here only declares them and
' never assigns them.
Imports System.ComponentModel
Imports System.Resources
Imports DRATATO.Common
Imports System.Net.Mail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_RM_POCETNO_STANJE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents statCompany As System.Windows.Forms.Label
    Friend WithEvents btnListaSkladista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtDateDocument As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents statUserCreated As System.Windows.Forms.Label
    Friend WithEvents statDateCreated As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents lblTitle3 As System.Windows.Forms.Label
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so any control on this
    ''' form may only be touched from its ProgressChanged or RunWorkerCompleted handlers, which are
    ''' raised back on the UI thread when RunWorkerAsync is called from it.
    ''' </summary>
    Friend WithEvents bwFileSave As System.ComponentModel.BackgroundWorker
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents pan4 As System.Windows.Forms.Panel
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents cmsCoppy As ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSendMail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblDocLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSKLADISTA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDateCreated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserCreated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents grdStavke As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblStornedByDocument As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Label
    Friend WithEvents lblStornedDocument As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents btnStorn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArticleList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' This component writes the rows and columns of an UltraGrid into an Excel workbook.
    ''' </summary>
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSNList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As Label
    Friend WithEvents lblSN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnImport As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The threading rule for bwFileSave holds here as well: the DoWork handler must not read or
    ''' write grid or label controls directly.
    ''' </summary>
    Friend WithEvents bwImportExcel As System.ComponentModel.BackgroundWorker
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip

    'COMMON
    Private m_mode As Integer 'PRIHVACENE VRIJENDOSTI SU FrmMode
    Private IsBussy As Boolean
    Private TotalAccount As Double
    ''' <summary>
    ''' A NumberFormatInfo can be passed to ToString or Parse so that number text is formatted and
    ''' read the same way whatever the current culture is.
    ''' </summary>
    Private nfi As System.Globalization.NumberFormatInfo
    ' --------------------------------------------------------------------------------------------------------
    ' OVO SU POLJA KOJA TREBA POPUNITI ZA SVAKI DOCUMENT ----------------------------------------------------
    Private m_DODUMENT As RM_Document
    Private m_ds_Stavke As DataTable
    Private m_ds_ZavisniTroskovi As DataTable
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer 'Sadrzi povratnu vrijednost funkcije (rez) pri izbrisu stavke
    ' --------------------------------------------------------------------------------------------------------
    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList
    Private _IS_MATERIJALNO As Boolean
    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES

    Private m_DT As DataTable

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base Dispose still runs, and releases the window handle and
        ' child controls, even if disposing the component container throws.
        Try
            ' When disposing is False, the call comes from the finalizer and other managed objects
            ' must not be touched. The container stays Nothing if the designer added no components
            ' that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

' A partial WinForms form class that declares the Infragistics and standard controls placed by the
' form designer, plus private fields for the form's working state. Every control field is declared
' WithEvents, so handler methods elsewhere in the partial class can bind to their events through
' Handles clauses. The state fields keep their type defaults until other code assigns them: zero
' for numbers, False for flags and Nothing for object references.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports DRATATO.HELPER_Class
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The shared-controls pages hold controls that appear on every tab of the tab control, not on
    ''' a single page.
    ''' </summary>
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage7 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan5 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblWO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnAutoImport As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so that handler must not
    ''' touch these controls directly. UI updates belong in ProgressChanged or RunWorkerCompleted,
    ''' which are raised on the UI thread when the worker is started from it.
    ''' </summary>
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents lblStavka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbOtkupniBlok As System.Windows.Forms.CheckBox
    Friend WithEvents btnSNList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblSN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbOtpremnica As System.Windows.Forms.CheckBox
    Friend WithEvents btnInfo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblSDZ_DOCUMENT_NAME_EXTERNAL As System.Windows.Forms.Label
    Friend WithEvents sc1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOtkupniBlok_POS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOtkupniBlok_A4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnUlazniRačun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreview_SamoKolicine As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisDeklaracija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisEtiketa_ALL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisDeklaracija_ALL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnStorn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisEtiketa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnRecalculate_PRICES As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIzdatnica As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIzvozSwing As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OpenFileDialog_Main As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' This is a second, independent worker. Each BackgroundWorker throws if RunWorkerAsync is
    ''' called while it is already busy, so check IsBusy before starting it again.
    ''' </summary>
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnOldNC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAnalotikaOtkupa As Infragistics.Win.Misc.UltraButton

#Region "Variables"
    Private m_mode As Integer
    Private IsBussy As Boolean
    Private TotalAccount As Double
    ''' <summary>
    ''' Stays Nothing until assigned. A null format provider makes .NET formatting fall back to the
    ''' current culture.
    ''' </summary>
    Private nfi As System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' This is the only Public field, so code outside this class can read or replace the document
    ''' object the form works on.
    ''' </summary>
    Public m_DODUMENT As RM_Document
    ''' <summary>
    ''' Both DataTable fields start as Nothing, so code that reads their rows must run after they
    ''' are assigned.
    ''' </summary>
    Private m_ds_Stavke As System.Data.DataTable
    Private m_ds_ZavisniTroskovi As System.Data.DataTable
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    ''' <summary>
    ''' This flag and _IS_MALOPRODAJA four lines below are separate fields. Each keeps its own
    ''' value, so setting one leaves the other unchanged.
    ''' </summary>
    Private m_IS_MALOPRODAJA As Boolean
    ''' <summary>
    ''' These three ValueList fields can serve as drop-down item sources for Infragistics editors or
    ''' grid columns, and each is Nothing until filled.
    ''' </summary>
    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList
    Private m_Barcode As Infragistics.Win.ValueList
    Private _IS_MALOPRODAJA As Boolean
    Private _IS_MATERIJALNO As Boolean
    Private oDV As DataView
    ''' <summary>
    ''' Holds no progress form until one is created and assigned.
    ''' </summary>
    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES
    Private _dt As DataTable

    Private m_EXPORT_OPTION As Integer
    Private m_MARZA_PERCENTAGE As Double
    Private M_IMPORTED_ID As Integer


#End Region


End Class

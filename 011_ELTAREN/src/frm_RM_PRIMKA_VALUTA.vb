' Declares the controls and private state of a Windows Forms form built mainly on Infragistics
' editors, buttons, labels, a tab control and a grid Excel exporter. Alongside the controls it
' holds an RM_Document, data tables with their view, value lists, a background worker and a
' reference to a frm_FIN_ArticleList form. Controls declared WithEvents can be wired to handlers
' through Handles clauses, so events flow from these fields into the form's code.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel
Imports System.Globalization
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnArticleList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisEtiketa_ALL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisEtiketa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDiscount As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents btnIspisDeklaracija_ALL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisDeklaracija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnUlazniRačun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblUL_RN_IZNOS As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblUL_RN_LABEL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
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
    ''' DoWork of a BackgroundWorker runs on a thread-pool thread, so the controls declared here
    ''' should be updated from its ProgressChanged or RunWorkerCompleted handlers, which run on the
    ''' thread that started it.
    ''' </summary>
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblValuta As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListValute As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents neTecaj As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cbColumnFitWindow As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreview_SamoKolicine As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblStavka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The exporter writes an UltraGrid's rows and layout into an Infragistics Excel workbook.
    ''' </summary>
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

    Private m_mode As Integer
    Private IsBussy As Boolean
    Private TotalAccount As Double
    ''' <summary>
    ''' A NumberFormatInfo fixes the decimal and group separators for any number formatted or parsed
    ''' with it, independent of the thread's current culture.
    ''' </summary>
    Private nfi As NumberFormatInfo

    ''' <summary>
    ''' Being Public, this field can be read or replaced from outside the form.
    ''' </summary>
    Public m_DODUMENT As RM_Document
    Private m_ds_Stavke As DataTable
    Private m_ds_ZavisniTroskovi As DataTable

    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    Private m_IS_MALOPRODAJA As Boolean
    ''' <summary>
    ''' An Infragistics ValueList maps stored values to display text, so each of these three lists
    ''' can serve as a grid column's lookup.
    ''' </summary>
    Private m_Articals As ValueList
    Private m_Sifra As ValueList
    Private m_Barcode As ValueList
    ''' <summary>
    ''' WithEvents lets Handles clauses receive events from whichever frm_FIN_ArticleList instance
    ''' is assigned here, and reassigning the field moves the subscription to the new instance.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList


    ''' <summary>
    ''' This is a separate field from m_IS_MALOPRODAJA, so setting one leaves the other unchanged.
    ''' </summary>
    Private _IS_MALOPRODAJA As Boolean
    Private oDV As DataView

    Private _IS_MATERIJALNO As Boolean

    Private _FRM_PROGRESS As frm_HELP_PROGRES

    Private _dt As DataTable

End Class

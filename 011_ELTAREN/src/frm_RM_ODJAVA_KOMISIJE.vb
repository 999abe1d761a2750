' Declares the form's designer controls (buttons, a grid-to-Excel exporter and a background
' worker), its private working state for a document, its item rows and totals, and a Dispose
' override that releases the designer component container before the base form cleans up.
Imports DRATATO.FormParameters
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.Misc
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel
Imports DRATATO.PriceCalculation
Imports System.Globalization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_ODJAVA_KOMISIJE
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    ''' <summary>
    ''' WithEvents lets any Handles clause in this class bind to whichever worker is assigned to
    ''' this field.
    ''' </summary>
    Friend WithEvents bwOdjava As System.ComponentModel.BackgroundWorker
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreview_SamoKolicine As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton

	Private m_mode As Integer 'mode - 1 --New : 0 - Edit
    Private IsBussy As Boolean
    Private TotalAccount As Double
    Private nfi As NumberFormatInfo

    Private m_DODUMENT As RM_Document
    Private m_ds_Stavke As DataTable

    Private dTotal As Double
    Private dPDV As Double

    Private iDeleteResult As Integer

    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList

    Private _DT_KOM As DataTable

    Private oDV As DataView


    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			' Components are released only on an explicit dispose, not on the finalizer path, and
			' only if the container was created.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' Placed in Finally so the base form is always disposed, even if releasing the
			' components throws.
			MyBase.Dispose(disposing)
		End Try
	End Sub
End Class

' Designer half of a Windows Forms form. It declares the Infragistics buttons, grid Excel
' exporter, background worker and tooltip as WithEvents fields, so Handles clauses in the form's
' other partial code can attach to their events. It also declares private fields shared with that
' code: an RM_Document, DataTables, value lists, a DataView and running totals. On disposal it
' releases the designer component container.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DRATATO.clsBASE
Imports System.Xml.Serialization
Imports Infragistics
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_ZAMJENA_ARTIKALA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form still disposes its handle and child controls
        ' even if disposing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose, not during
            ' finalization, and the Nothing check covers a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAutoImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRecalculate_PRICES As Infragistics.Win.Misc.UltraButton

    Private m_mode As Integer
    Private IsBussy As Boolean
    Private TotalAccount As Double
    Private nfi As System.Globalization.NumberFormatInfo
    Private m_DODUMENT As RM_Document
    Private m_ds_Stavke As DataTable
    Private m_ds_ZavisniTroskovi As DataTable
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    Private m_Articals As ValueList
    Private m_Sifra As ValueList
    Private oDV As DataView
    Private _DT_KOM As DataTable

    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES
End Class

' Part of a Windows Form class: it declares toolbar buttons and an Excel grid exporter, private
' fields for mode, busy flag, totals, number format, document, item table and value lists, and the
' Dispose override that releases the designer's component container.
Imports TELRAVO_KALKULACIJE
Imports System.Data.SqlClient
Imports DRATATO.SharedClass
Imports DRATATO.CLS_TDS_INSERT
Imports DRATATO.FILES_SHARED_CLASS
Imports System.Net.Mail
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_POVRAT_DOBAVLJACU
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The WithEvents declarations on controls let handler methods elsewhere in the class attach to
    ''' their events through Handles clauses.
    ''' </summary>
    Public WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Public WithEvents btnPrintKolicine As Infragistics.Win.Misc.UltraButton
    Public WithEvents btnRecalculate_PRICES As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRaspolozivost As Infragistics.Win.Misc.UltraButton

    Private m_mode As Integer
    Private IsBussy As Boolean
    Private TotalAccount As Double
    Private nfi As System.Globalization.NumberFormatInfo
    Private m_DODUMENT As RM_Document
    Private m_ds_Stavke As DataTable
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList
    ''' <summary>
    ''' Declared WithEvents so events raised by this list form can be handled in this class.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing the components throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), and
            ' only if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' Declares the form's WinForms and Infragistics controls and the fields that hold its document,
' data tables, totals, value lists and discount data, and releases the designer's component
' container when the form is disposed. The owned components are freed before the base form's own
' teardown runs.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Shared
Imports System.Globalization
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure MyBase.Dispose always runs, even if disposing the component
        ' container throws.
        Try
            ' Components are freed only on an explicit Dispose (disposing True), not during
            ' finalization, and only when the container was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls; assigning a new instance to one of
    ''' these fields moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents btnPrint_A4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSNList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As Label
    Friend WithEvents lblSN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnRecalculate_PRICES As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents btnInfo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListPoslovnice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label7 As Label
    Friend WithEvents txtLocationDeliverly As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnPrintPreview_Prices As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRaspolozivost As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListProfitniCentri As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblProfitniCentar As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label22 As Label
    Friend WithEvents btnIzvozSwing As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton

#Region "CONSTRCTION"
    Dim m_mode As Integer
    Dim IsBussy As Boolean
    Dim TotalAccount As Double

#Region "mothers"

    Dim nfi As System.Globalization.NumberFormatInfo
    Dim m_DODUMENT As RM_Document

    Dim m_ds_Stavke As DataTable
    Dim m_ds_ZavisniTroskovi As DataTable

    Dim dTotal As Double
    Dim dPDV As Double
    Dim iDeleteResult As Integer

#End Region

#End Region

#Region "Standard Para"
#End Region

#Region "ARTICALS"
    ''' <summary>
    ''' Infragistics ValueList objects, which UltraGrid columns can use as dropdown value sources;
    ''' separate lists are kept for articles, Sifra and Barcode.
    ''' </summary>
    Dim m_Articals As Infragistics.Win.ValueList
    Dim m_Sifra As Infragistics.Win.ValueList
    Dim m_Barcode As Infragistics.Win.ValueList

#End Region

#Region "DISCOUNT"
    ''' <summary>
    ''' Until they are assigned, the price-list table is Nothing and m_COMPANY_RABAT is 0.
    ''' </summary>
    Dim m_dt_CompanyCjenik As DataTable
    Dim m_COMPANY_RABAT As Double
#End Region

#Region "FORM CONFIGURATION"
#End Region


End Class

' Holds the designer half of a Windows Forms partial class: it releases the designer's component
' container on disposal and declares the WithEvents controls, mostly Infragistics editors, labels
' and buttons, plus a background worker and a file dialog. The private fields after the controls
' keep the form's working state, such as its mode, a busy flag, running totals and the bill
' objects, and every part of the partial class can reach them. Imports apply per file, so other
' parts of the class need their own.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports System.Xml
Imports Infragistics.Win
Imports System.Web.Script.Serialization
Imports BarcodeStandard.Type


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_FIN_UlazniRacun
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose, when disposing is True; a call
            ' with False, as from finalization, leaves them alone, and a Nothing container is
            ' skipped.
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
    ''' WithEvents lets handlers elsewhere in the class bind to these controls through Handles
    ''' clauses; each field stays Nothing until a control is assigned to it.
    ''' </summary>
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtDateKnjizenja As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPOZIV_NA_BROJ As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nePriceEUR As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSN_Label As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnAutoImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OpenFileDialog_Main As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnListProfitniCentri As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblProfitniCentar As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents nePRM_ZAV_TROS_NO_BILL As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nePRM_NABAVA As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nePRM_ZAV_TROS As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnInfo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnSNList As Infragistics.Win.Misc.UltraButton

    Private m_mode As Integer '* 1 = dodavanje novog
    '* 2 = editiranje 
    Private IsBussy As Boolean 'identifikuje da li je forma zauzeta
    Private m_frmRep As frm_Report 'forma za stampanje
    Private TotalAccount As Double 'ukupni saldo

    Private nfi As System.Globalization.NumberFormatInfo
    '*** DATA
    Public m_Bill As FIN_UlazniRacun
    Private m_Bill_Template As FIN_UlazniRacun

    Private m_SkladDoc As RM_Document ' Skladisni dokument vezan za otpremnicu izlaza
    Private m_dtDataSource As DataTable  'table nepostojecih artikala
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    ''' <summary>
    ''' Nothing here creates an XML document, so this field stays Nothing until one is assigned.
    ''' </summary>
    Private m_e_bill_xml As XmlDocument
End Class

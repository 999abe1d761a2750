' Declares the controls and fields of a purchase order form and releases its designer component
' container on disposal. The controls are Infragistics labels, buttons, a text editor and a grid
' Excel exporter, along with standard labels, a panel and a background worker. The fields hold
' shared form state, such as a mode number, a busy flag, a report form, running Double totals, a
' number format, a seller order and a data table.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The container is Nothing when the form has no non-visual components.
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
    ''' Because these fields are WithEvents, any Handles clauses bound to them attach when the field
    ''' is assigned and detach when it is reassigned.
    ''' </summary>
    Friend WithEvents lblDateCreated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserCreated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPonuda As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents statUserCreated As System.Windows.Forms.Label
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSO_LABELA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserResponsable As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNaziv As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblWO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' DoWork runs on a thread pool thread, so it must not update controls directly. Progress and
    ''' completion handlers run back on the UI thread.
    ''' </summary>
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnSendMailOrder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAutoImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblSN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreviewQuery As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSendMailQuery As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_DOC_MV_Type As System.Windows.Forms.Label
    Friend WithEvents panPN As System.Windows.Forms.Panel
    Friend WithEvents lblPovratnaNaknada As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnSNList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

    Private m_mode As Integer
    Private IsBussy As Boolean

    Private m_frmRep As frm_Report
    Private TotalAccount As Double
    Private nfi As System.Globalization.NumberFormatInfo

    ''' <summary>
    ''' The field is Public, so other classes can read or replace the seller order directly.
    ''' </summary>
    Public m_SellerOrder As FIN_SellerOrder

    Private m_dtDataSource As DataTable

    'define variables
    Private dTotal As Double
    ''' <summary>
    ''' These Double fields start at 0 until code assigns them.
    ''' </summary>
    Private dPDV As Double
    Private dPNP As Double
    Private dPN As Double

    Private iDeleteResult As Integer


    Public m_IS_PP_MARZA As Boolean 'FALSE

End Class

' Declares the designer-managed half of a Windows form: a Dispose override that releases the
' designer component container before the base form's cleanup, a few labels and a button, and
' private working fields for a mode, a busy flag, totals, a document object, two data tables and
' two value lists.
Imports DRATATO.DATABASE
Imports HELPER_OBJECTS
Imports DRATATO.BASE
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Windows.Forms
Imports System.Globalization
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports ELTAREN.HELPER
Imports System.Data.SqlClient
Imports DOCUMENT_ENTITY
Imports SALES_OBJECTS
Imports FIN_OBJECTS.FIN_OBJECTS
Imports AGENT_OBJECTS
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports LIB_FORMS
Imports IzracunKamata.Objects

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_POVRAT_KUPCA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Nothing check covers a container that was never assigned; when disposing is
            ' False, only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles bind to these controls.
    ''' </summary>
    Friend WithEvents Label5 As Label
    Friend WithEvents lblSN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSOList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblSO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As Label

    ''' <summary>
    ''' None of these fields is initialized here, so objects stay Nothing and numbers stay zero
    ''' until assigned.
    ''' </summary>
    Dim m_mode As Integer
    Dim IsBussy As Boolean
    Dim TotalAccount As Double
    Dim nfi As NumberFormatInfo
    Dim m_DODUMENT As RM_Document
    Dim m_ds_Stavke As DataTable
    Dim m_ds_ZavisniTroskovi As DataTable

    Dim dTotal As Double
    Dim dPDV As Double
    Dim iDeleteResult As Integer
    Dim m_Articals As ValueList
    Dim m_Sifra As ValueList

End Class

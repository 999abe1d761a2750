' Declares the fields that the other parts of this partial Windows Forms class share, such as a
' grid exporter, two child list forms, data tables and numeric totals.
Imports Infragistics.Win
Imports DRATATO._baseClass

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that methods can handle the exporter's events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

#Region " Member Declaration "

    Private m_mode As Integer
    Private IsBussy As Boolean
    Private m_frmRep As frm_Report
    Private TotalAccount As Double
    Private nfi As System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' Unlike the other fields, this one is Public, so code outside the form can read or replace
    ''' it.
    ''' </summary>
    Public m_Nalog As SER_Nalog

    Private m_dtDataSource As DataTable
    Private dTotal As Double
    Private dPDV As Double

    Private iDeleteResult As Integer

    Private m_SKLADISTE_TIP As Integer

    ''' <summary>
    ''' WithEvents lets the form handle events raised by these child forms through Handles clauses.
    ''' </summary>
    Dim WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Dim WithEvents m_FRM_LIST_RADNJE As frm_ITEM_LIST

    Private m_Rezervacija As REZ_ResoutceRezervacija

    Dim _dt As DataTable

    Dim m_active_num_editor As Infragistics.Win.UltraWinEditors.UltraNumericEditor

#End Region

End Class

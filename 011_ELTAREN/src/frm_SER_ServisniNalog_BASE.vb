' Declares the fields of a partial Windows Forms form: a designer component container, a button,
' integer and Boolean state, numeric totals, a data table, and references to other forms and
' objects; no methods appear here.
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnListOrganizationUnits As Infragistics.Win.Misc.UltraButton

    Private m_mode As Integer
    Private IsBussy As Boolean

    Private m_frmRep As frm_Report

    Private TotalAccount As Double
    Private nfi As Globalization.NumberFormatInfo
    ' ---- Stari DATA ----

    Public m_Nalog As SER_Nalog

    Dim m_dtDataSource As DataTable

    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    ''' <summary>
    ''' WithEvents lets methods of this class handle events raised by these form instances through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Private WithEvents m_FRM_LIST_RADNJE As frm_ITEM_LIST

    Private m_SKLADISTE_TIP As Integer
    Private m_Rezervacija As REZ_ResoutceRezervacija

End Class

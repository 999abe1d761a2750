' Declares part of a designer-generated Windows form, holding two WithEvents controls and several
' private and public state fields; with no logic here, every field starts at its type default
' (zero, False or Nothing) until other code assigns it.
Imports DRATATO.ModulConstants.GridExtensions
Imports TemplateWord.ENG
Imports TemplateWord.SRB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets methods in this class handle the button's events through Handles clauses.
    ''' </summary>
    Friend WithEvents btnListSO As Infragistics.Win.Misc.UltraButton

    Private m_mode As Integer
    Private IsBussy As Boolean
    ''' <summary>
    ''' Public, so code outside the form can read or set it directly.
    ''' </summary>
    Public ISChanged As Boolean
    Private m_frmRep As frm_Report
    Private TotalAccount As Double
    Dim nfi As System.Globalization.NumberFormatInfo
    Public m_Nalog As SER_Nalog
    Private m_dtDataSource As DataTable
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    Private m_SKLADISTE_TIP As Integer
    Private M_OPTION_LOAD_ONLY_NORMATIV_MATERIJAL As Boolean
    Private m_Rezervacija As REZ_ResoutceRezervacija
    Private ART_LIST_SHOW_FIRST As Boolean
    Private m_FileCount As Integer
    Private _CHOSED_OPTION As Integer

End Class

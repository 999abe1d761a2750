' Declares part of a Windows Forms form class: the controls bound by the designer, mostly
' Infragistics labels, buttons, text editors and a calendar combo, and private fields holding a
' mode, a busy flag, totals, a data table and references to child list forms. Nothing here assigns
' these fields, so each holds its default until other parts of the class set it.
Imports DRATATO.BASE
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that handler methods using Handles clauses on these controls are
    ''' attached when the designer assigns each control instance.
    ''' </summary>
    Friend WithEvents statSER_DODJELJEN As System.Windows.Forms.Label
    Friend WithEvents lblUserAssigned As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNalogType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtDatePrijem As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnListRadnje As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCoppy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblOrganizationUnit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListOrganizationUnits As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pan5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtOpis_KON As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTitle5 As System.Windows.Forms.Label
    Friend WithEvents txtOpis_TH As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTitle3 As System.Windows.Forms.Label
    Friend WithEvents txtOpis_DG As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents btnListNalazi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblRezervacija As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBirthday As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSendMail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListSO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label6 As Label

    ''' <summary>
    ''' Private state shared by the class's other members; none is initialized here, so numbers
    ''' start at 0, IsBussy at False and object references at Nothing.
    ''' </summary>
    Private m_mode As Integer
    Private IsBussy As Boolean
    Private m_frmRep As frm_Report
    Private TotalAccount As Double
    Private nfi As System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' Public, so code outside the form can read or replace the SER_Nalog instance it holds.
    ''' </summary>
    Public m_Nalog As SER_Nalog
    Private m_dtDataSource As DataTable
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    ''' <summary>
    ''' With WithEvents, Handles-bound handlers follow whatever instance is assigned to these fields
    ''' and detach when a field is set to Nothing.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Private WithEvents m_FRM_LIST_RADNJE As frm_ITEM_LIST
    Private m_SKLADISTE_TIP As Integer
    Private m_Rezervacija As REZ_ResoutceRezervacija

End Class

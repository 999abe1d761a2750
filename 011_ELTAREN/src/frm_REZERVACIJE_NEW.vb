' Declares the designer-managed controls of a Windows Forms form: week and month schedule views,
' checkbox-and-panel filter groups, action buttons, a grid Excel exporter, a timer and a
' background worker. It also declares private state for filtering, data tables, printing, fonts
' and a chosen record identifier. No methods appear here, and every field starts at its type's
' default value.
Imports DRATATO
Imports Infragistics.Win.UltraWinSchedule

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these controls attach automatically;
    ''' assigning a new instance to one of these fields moves those handlers from the old object to
    ''' the new one.
    ''' </summary>
    Friend WithEvents lblTipResursa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblKorisnik As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Handlers for this worker's DoWork event run on a thread-pool thread, so they must not touch
    ''' the form's controls directly.
    ''' </summary>
    Friend WithEvents bwAutoRefresh As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbl_DATA_DATE_INFO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panPoslJed As System.Windows.Forms.Panel
    Friend WithEvents btnListPoslJed As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPoslJed As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbPoslJed As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may update controls but
    ''' blocks the form while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraWeekView1 As Infragistics.Win.UltraWinSchedule.UltraWeekView
    Friend WithEvents UltraMonthViewSingle1 As Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
    Friend WithEvents panGrupa As System.Windows.Forms.Panel
    Friend WithEvents cbGroup1 As System.Windows.Forms.CheckBox
    Friend WithEvents panGrupa1 As System.Windows.Forms.Panel
    Friend WithEvents btnListGrup1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblGrup1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbGroup2 As System.Windows.Forms.CheckBox
    Friend WithEvents panGrupa2 As System.Windows.Forms.Panel
    Friend WithEvents btnListGrup2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblGrup2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbContact As System.Windows.Forms.CheckBox
    Friend WithEvents panContact As System.Windows.Forms.Panel
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbCapacityFiled As System.Windows.Forms.CheckBox

    Private m_Filter As BASE_FILTER
    Private m_FilterIspis As String
    Private m_Reservations As DataTable
    Private m_ErrMess As String
    Private m_OWNERS As DataTable


    ''' <summary>
    ''' Until assigned, this holds the enum member whose value is zero.
    ''' </summary>
    Private mvarViewStyle As mod_Global_FIN.ViewStyleEnum
    Private m_GroupIndex As Integer
    Private m_IsChoseForm As Boolean

    Private m_RER_OBJECT_TYPE As Integer
    Private m_REZERVATION_RESOURCE_USER As RS_Item
    ''' <summary>
    ''' Auto-implemented property with a hidden backing field; it reads as Nothing until set.
    ''' </summary>
    Private Property AllPropertiesMember As String

    Private sFindText As String

    Private m_DatumPodataka As DateTime

    Private MainPrintCounter As Integer
    Private PageNumber As Integer

    ''' <summary>
    ''' Being a public field, code outside the form can replace it at any time; it is Nothing until
    ''' assigned.
    ''' </summary>
    Public Print_Appointments_Collection As AppointmentsSubsetCollection


    ''' <summary>
    ''' Font objects hold GDI resources and implement IDisposable; these font fields start as
    ''' Nothing.
    ''' </summary>
    Private Cur_Font_Heigth As Integer
    Private Cur_Font_ForDayItem As Font


    ' font
    Private v_Font_Normal As Font                  ' za naslov tabele, nazive stvari 
    Private v_Font_Bold_1 As Font                  ' Za ispis vrijednosti 
    Private v_Font_Bold_2 As Font                  ' Za ispis vrijednosti 
    Private v_Font_Small As Font

    'RECTANGLE 
    Private ImageSize_Width As Integer
    Private ImageSize_Heigth As Integer


    ''' <summary>
    ''' Reads as 0 until some code assigns it, so an unset value and a real 0 look the same through
    ''' this field alone.
    ''' </summary>
    Public CHOSED_ID As Integer

End Class

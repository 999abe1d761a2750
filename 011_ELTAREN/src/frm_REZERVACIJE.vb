' Declares the state kept by the reservations form. Designer controls are declared WithEvents, and
' the form holds a filter object and data tables for reservations and owners. Public Color fields
' hold calendar and header appearance. Fonts, brushes, pens, rectangles and string formats are
' held as class-level fields for drawing printed output. Being fields rather than locals, the
' printing values carry over from one call to the next until something reassigns them.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports DRATATO.STRINGS
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control in this block is declared WithEvents, so a method can attach to its events with
    ''' a Handles clause instead of AddHandler.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddReservarion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAppointmentMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditAppointmentMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' UltraCalendarInfo is the Infragistics component that holds appointments and owners, and
    ''' UltraCalendarLook holds the shared appearance. Schedule controls bound to both show the same
    ''' data with the same look.
    ''' </summary>
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarLook1 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' UltraSchedulePrintDocument prints schedule views from the calendar data it is given, and it
    ''' can be shown through the print preview dialogs declared here.
    ''' </summary>
    Friend WithEvents UltraSchedulePrintDocument1 As Infragistics.Win.UltraWinSchedule.UltraSchedulePrintDocument
    Friend WithEvents panTip As System.Windows.Forms.Panel
    Friend WithEvents btnListResurseTip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbTipResursa As System.Windows.Forms.CheckBox
    Friend WithEvents PrintPreviewDialog2 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents UltraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTipResursa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblKorisnik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so that handler must not
    ''' touch controls directly. The progress and completion events reach the UI thread only when
    ''' the worker was started from it.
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
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Private m_Filter As DRATATO.BASE_FILTER
    Private m_FilterIspis As String

    Private m_Reservations As DataTable

    Private frmDB As frm_BASE_DB_Get
    Private m_ErrMess As String
    Private m_ReloadOwners As Boolean
    Private m_OWNERS As DataTable
    Private _LOAD_ACTIV As Boolean

    ''' <summary>
    ''' These Color fields start as Color.Empty until assigned. Because they are Public, code
    ''' outside the form can set them.
    ''' </summary>
    Public v_col_BackColor As Color

    Public v_col_Header_BackColor As Color
    Public v_col_Header_BackColor2 As Color
    Public v_col_Header_ForeColor As Color

    Public v_col_HeaderActive_BackColor As Color
    Public v_col_HeaderActive_BackColor2 As Color

    Public v_col_HeaderActive_ForeColor As Color

    Public v_col_HeaderToday_BackColor As Color
    Public v_col_HeaderToday_BackColor2 As Color
    Public v_col_HeaderToday_ForeColor As Color

    Public v_col_Day_BackColor As Color
    Public v_col_Day_ForeColor As Color
    Public v_col_Day_BorderColor As Color

    Public v_col_DayNonWork_BackColor As Color
    Public v_col_DayNonWork_BorderColor As Color

    Public v_col_DaySel_BackColor As Color
    Public v_col_DaySel_BackColor2 As Color

    Public v_col_DaySel_ForeColor As Color

    Public v_col_DayToday_BackColor As Color
    Public v_col_DayToday_ForeColor As Color

    Public v_col_DayTrailing_BackColor As Color

    ''' <summary>
    ''' At class level, Dim makes this field and every other Dim field below private to the form.
    ''' </summary>
    Dim mvarViewStyle As frm_REZERVACIJE.ViewStyleEnum

    Private sFindText As String
    Private iFindPosition As Integer
    Private m_DatumPodataka As DateTime

    ' Printed appointments
    Dim MainPrintCounter As Integer
    ''' <summary>
    ''' Integer fields start at 0, so this counter and page number begin at zero unless they are set
    ''' before use.
    ''' </summary>
    Dim PageNumber As Integer

    ' Margin position
    Dim _LEFT_MARGIN_DRIVER_POS As Integer

    Public RoomStringWidth As Integer 'Dodano 22.7.2024 radi ispisa, poziva se u roomprint rutini

    'Bojanje 30.04.25.
    Public Print_Appointments_Collection As Infragistics.Win.UltraWinSchedule.AppointmentsSubsetCollection

    Dim Cur_Font_Heigth As Integer

    ' Set Font
    Dim Cur_Font_ForDayItem As Font

    Dim Color_Header_NonWork_BackColor1 As Color
    Dim Color_Header_NonWork_BackColor2 As Color

    Dim Color_Header_BackColor1 As Color
    Dim Color_Header_BackColor2 As Color

    ''' <summary>
    ''' Brush and Pen wrap GDI+ handles and implement IDisposable. Replacing one without calling
    ''' Dispose leaves the old handle for the finalizer to release.
    ''' </summary>
    Dim Color_Header_brush As Brush
    Dim Color_Header_Pen As Pen

    Dim Color_Rooms_Brush As Brush

    ' Backcolor for Nonwork 
    Dim Color_Day_NonWork_BackColor1 As Color
    Dim Color_Day_NonWork_BackColor2 As Color
    Dim Color_Day_NonWork_Pen As Pen

    ' Backcolor for Day 
    Dim Color_Day_BackColor1 As Color
    Dim Color_Day_BackColor2 As Color
    Dim Color_Day_Pen As Pen

    Dim Color_Appointment_Index1_Bc1 As Color
    Dim Color_Appointment_Index1_Bc2 As Color

    Dim Color_Appointment_Index2_Bc1 As Color
    Dim Color_Appointment_Index2_Bc2 As Color

    Dim Color_Appointment_Index3_Bc1 As Color
    Dim Color_Appointment_Index3_Bc2 As Color

    Dim Color_Appointment_Brush As Brush
    Dim Color_Appointment_Pen As Pen

    ' Font for printing
    Dim v_Font_Normal As Font
    Dim v_Font_Bold_1 As Font
    Dim v_Font_Bold_2 As Font
    Dim v_Font_Small As Font

    ' Image position Y on page
    Dim Cur_Position_Y As Integer

    ' Alignment for appointment info on paint area
    Dim ImageAlignIndex As Integer

    ' Image size
    Dim ImageSize_Width As Integer
    Dim ImageSize_Heigth As Integer

    ' Print rectangles
    Dim v_Rect_FullLine As RectangleF
    Dim v_Rect_Right As RectangleF
    Dim v_Rect_Left As RectangleF
    Dim v_Rect_3Col_1 As RectangleF
    Dim v_Rect_3Col_2 As RectangleF
    Dim v_Rect_3Col_3 As RectangleF
    Dim v_Rect_Image As RectangleF

    ' Format String 
    Dim strFormat_CENTERED As StringFormat
    Dim strFormat_LEFT As StringFormat
    Dim strFormat_RIGHT As StringFormat
End Class

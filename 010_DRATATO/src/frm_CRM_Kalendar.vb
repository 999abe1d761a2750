' Designer-managed half of a schedule form: Infragistics toolbar dock areas, a fill panel, a
' day-view schedule control, a print button and a reminders checkbox, plus private fields for a
' filter, two data tables, a view style and search state.
Imports Newtonsoft.Json.Linq
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_CRM_Kalendar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base Form is disposed even if disposing the component container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Panel2_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraDayView1 As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chk_LoadReminders As CheckBox

    Private m_Filter As BASE_FILTER
    Private m_FilterIspis As String
    Private m_dtKalendar As DataTable
    Private m_dtReminders As DataTable
    Private frmDB As frm_BASE_DB_Get
    Private m_ErrMess As String

    Private mvarViewStyle As ViewStyleEnum

    'Variables for Search
    Dim sFindText As String
    ''' <summary>
    ''' As class-level fields, the search text and position persist for the form's lifetime rather
    ''' than per call.
    ''' </summary>
    Dim iFindPosition As Integer

End Class

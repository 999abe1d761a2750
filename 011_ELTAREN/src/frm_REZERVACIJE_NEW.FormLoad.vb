' Sets up the reservations form when it opens and closes it on Escape. Loading styles the panels
' and labels, points five calendar views at one shared calendar info, look and context menu, and
' applies calendar properties, colours and local settings. It then runs the first search. When the
' auto-refresh minute setting is above zero, it also starts the refresh timer. The _LOAD_ACTIV
' flag is cleared when loading ends, whether or not a step failed.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.Modul_Funkcije
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinSchedule
Imports System.Net.Http
Imports System.Security.Authentication
Imports System.Threading
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3


Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can attach to it. It gets the same calendar
    ''' info, look and menu as the other views.
    ''' </summary>
    Private WithEvents ultraTimelineView1 As Infragistics.Win.UltraWinSchedule.UltraTimelineView

    Private Sub frm_CRM_NoteList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape returns before ShowPrecaci, so that call never receives the Escape key.
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
            Exit Sub
        End If
        ShowPrecaci(e)
    End Sub


    Private Sub uctrlNotesList_Load(ByVal sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            LoadStaticStrings()

            'Postavke

            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            lbl_DATA_DATE_INFO.Appearance.BackColor = Var_Color_TitleBackground
            mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)
            mod_GUI.SET_GUI_TITLE_SMALL(lblTitle2)
            mod_GUI.SET_GUI_TITLE_MAIN(lblTitle)

            SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
            SplitContainer1.Panel1.BackColor = Var_Color_PanelBackground

            UltraDayView1.NonWorkingHourTimeSlotAppearance.BackColor = Color.Red

            lblResult.BackColor = Var_Color_Mode_ReadOnly


            mod_GUI.SET_GUI_LABEL_LINK(lblKorisnik, False)

            mod_GUI.SET_GUI_LABEL_VALUE(lblPoslJed, False)
            mod_GUI.SET_GUI_LABEL_VALUE(lblTipResursa, False)

            mod_GUI.SET_GUI_LABEL_VALUE(lblResult, True)
            mod_GUI.SET_GUI_LABEL_VALUE(lblContact, False)
            mod_GUI.SET_GUI_LABEL_VALUE(lblGrup1, False)
            mod_GUI.SET_GUI_LABEL_VALUE(lblGrup2, False)

            EnableButtonStates()
            With UltraMonthViewMulti1
                .CalendarInfo = UltraCalendarInfo1
                .CalendarLook = UltraCalendarLook1
                .ContextMenuStrip = ContextMenu1
            End With
            With UltraMonthViewSingle1
                .CalendarInfo = UltraCalendarInfo1
                .CalendarLook = UltraCalendarLook1
                .ContextMenuStrip = ContextMenu1
            End With
            With UltraWeekView1
                .CalendarInfo = UltraCalendarInfo1
                .CalendarLook = UltraCalendarLook1
                .ContextMenuStrip = ContextMenu1
            End With
            With UltraDayView1
                .CalendarInfo = UltraCalendarInfo1
                .CalendarLook = UltraCalendarLook1
                .ContextMenuStrip = ContextMenu1
            End With
            With ultraTimelineView1
                .CalendarInfo = UltraCalendarInfo1
                .CalendarLook = UltraCalendarLook1
                .ContextMenuStrip = ContextMenu1
            End With
            ' CalendarLook was just set to UltraCalendarLook1, so this colour goes on the shared
            ' look object and not only on the multi-month view.
            UltraMonthViewMulti1.CalendarLook.DayWithActivityAppearance.BackColor = Color.Yellow

            ultraTimelineView1.Dock = DockStyle.Fill
            UltraMonthViewSingle1.Dock = DockStyle.Fill
            UltraWeekView1.Dock = DockStyle.Fill
            UltraDayView1.Dock = DockStyle.Fill
            grdItems.Dock = DockStyle.Fill

            ' The settings are loaded before the auto-refresh check below reads
            ' REZ_AUTOREFRESH_MIN.
            Set_AllCalendarObjects_PROPERTIES()
            Set_AllCalendarObjects_COLORS()
            LoadLocalSettings()
            If (G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN > 0) Then
                Try
                    ' The handler is called with Nothing for sender and arguments, so
                    ' btnFind_Click must not rely on either. If the search throws, the timer is
                    ' not started, but the message is still shown here.
                    btnFind_Click(Nothing, Nothing)
                    StartAutoRefreshTimer()
                Catch ex As System.Exception
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Else
                ' An error from this search goes to the outer handler, which shows the message.
                btnFind_Click(Nothing, Nothing)
            End If

        Catch ex As System.Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Both handlers catch every exception, so this line runs after a failed load too.
        _LOAD_ACTIV = False

    End Sub
End Class

' Prepares this form when it opens and closes it on Escape. The load handler styles panels and
' labels and binds the five calendar views to one shared calendar info, look and context menu. It
' then applies calendar properties, colors and local settings, and runs the first search. When
' REZ_AUTOREFRESH_MIN is positive, it also starts the auto-refresh timer after that search.
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.Misc

Partial Public Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form

    Private WithEvents ultraTimelineView1 As Infragistics.Win.UltraWinSchedule.UltraTimelineView

    ''' <summary>
    ''' Escape closes the form and exits at once, so ShowPrecaci never receives that key; every
    ''' other key is passed on to it.
    ''' </summary>
    Private Sub frm_CRM_NoteList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        ShowPrecaci(e)
    End Sub

    Private Sub uctrlNotesList_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Try
            LoadStaticStrings()
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground


            lbl_DATA_DATE_INFO.Appearance.BackColor = Var_Color_TitleBackground

            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_TITLE_SMALL(lblTitle2)
            SET_GUI_TITLE_MAIN(lblTitle)

            SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
            SplitContainer1.Panel1.BackColor = Var_Color_PanelBackground
            lblResult.BackColor = Var_Color_Mode_ReadOnly


            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_LINK(lblContact, False)
            SET_GUI_LABEL_LINK(lblKorisnik, False)

            SET_GUI_LABEL_VALUE(lblStatus, False)
            SET_GUI_LABEL_VALUE(lblPoslJed, False)
            SET_GUI_LABEL_VALUE(lblTipResursa, False)
            SET_GUI_LABEL_VALUE(lblResult, True)

            EnableButtonStates()

            ' All five views get the same UltraCalendarInfo1, UltraCalendarLook1 and ContextMenu1,
            ' so data and appearance set on these shared objects appear in each view.
            With UltraMonthViewMulti1
                .CalendarInfo = Me.UltraCalendarInfo1
                .CalendarLook = Me.UltraCalendarLook1
                .ContextMenuStrip = Me.ContextMenu1
            End With

            With UltraMonthViewSingle1
                .CalendarInfo = Me.UltraCalendarInfo1
                .CalendarLook = Me.UltraCalendarLook1
                .ContextMenuStrip = Me.ContextMenu1
            End With

            With UltraWeekView1
                .CalendarInfo = Me.UltraCalendarInfo1
                .CalendarLook = Me.UltraCalendarLook1
                .ContextMenuStrip = Me.ContextMenu1
            End With

            With UltraDayView1
                .CalendarInfo = Me.UltraCalendarInfo1
                .CalendarLook = Me.UltraCalendarLook1
                .ContextMenuStrip = Me.ContextMenu1
            End With

            With ultraTimelineView1
                .CalendarInfo = Me.UltraCalendarInfo1
                .CalendarLook = Me.UltraCalendarLook1
                .ContextMenuStrip = Me.ContextMenu1
            End With

            ultraTimelineView1.Dock = DockStyle.Fill
            UltraMonthViewSingle1.Dock = DockStyle.Fill
            UltraWeekView1.Dock = DockStyle.Fill
            UltraDayView1.Dock = DockStyle.Fill
            grdItems.Dock = DockStyle.Fill

            ' These run only after the views are bound to the shared objects, and
            ' LoadLocalSettings runs before the interval check below reads REZ_AUTOREFRESH_MIN.
            Set_AllCalendarObjects_PROPERTIES()
            Set_AllCalendarObjects_COLORS()
            LoadLocalSettings()

            ' A positive value enables auto-refresh; zero or a negative value runs the search only
            ' once.
            If G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN > 0 Then

                Try
                    ' The click handler is called directly with Nothing for sender and arguments.
                    ' If it throws, StartAutoRefreshTimer is skipped, so no timer runs after a
                    ' failed first search.
                    btnFind_Click(Nothing, Nothing)
                    StartAutoRefreshTimer()
                Catch ex As Exception
                    ' Search errors are shown to the user here. In the branch below, they reach
                    ' the outer Catch, which also shows them.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Else
                btnFind_Click(Nothing, Nothing)
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        ' This sits after the outer Try block, so an exception caught there does not stop the flag
        ' from being cleared.
        _LOAD_ACTIV = False


    End Sub

End Class

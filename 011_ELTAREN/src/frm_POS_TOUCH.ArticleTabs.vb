' Fills the point-of-sale form's touch-screen article tabs from the database and keeps their
' buttons laid out. SetArticleListIntoTabs first calls ClearAll_ArtikliTab to blank and hide every
' tab and empty the 35 panels. It then fetches two tables through a modal frm_BASE_DB_Get call:
' group rows become tab captions, and each group's meals, picked by a DataView filter, go to
' ArtTab_API_InsertButtonsIntoPanel for that tab's panel. Tab index, panel Panel_UTC_n and button
' array btnArticleArray_TAB_n are paired by the same number n, from 0 to 34. After filling, every
' panel is laid out once, and Panel_Artikli_Resize repeats that layout for a single panel whenever
' it changes size.
Imports System.Web.Script.Serialization
Imports DRATATO
Imports DRATATO.TELRAVO_RS

Partial Public Class frm_POS_TOUCH
    Inherits Form

#Region "Article info"
    ''' <summary>
    ''' Rebuilds all article tabs from scratch, so call it whenever the group or meal data may have
    ''' changed. A failed fetch is reported with the fetch form's message. Any exception in the body
    ''' is caught and reduced to its message through SHOW_EXCEPTION_MESSAGE, so the caller never
    ''' receives an exception from here.
    ''' </summary>
    Public Sub SetArticleListIntoTabs()
        Try
            ' Clear all tabs and remove text.
            ClearAll_ArtikliTab()

            ' GET Agregati Meals (buttons for tabs)
            Dim dv_MealGroups As DataView
            ' GET Meals itself
            Dim dv_Meals As DataView

            ' The fetch runs in a separate modal form; ShowDialog blocks until it closes, and only
            ' then are isOK and ResObj read.
            Using frm As New frm_BASE_DB_Get
            ' Action code 719 is handed to the fetch form; the code below needs groups in
            ' TABLES(0) with AGT_NAME, AGT_ID and PP_OZNAKA, and meals in TABLES(1) with an AGT_ID
            ' column for the filter to work on.
            frm.SetAction(719, Nothing)
            frm.ShowDialog()
            ' On failure nothing is rebuilt, so the tabs stay blank and hidden as
            ' ClearAll_ArtikliTab left them.
            If frm.isOK = True Then
                ' Datasource for Meal Groups 
                dv_MealGroups = New DataView(frm.ResObj.TABLES(0))
                ' Datasource for Meals themselfs
                dv_Meals = New DataView(frm.ResObj.TABLES(1))

                ' Declare variables.
                Dim GroupName As String
                Dim GroupID As Integer
                ' Counting rows of the underlying table ignores any filter on dv_MealGroups, and
                ' the row order of that table decides placement: group row r fills tab r.
                Dim GroupRowCount As Integer = dv_MealGroups.Table.Rows.Count
                ' Stores the group count in form-level state before the font choice reads it.
                V_BrojTouchScreenGrupa = GroupRowCount
                ' Fewer groups get a larger header font: 9 groups give 14 points, while 10 or more
                ' give 11 points.
                If V_BrojTouchScreenGrupa < 10 Then
                    UltraTabControl_Artikli.TabHeaderAreaAppearance.FontData.SizeInPoints = 14
                Else
                    UltraTabControl_Artikli.TabHeaderAreaAppearance.FontData.SizeInPoints = 11
                End If

                ' oznaka receives each row's PP_OZNAKA value, compared below with
                ' G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora to decide the tab's
                ' visibility.
                Dim oznaka As String
                ' Set all tabs
                For r As Integer = 0 To GroupRowCount - 1
                    ' Row r writes to tab r, so the tab control must hold at least GroupRowCount
                    ' tabs; an index past the last tab throws, the outer Catch shows the message,
                    ' and the remaining groups are left unfilled.
                    GroupName = GetValue(dv_MealGroups.Table.Rows(r), "AGT_NAME")
                    GroupID = GetValue(dv_MealGroups.Table.Rows(r), "AGT_ID")
                    ' An empty value here is treated below as no restriction, so the tab shows in
                    ' every business space.
                    oznaka = GetStringValue(dv_MealGroups.Table.Rows(r), "PP_OZNAKA")
                    ' Set the MEALS dataview filter.
                    dv_Meals.RowFilter = "AGT_ID=" & GroupID.ToString

                    ' Set text on tabs.
                    UltraTabControl_Artikli.Tabs(r).Text = GroupName

                    ' Ogranicenje po oznaci poslovnog prostora
                    ' show all tabs
                    If oznaka = "" Or oznaka = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora Then
                        ' A tab shows when its group has no oznaka or the oznaka equals the
                        ' current business space's; e.g. with the current space A, groups marked
                        ' empty or A show and a group marked B stays hidden.
                        UltraTabControl_Artikli.Tabs(r).Visible = True
                    Else
                        ' A hidden tab still receives its buttons in the Select below, so only its
                        ' visibility differs from a shown one.
                        UltraTabControl_Artikli.Tabs(r).Visible = False
                    End If

                    ' The single dv_Meals view is reused for every group: its RowFilter at the
                    ' moment of the call selects only this group's meals, e.g. GroupID 5 gives the
                    ' filter AGT_ID=5, and the next pass replaces it. GroupID is an Integer, so
                    ' the filter needs no quoting.
                    Select Case r
                        ' Tab 0
                        Case 0
                            ' Only indexes 0 to 34 have a Case, so a group at row 35 or later gets
                            ' no buttons.
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_0, btnArticleArray_TAB_0, dv_Meals)
                        ' Tab 1
                        Case 1
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_1, btnArticleArray_TAB_1, dv_Meals)
                        ' Tab 2
                        Case 2
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_2, btnArticleArray_TAB_2, dv_Meals)
                        ' Tab 3
                        Case 3
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_3, btnArticleArray_TAB_3, dv_Meals)
                        ' Tab 4
                        Case 4
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_4, btnArticleArray_TAB_4, dv_Meals)
                        ' Tab 5
                        Case 5
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_5, btnArticleArray_TAB_5, dv_Meals)
                        ' Tab 6
                        Case 6
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_6, btnArticleArray_TAB_6, dv_Meals)
                        ' Tab 7
                        Case 7
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_7, btnArticleArray_TAB_7, dv_Meals)
                        ' Tab 8
                        Case 8
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_8, btnArticleArray_TAB_8, dv_Meals)
                        ' Tab 9
                        Case 9
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_9, btnArticleArray_TAB_9, dv_Meals)
                        ' Tab 10
                        Case 10
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_10, btnArticleArray_TAB_10, dv_Meals)
                        ' Tab 11
                        Case 11
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_11, btnArticleArray_TAB_11, dv_Meals)
                        ' Tab 12
                        Case 12
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_12, btnArticleArray_TAB_12, dv_Meals)
                        ' Tab 13
                        Case 13
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_13, btnArticleArray_TAB_13, dv_Meals)
                        ' Tab 14
                        Case 14
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_14, btnArticleArray_TAB_14, dv_Meals)
                        ' Tab 15
                        Case 15
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_15, btnArticleArray_TAB_15, dv_Meals)
                        ' Tab 16
                        Case 16
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_16, btnArticleArray_TAB_16, dv_Meals)
                        ' Tab 17
                        Case 17
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_17, btnArticleArray_TAB_17, dv_Meals)
                        ' Tab 18
                        Case 18
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_18, btnArticleArray_TAB_18, dv_Meals)
                        ' Tab 19
                        Case 19
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_19, btnArticleArray_TAB_19, dv_Meals)
                        ' Tab 20
                        Case 20
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_20, btnArticleArray_TAB_20, dv_Meals)
                        ' Tab 21
                        Case 21
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_21, btnArticleArray_TAB_21, dv_Meals)
                        ' Tab 22
                        Case 22
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_22, btnArticleArray_TAB_22, dv_Meals)
                        ' Tab 23
                        Case 23
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_23, btnArticleArray_TAB_23, dv_Meals)
                        ' Tab 24
                        Case 24
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_24, btnArticleArray_TAB_24, dv_Meals)
                        ' Tab 25
                        Case 25
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_25, btnArticleArray_TAB_25, dv_Meals)
                        ' Tab 26
                        Case 26
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_26, btnArticleArray_TAB_26, dv_Meals)
                        ' Tab 27
                        Case 27
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_27, btnArticleArray_TAB_27, dv_Meals)
                        ' Tab 28
                        Case 28
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_28, btnArticleArray_TAB_28, dv_Meals)
                        ' Tab 29
                        Case 29
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_29, btnArticleArray_TAB_29, dv_Meals)
                        ' Tab 30
                        Case 30
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_30, btnArticleArray_TAB_30, dv_Meals)
                        ' Tab 31
                        Case 31
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_31, btnArticleArray_TAB_31, dv_Meals)
                        ' Tab 32
                        Case 32
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_32, btnArticleArray_TAB_32, dv_Meals)
                        ' Tab 33
                        Case 33
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_33, btnArticleArray_TAB_33, dv_Meals)
                        ' Tab 34
                        Case 34
                            ' Tab 34 is the last pairing here; adding a tab means adding its
                            ' panel, button array and Case, plus the matching lines in
                            ' ClearAll_ArtikliTab, in the redisplay list below and in
                            ' Panel_Artikli_Resize.
                            ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_34, btnArticleArray_TAB_34, dv_Meals)
                    End Select
                Next

                ' Resize all tabs.
                UltraTabControl_Artikli_Resize(Nothing, Nothing)

                ' Redisplay all buttons.
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_0, Panel_UTC_0)
                ' UltraTabControl_Artikli_Resize is called directly above with Nothing for both
                ' arguments, so it runs before these panel layouts instead of waiting for a real
                ' resize. Every panel is laid out here, including those of tabs left without a
                ' group row.
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_1, Panel_UTC_1)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_2, Panel_UTC_2)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_3, Panel_UTC_3)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_4, Panel_UTC_4)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_5, Panel_UTC_5)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_6, Panel_UTC_6)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_7, Panel_UTC_7)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_8, Panel_UTC_8)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_9, Panel_UTC_9)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_10, Panel_UTC_10)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_11, Panel_UTC_11)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_12, Panel_UTC_12)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_13, Panel_UTC_13)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_14, Panel_UTC_14)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_15, Panel_UTC_15)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_16, Panel_UTC_16)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_17, Panel_UTC_17)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_18, Panel_UTC_18)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_19, Panel_UTC_19)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_20, Panel_UTC_20)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_21, Panel_UTC_21)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_22, Panel_UTC_22)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_23, Panel_UTC_23)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_24, Panel_UTC_24)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_25, Panel_UTC_25)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_26, Panel_UTC_26)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_27, Panel_UTC_27)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_28, Panel_UTC_28)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_29, Panel_UTC_29)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_30, Panel_UTC_30)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_31, Panel_UTC_31)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_32, Panel_UTC_32)
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_33, Panel_UTC_33)
                ' ClearAll_ArtikliTab empties the panels but does not touch the
                ' btnArticleArray_TAB_n arrays, so for a tab with no group this call works with
                ' whatever its array holds.
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_34, Panel_UTC_34)
            Else
                ' m_bw_ErrMess carries the fetch form's error text, shown in a modal box that the
                ' user must dismiss before the method returns.
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so the Using block
            ' disposes it after both branches, and also when an exception leaves the block.
            End Using

        Catch ex As Exception
            ' Only the message is shown; the stack trace is dropped, and the form keeps whatever
            ' tabs were filled before the exception.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the tab strip and empties the 35 article panels so that SetArticleListIntoTabs starts
    ''' from a known state.
    ''' </summary>
    Private Sub ClearAll_ArtikliTab()
        Try
            ' Set Artikli tab names and empty them.
            For r As Integer = 0 To UltraTabControl_Artikli.Tabs.Count - 1
                ' Looping to Tabs.Count covers every tab the control holds, even past index 34, so
                ' no stale caption survives a rebuild.
                UltraTabControl_Artikli.Tabs(r).Text = ""
                ' Hiding every tab here is what keeps tabs without a group row hidden, since
                ' SetArticleListIntoTabs sets Visible only for tabs it has a row for.
                UltraTabControl_Artikli.Tabs(r).Visible = False
            Next
            ' Remove buttons from all panels.
            Panel_UTC_0.Controls.Clear()
            ' Each panel is cleared by name, matching the 35 Panel_UTC_n fields used in the other
            ' methods of this file.
            Panel_UTC_1.Controls.Clear()
            Panel_UTC_2.Controls.Clear()
            Panel_UTC_3.Controls.Clear()
            Panel_UTC_4.Controls.Clear()
            Panel_UTC_5.Controls.Clear()
            Panel_UTC_6.Controls.Clear()
            Panel_UTC_7.Controls.Clear()
            Panel_UTC_8.Controls.Clear()
            Panel_UTC_9.Controls.Clear()
            Panel_UTC_10.Controls.Clear()
            Panel_UTC_11.Controls.Clear()
            Panel_UTC_12.Controls.Clear()
            Panel_UTC_13.Controls.Clear()
            Panel_UTC_14.Controls.Clear()
            Panel_UTC_15.Controls.Clear()
            Panel_UTC_16.Controls.Clear()
            Panel_UTC_17.Controls.Clear()
            Panel_UTC_18.Controls.Clear()
            Panel_UTC_19.Controls.Clear()
            Panel_UTC_20.Controls.Clear()
            Panel_UTC_21.Controls.Clear()
            Panel_UTC_22.Controls.Clear()
            Panel_UTC_23.Controls.Clear()
            Panel_UTC_24.Controls.Clear()
            Panel_UTC_25.Controls.Clear()
            Panel_UTC_26.Controls.Clear()
            Panel_UTC_27.Controls.Clear()
            Panel_UTC_28.Controls.Clear()
            Panel_UTC_29.Controls.Clear()
            Panel_UTC_30.Controls.Clear()
            Panel_UTC_31.Controls.Clear()
            Panel_UTC_32.Controls.Clear()
            Panel_UTC_33.Controls.Clear()
            Panel_UTC_34.Controls.Clear()
        Catch ex As Exception
            ' A failure here is reported but does not stop SetArticleListIntoTabs, which goes on
            ' to fetch and fill the tabs after this returns.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' All panels 0 to 34 are wired to this handler. They are also laid out by the explicit
    ''' calls at the end of SetArticleListIntoTabs.
    ''' </summary>
    Private Sub Panel_Artikli_Resize(sender As Object, e As EventArgs) Handles Panel_UTC_0.Resize, Panel_UTC_1.Resize, Panel_UTC_2.Resize, Panel_UTC_3.Resize, Panel_UTC_4.Resize, Panel_UTC_5.Resize, Panel_UTC_6.Resize, Panel_UTC_7.Resize, Panel_UTC_8.Resize, Panel_UTC_9.Resize, Panel_UTC_10.Resize, Panel_UTC_11.Resize, Panel_UTC_12.Resize, Panel_UTC_13.Resize, Panel_UTC_14.Resize, Panel_UTC_15.Resize, Panel_UTC_16.Resize, Panel_UTC_17.Resize, Panel_UTC_18.Resize, Panel_UTC_19.Resize, Panel_UTC_20.Resize, Panel_UTC_21.Resize, Panel_UTC_22.Resize, Panel_UTC_23.Resize, Panel_UTC_24.Resize, Panel_UTC_25.Resize, Panel_UTC_26.Resize, Panel_UTC_27.Resize, Panel_UTC_28.Resize, Panel_UTC_29.Resize, Panel_UTC_30.Resize, Panel_UTC_31.Resize, Panel_UTC_32.Resize, Panel_UTC_33.Resize, Panel_UTC_34.Resize
        Try
            ' The assignment converts sender implicitly, so a sender that is not a Panel throws
            ' and lands in the Catch below.
            Dim Panel As Panel = sender
            ' Dispatch goes by the Name string, so a designer rename of a Panel_UTC_n panel must
            ' be mirrored in its Case, or that panel's buttons stop following its size; a name
            ' with no Case falls through and does nothing.
            Select Case Panel.Name
                Case "Panel_UTC_0"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_0, Panel)
                Case "Panel_UTC_1"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_1, Panel)
                Case "Panel_UTC_2"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_2, Panel)
                Case "Panel_UTC_3"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_3, Panel)
                Case "Panel_UTC_4"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_4, Panel)
                Case "Panel_UTC_5"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_5, Panel)
                Case "Panel_UTC_6"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_6, Panel)
                Case "Panel_UTC_7"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_7, Panel)
                Case "Panel_UTC_8"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_8, Panel)
                Case "Panel_UTC_9"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_9, Panel)
                Case "Panel_UTC_10"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_10, Panel)
                Case "Panel_UTC_11"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_11, Panel)
                Case "Panel_UTC_12"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_12, Panel)
                Case "Panel_UTC_13"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_13, Panel)
                Case "Panel_UTC_14"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_14, Panel)
                Case "Panel_UTC_15"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_15, Panel)
                Case "Panel_UTC_16"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_16, Panel)
                Case "Panel_UTC_17"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_17, Panel)
                Case "Panel_UTC_18"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_18, Panel)
                Case "Panel_UTC_19"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_19, Panel)
                Case "Panel_UTC_20"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_20, Panel)
                Case "Panel_UTC_21"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_21, Panel)
                Case "Panel_UTC_22"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_22, Panel)
                Case "Panel_UTC_23"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_23, Panel)
                Case "Panel_UTC_24"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_24, Panel)
                Case "Panel_UTC_25"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_25, Panel)
                Case "Panel_UTC_26"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_26, Panel)
                Case "Panel_UTC_27"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_27, Panel)
                Case "Panel_UTC_28"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_28, Panel)
                Case "Panel_UTC_29"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_29, Panel)
                Case "Panel_UTC_30"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_30, Panel)
                Case "Panel_UTC_31"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_31, Panel)
                Case "Panel_UTC_32"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_32, Panel)
                Case "Panel_UTC_33"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_33, Panel)
                Case "Panel_UTC_34"
                    ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_34, Panel)
            End Select
        Catch ex As Exception
            ' Exceptions are reported per resize event, so one failing panel does not stop the
            ' other panels from laying out on their own events.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class

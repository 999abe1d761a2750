' Builds the article touch screen of the vertical POS form: group tabs, each with a panel of
' article buttons, loaded from two result tables returned by a database dialog.
' SetArticleListIntoTabs first wipes every tab and panel through ClearAll_ArtikliTab. It then
' fetches the groups and their articles, sets the caption of tab i and shows or hides it for group
' row i, and fills panel i with that group's articles. Tabs, the 35 panels Panel_UTC_0 to
' Panel_UTC_34 and the matching btnArticleArray_TAB_ fields are paired by index, both here and in
' Panel_Artikli_Resize. Every panel is laid out once after each successful load, and errors are
' shown to the user rather than rethrown.
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_Collection
Imports DRATATO.mod_Global
Imports Infragistics.Win
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.SqlClient
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraMessageBox
Imports Infragistics.Win.UltraWinGrid
Imports System.IO.Packaging
Imports System.Web.Script.Serialization
Imports DRATATO.Mod_Util
Imports System.Security
Imports System.Security.Cryptography
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce
Imports Newtonsoft.Json
Imports WooCommerceNET.WooCommerce.v3

Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the article tabs from scratch and can be called again whenever groups or articles
    ''' change. Because clearing comes first, a load where the dialog does not report isOK leaves
    ''' all tabs hidden and empty rather than showing stale buttons.
    ''' </summary>
    Sub SetArticleListIntoTabs()
        Try
            ' Clearing runs before the fetch so that tabs left over from a previous load are
            ' hidden and emptied. For example, with 12 groups before and 9 now, tabs 9 to 11 stay
            ' hidden, since only tabs 0 to count-1 are touched again below.
            ClearAll_ArtikliTab()

            Dim v_agt_DataView As DataView
            Dim v_pp_DataView As DataView
            Dim v_agt_name As String
            Dim v_agt_id As Integer

            ' The dialog form is disposed when the Using block ends, whether on success, on the
            ' error branch, or when an exception leaves the block toward the Catch below.
            Using n_frm As New frm_BASE_DB_Get

            ' The dialog is given action code 719 and run modally. ShowDialog returns only after
            ' it closes, and its isOK, ResObj and m_bw_ErrMess are read afterwards.
            n_frm.SetAction(719, Nothing)
            n_frm.ShowDialog()

            If n_frm.isOK Then

                ' TABLES(0) supplies one row per group (AGT_NAME, AGT_ID, PP_OZNAKA), and
                ' TABLES(1) supplies the rows filtered by AGT_ID for the buttons. The order of the
                ' group rows decides which tab and panel each group gets.
                v_agt_DataView = New DataView(n_frm.ResObj.TABLES(0))
                v_pp_DataView = New DataView(n_frm.ResObj.TABLES(1))

                Dim v_count As Integer = v_agt_DataView.Table.Rows.Count

                ' The group count is stored in the form-level V_BrojTouchScreenGrupa rather than
                ' only locally, and it also drives the header font choice below.
                V_BrojTouchScreenGrupa = v_count

                ' The header font depends on the group count: 9 groups give 12 pt captions, and 10
                ' or more give 11 pt.
                If V_BrojTouchScreenGrupa < 10 Then
                    UltraTabControl_Artikli.TabHeaderAreaAppearance.FontData.SizeInPoints = 12
                Else
                    UltraTabControl_Artikli.TabHeaderAreaAppearance.FontData.SizeInPoints = 11
                End If

                Dim v_oznaka As String
                For i As Integer = 0 To v_count - 1

                    ' Each group row supplies three values: the tab caption, the id used to filter
                    ' the second table, and the PP_OZNAKA value read as a string for the
                    ' visibility test.
                    v_agt_name = mod_Global.GetValue(v_agt_DataView.Table.Rows.Item(i), "AGT_NAME")
                    v_agt_id = mod_Global.GetValue(v_agt_DataView.Table.Rows.Item(i), "AGT_ID")
                    v_oznaka = mod_Global.GetStringValue(v_agt_DataView.Table.Rows.Item(i), "PP_OZNAKA")

                    ' The same DataView object is reused for every group, with its RowFilter
                    ' replaced each time. For example, AGT_ID 7 gives the filter "AGT_ID=7", so
                    ' during panel i's fill call the view exposes only group i's rows, and the
                    ' next pass overwrites that filter.
                    v_pp_DataView.RowFilter = ("AGT_ID=" & v_agt_id.ToString)
                    UltraTabControl_Artikli.Tabs(i).Text = v_agt_name

                    ' A tab is shown when its PP_OZNAKA is empty or equals the marker of
                    ' G_POSLOVNI_PROSTOR_MP. An empty value therefore shows the tab for every
                    ' premises, and any other non-matching value hides it. The panel below is
                    ' filled either way, so a hidden tab still holds its buttons.
                    If v_oznaka = "" Or v_oznaka = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora Then
                        UltraTabControl_Artikli.Tabs(i).Visible = True
                    Else
                        UltraTabControl_Artikli.Tabs(i).Visible = False
                    End If

                    ' Index i selects the matching panel and button array field. Only indices 0 to
                    ' 34 have a branch, so a group at row 35 or later gets no buttons.
                    Select Case i
                        Case 0 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_0, btnArticleArray_TAB_0, v_pp_DataView)
                        Case 1 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_1, btnArticleArray_TAB_1, v_pp_DataView)
                        Case 2 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_2, btnArticleArray_TAB_2, v_pp_DataView)
                        Case 3 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_3, btnArticleArray_TAB_3, v_pp_DataView)
                        Case 4 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_4, btnArticleArray_TAB_4, v_pp_DataView)
                        Case 5 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_5, btnArticleArray_TAB_5, v_pp_DataView)
                        Case 6 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_6, btnArticleArray_TAB_6, v_pp_DataView)
                        Case 7 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_7, btnArticleArray_TAB_7, v_pp_DataView)
                        Case 8 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_8, btnArticleArray_TAB_8, v_pp_DataView)
                        Case 9 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_9, btnArticleArray_TAB_9, v_pp_DataView)
                        Case 10 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_10, btnArticleArray_TAB_10, v_pp_DataView)
                        Case 11 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_11, btnArticleArray_TAB_11, v_pp_DataView)
                        Case 12 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_12, btnArticleArray_TAB_12, v_pp_DataView)
                        Case 13 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_13, btnArticleArray_TAB_13, v_pp_DataView)
                        Case 14 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_14, btnArticleArray_TAB_14, v_pp_DataView)
                        Case 15 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_15, btnArticleArray_TAB_15, v_pp_DataView)
                        Case 16 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_16, btnArticleArray_TAB_16, v_pp_DataView)
                        Case 17 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_17, btnArticleArray_TAB_17, v_pp_DataView)
                        Case 18 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_18, btnArticleArray_TAB_18, v_pp_DataView)
                        Case 19 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_19, btnArticleArray_TAB_19, v_pp_DataView)
                        Case 20 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_20, btnArticleArray_TAB_20, v_pp_DataView)
                        Case 21 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_21, btnArticleArray_TAB_21, v_pp_DataView)
                        Case 22 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_22, btnArticleArray_TAB_22, v_pp_DataView)
                        Case 23 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_23, btnArticleArray_TAB_23, v_pp_DataView)
                        Case 24 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_24, btnArticleArray_TAB_24, v_pp_DataView)
                        Case 25 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_25, btnArticleArray_TAB_25, v_pp_DataView)
                        Case 26 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_26, btnArticleArray_TAB_26, v_pp_DataView)
                        Case 27 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_27, btnArticleArray_TAB_27, v_pp_DataView)
                        Case 28 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_28, btnArticleArray_TAB_28, v_pp_DataView)
                        Case 29 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_29, btnArticleArray_TAB_29, v_pp_DataView)
                        Case 30 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_30, btnArticleArray_TAB_30, v_pp_DataView)
                        Case 31 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_31, btnArticleArray_TAB_31, v_pp_DataView)
                        Case 32 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_32, btnArticleArray_TAB_32, v_pp_DataView)
                        Case 33 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_33, btnArticleArray_TAB_33, v_pp_DataView)
                        Case 34 : ArtTab_API_InsertButtonsIntoPanel(Panel_UTC_34, btnArticleArray_TAB_34, v_pp_DataView)

                    End Select
                Next

                ' The tab control's resize handler is invoked directly with Nothing for both
                ' sender and e. It therefore runs as a plain method here, before the per-panel
                ' layout pass.
                UltraTabControl_Artikli_Resize(Nothing, Nothing)

                ' All 35 panels are laid out explicitly here, including ones no group filled.
                ' Filling a panel does not by itself raise Resize, so this pass lays them out
                ' after every load.
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_0, Panel_UTC_0)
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
                ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_34, Panel_UTC_34)

            Else
                ' On a failed fetch, the dialog's error text is shown. The tabs remain as
                ' ClearAll_ArtikliTab left them: all hidden and without captions.
                MessageBox.Show(n_frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            End Using

        Catch ex As Exception
            ' Any exception, including one raised partway through filling, is only reported by its
            ' message. Tabs already filled before it stay as they are, and the caller is not told
            ' of the failure.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the tab area to an empty state. Every tab in the control, however many there are,
    ''' loses its caption and is hidden, and each of the 35 article panels loses all its child
    ''' controls.
    ''' </summary>
    Private Sub ClearAll_ArtikliTab()
        Try
            ' Loops to Tabs.Count - 1 rather than a fixed 34, so it covers exactly the tabs the
            ' control holds.
            For i As Integer = 0 To UltraTabControl_Artikli.Tabs.Count - 1
                UltraTabControl_Artikli.Tabs(i).Text = ""
                UltraTabControl_Artikli.Tabs(i).Visible = False
            Next

            ' Only the panels' child controls are removed. The btnArticleArray_TAB_ fields are not
            ' touched here and are passed back to ArtTab_API_InsertButtonsIntoPanel on the next
            ' load.
            Panel_UTC_0.Controls.Clear()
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
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lays out the buttons again when one of panels 0 to 34 changes size.
    ''' </summary>
    Private Sub Panel_Artikli_Resize(sender As Object, e As EventArgs) Handles Panel_UTC_0.Resize, Panel_UTC_1.Resize, Panel_UTC_2.Resize, Panel_UTC_3.Resize, Panel_UTC_4.Resize, Panel_UTC_5.Resize, Panel_UTC_6.Resize, Panel_UTC_7.Resize, Panel_UTC_8.Resize, Panel_UTC_9.Resize, Panel_UTC_10.Resize, Panel_UTC_11.Resize, Panel_UTC_12.Resize, Panel_UTC_13.Resize, Panel_UTC_14.Resize, Panel_UTC_15.Resize, Panel_UTC_16.Resize, Panel_UTC_17.Resize, Panel_UTC_18.Resize, Panel_UTC_19.Resize, Panel_UTC_20.Resize, Panel_UTC_21.Resize, Panel_UTC_22.Resize, Panel_UTC_23.Resize, Panel_UTC_24.Resize, Panel_UTC_25.Resize, Panel_UTC_26.Resize, Panel_UTC_27.Resize, Panel_UTC_28.Resize, Panel_UTC_29.Resize, Panel_UTC_30.Resize, Panel_UTC_31.Resize, Panel_UTC_32.Resize, Panel_UTC_33.Resize, Panel_UTC_34.Resize

        Try
            ' The cast requires the sender to be a Panel; any other sender raises an exception,
            ' which the Catch below reports.
            Dim pnl As Panel = CType(sender, Panel)
            ' Pairs a panel with its button array by the control's Name text, which must match the
            ' designer name exactly. A panel whose name matches no branch still raises the event
            ' but gets no layout.
            Select Case pnl.Name
                Case "Panel_UTC_0" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_0, pnl)
                Case "Panel_UTC_1" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_1, pnl)
                Case "Panel_UTC_2" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_2, pnl)
                Case "Panel_UTC_3" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_3, pnl)
                Case "Panel_UTC_4" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_4, pnl)
                Case "Panel_UTC_5" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_5, pnl)
                Case "Panel_UTC_6" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_6, pnl)
                Case "Panel_UTC_7" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_7, pnl)
                Case "Panel_UTC_8" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_8, pnl)
                Case "Panel_UTC_9" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_9, pnl)
                Case "Panel_UTC_10" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_10, pnl)
                Case "Panel_UTC_11" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_11, pnl)
                Case "Panel_UTC_12" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_12, pnl)
                Case "Panel_UTC_13" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_13, pnl)
                Case "Panel_UTC_14" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_14, pnl)
                Case "Panel_UTC_15" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_15, pnl)
                Case "Panel_UTC_16" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_16, pnl)
                Case "Panel_UTC_17" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_17, pnl)
                Case "Panel_UTC_18" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_18, pnl)
                Case "Panel_UTC_19" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_19, pnl)
                Case "Panel_UTC_20" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_20, pnl)
                Case "Panel_UTC_21" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_21, pnl)
                Case "Panel_UTC_22" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_22, pnl)
                Case "Panel_UTC_23" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_23, pnl)
                Case "Panel_UTC_24" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_24, pnl)
                Case "Panel_UTC_25" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_25, pnl)
                Case "Panel_UTC_26" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_26, pnl)
                Case "Panel_UTC_27" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_27, pnl)
                Case "Panel_UTC_28" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_28, pnl)
                Case "Panel_UTC_29" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_29, pnl)
                Case "Panel_UTC_30" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_30, pnl)
                Case "Panel_UTC_31" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_31, pnl)
                Case "Panel_UTC_32" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_32, pnl)
                Case "Panel_UTC_33" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_33, pnl)
                Case "Panel_UTC_34" : ArtTab_API_RedisplayButtonsBasedOnResize(btnArticleArray_TAB_34, pnl)
            End Select

        Catch ex As Exception
            ' Layout errors are shown by message and swallowed, so a failed relayout leaves the
            ' buttons where they were.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

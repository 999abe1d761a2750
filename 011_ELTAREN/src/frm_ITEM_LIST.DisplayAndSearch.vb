' Shows one of many lookup lists in grdItems, lets the user search it and passes the picked row
' on. DisplayData picks a global DataTable by m_ListaTip, wraps it in m_dvIMPUTS with an optional
' RowFilter, binds it to the grid, then calls SetFilter and writes the row count into the grid
' caption. Typing in txtFind calls SetFilter again, and the arrow keys move the grid's row. Enter,
' or a double-click on a cell, calls btnChose_Click when m_IsChoseForm is set and btnDetail_Click
' otherwise. AddArticle adds articles chosen in a second form to group m_ID.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO

Partial Public Class frm_ITEM_LIST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Branches that assign nothing leave m_dvIMPUTS as it was, and the grid is bound to it again.
    ''' Any exception is swallowed, so the grid keeps whatever was set before the failure.
    ''' </summary>
    Sub DisplayData()
        Try
            If m_ListaTip = 60 Then
                m_dvIMPUTS = New DataView(G_RESOURCES_TYPES)
            ElseIf m_ListaTip = 68 Then
                m_dvIMPUTS = New DataView(G_MEMBERSHIP_TERMINALS)

            ElseIf m_ListaTip = 35 Then
            ElseIf m_ListaTip = 50 Then
                m_dvIMPUTS = New DataView(G_ZADUZENJA_TIPOVI)
                ' In choose mode only active rows are offered; otherwise an empty filter shows
                ' every row.
                If m_IsChoseForm Then
                    m_dvIMPUTS.RowFilter = "ZT_IS_ACTIVE=1"
                Else
                    m_dvIMPUTS.RowFilter = ""
                End If
            ElseIf m_ListaTip = 63 Then
                m_dvIMPUTS = New DataView(G_MJERENJA_VRSTE)
                If m_IsChoseForm Then
                    m_dvIMPUTS.RowFilter = "MMT_IS_ACTIVE=1"
                Else
                    m_dvIMPUTS.RowFilter = ""
                End If
            ElseIf m_ListaTip = 53 Then
                m_dvIMPUTS = New DataView(G_SKLADISTA_LOKACIJE)
                If m_IsChoseForm Then
                    ' The filter is built by joining strings, so m_ListaOptions = 4 gives
                    ' "SL_SKLAD_ID=4" in either mode.
                    m_dvIMPUTS.RowFilter = "SL_SKLAD_ID=" & m_ListaOptions.ToString
                Else
                    m_dvIMPUTS.RowFilter = "SL_SKLAD_ID=" & m_ListaOptions.ToString
                End If
            ElseIf m_ListaTip = 61 Then
                m_dvIMPUTS = New DataView(G_RESOURCE_LOCATIONS)
                If m_IsChoseForm Then
                    m_dvIMPUTS.RowFilter = "RL_IS_ACTIVE=1"
                Else
                    m_dvIMPUTS.RowFilter = ""
                End If
            ElseIf m_ListaTip = 40 Then
                m_dvIMPUTS = New DataView(G_POMAGALA)
            ElseIf m_ListaTip = 1 Then
                m_dvIMPUTS = New DataView(G_BILL_TYPES)
            ElseIf m_ListaTip = 56 Then
                m_dvIMPUTS = New DataView(G_BILL_SPECIFICATIONS)
            ElseIf m_ListaTip = 2 Then
                m_dvIMPUTS = New DataView(G_SER_RADNJE)
                ' Types 2 and 3 share G_SER_RADNJE and are split by the flag: type 2 keeps rows
                ' with 1, type 3 keeps rows with 0.
                m_dvIMPUTS.RowFilter = "SNR_IS_RADNJA=1"

            ElseIf m_ListaTip = 3 Then
                m_dvIMPUTS = New DataView(G_SER_RADNJE)
                m_dvIMPUTS.RowFilter = "SNR_IS_RADNJA=0"
            ElseIf m_ListaTip = 4 Then
                m_dvIMPUTS = New DataView(G_ArticleGroupsMain)
            ElseIf m_ListaTip = 5 Then
                m_dvIMPUTS = New DataView(G_MEMBERSHIPS_ALL)
            ElseIf m_ListaTip = 6 Then
                ' Types 6, 15 and 51 show G_BILL_DESCRIPTIONS unfiltered; only type 62 narrows it.
                m_dvIMPUTS = New DataView(G_BILL_DESCRIPTIONS)

            ElseIf m_ListaTip = 15 Then
                m_dvIMPUTS = New DataView(G_BILL_DESCRIPTIONS)
            ElseIf m_ListaTip = 51 Then
                m_dvIMPUTS = New DataView(G_BILL_DESCRIPTIONS)
            ElseIf m_ListaTip = 62 Then
                m_dvIMPUTS = New DataView(G_BILL_DESCRIPTIONS)
                If m_IsChoseForm Then
                    ' Keeps rows that have no user as well as the given user's rows, e.g.
                    ' m_ListaOptions = 7 gives "BD_USER_ID IS NULL OR BD_USER_ID=7".
                    m_dvIMPUTS.RowFilter = "BD_USER_ID IS NULL OR BD_USER_ID=" & m_ListaOptions.ToString
                Else
                    m_dvIMPUTS.RowFilter = "BD_USER_ID IS NULL OR BD_USER_ID=" & m_ListaOptions.ToString
                End If

            ElseIf m_ListaTip = 7 Then
                m_dvIMPUTS = New DataView(G_TOUCH_GRUPE)
            ElseIf m_ListaTip = 8 Then
            ElseIf m_ListaTip = 12 Then
                m_dvIMPUTS = New DataView(G_MJESTA_TROSKA)
                ' Only m_ListaOptions = 1 limits the list to profit-centre rows; any other value
                ' leaves the view unfiltered.
                If m_ListaOptions = 1 Then
                    m_dvIMPUTS.RowFilter = "MT_IS_PROFITNI_CENTAR=1"
                End If
            ElseIf m_ListaTip = 9 Then
                m_dvIMPUTS = New DataView(G_PUTNE_ISPRAVE)
            ElseIf m_ListaTip = 11 Then
                m_dvIMPUTS = New DataView(G_TEHNOLOGIJA_GRUPE)
            ElseIf m_ListaTip = 10 Then
                m_dvIMPUTS = New DataView(G_TEHNOLOGIJE)
            ElseIf m_ListaTip = 14 Then
            ElseIf m_ListaTip = 13 Then
            ElseIf m_ListaTip = 16 Then
            ElseIf m_ListaTip = 19 Then
                m_dvIMPUTS = New DataView(G_EVIDENCIJE_VRSTE)
            ElseIf m_ListaTip = 25 Then

            ElseIf m_ListaTip = 27 Then
                m_dvIMPUTS = New DataView(G_PRO_LISTS)
                If m_IsChoseForm Then
                    ' Choose mode also drops inactive lists, e.g. options 3 gives "PL_TYPE_ID=3
                    ' AND PL_ACTIVE=1".
                    m_dvIMPUTS.RowFilter = "PL_TYPE_ID=" & m_ListaOptions.ToString & " AND PL_ACTIVE=1"
                Else
                    m_dvIMPUTS.RowFilter = "PL_TYPE_ID=" & m_ListaOptions.ToString
                End If
            ElseIf m_ListaTip = 61 Then
                m_dvIMPUTS = New DataView(G_RESOURCE_LOCATIONS)
                If m_IsChoseForm Then
                    m_dvIMPUTS.RowFilter = "RL_IS_ACTIVE=1"
                Else
                    m_dvIMPUTS.RowFilter = ""
                End If
            ElseIf m_ListaTip = 31 Then
                m_dvIMPUTS = New DataView(G_EQUIPMENT_NAMES_LIST)
                ' Zero means no type restriction, so the whole table is listed.
                If m_ListaOptions <> 0 Then
                    m_dvIMPUTS.RowFilter = "ENL_TYPE_ID=" & m_ListaOptions.ToString
                Else
                    m_dvIMPUTS.RowFilter = ""
                End If
            ElseIf m_ListaTip = 32 Then
                m_dvIMPUTS = New DataView(G_EQUIPMENT_TEMPLATES)
                If m_ListaOptions <> 0 Then
                    m_dvIMPUTS.RowFilter = "ET_TYPE_ID=" & m_ListaOptions.ToString
                Else
                    m_dvIMPUTS.RowFilter = ""
                End If
            ElseIf m_ListaTip = 34 Then
            ElseIf m_ListaTip = 41 Then
                ' Uses m_DV as it stands, keeping whatever filter it already carries.
                m_dvIMPUTS = m_DV
            End If
            ' Binding comes before SetFilter so the search text is applied to the new rows.
            grdItems.DataSource = m_dvIMPUTS
            SetFilter()
            ' The count takes only rows that pass the filter and are not group-by rows, so it
            ' follows the search, not the table size.
            grdItems.Text = mod_Language.SetControlStatic("Broj stavki u listi", "BASE_ITEM_COUNT", False) & ": " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs when the article list form raises ArticleChosed. Ids of zero or below are ignored;
    ''' otherwise the article is linked to group m_ID and the list is reloaded so the new link
    ''' shows. Errors are swallowed.
    ''' </summary>
    Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            If iID > 0 Then
                Dim o As New FIN_ArticalGrupaTOUCH_ARTICAL_ITEM
                o.ARTIKAL_ID = iID
                o.TOUCH_GROUP_ID = m_ID
                o.Insert()
                ' Reloads the list by calling the refresh button handler directly with empty
                ' arguments.
                btnRefresh_Click(Nothing, Nothing)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Down Then
            '-------if pushed down focus will be inside grid ----------
            grdItems.Focus()
            ' Focus moves to the grid before the action so the row change happens there; marking
            ' the key handled keeps the text box from acting on it.
            grdItems.PerformAction(UltraGridAction.NextRow)
            e.Handled = True
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Up Then
            '-------if pushed up focus will be inside grid ----------
            grdItems.Focus()
            grdItems.PerformAction(UltraGridAction.PrevRow)
            e.Handled = True
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter from the search box takes the same choose-or-detail path as the grid's Enter
            ' and a double-click.
            If m_IsChoseForm Then
                btnChose_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
        End If

    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        ' Each keystroke filters the list again, so the grid and its caption track the search text
        ' live.
        SetFilter()
    End Sub


    Private Sub grdSelType_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Keeps the selection in step with the active row; the catch covers the moment when no
            ' row is active.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdSelType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            ' Marking Delete handled stops the grid from acting on the key.
            e.Handled = True
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If m_IsChoseForm Then
                btnChose_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the UI element under the cursor and walks up its parents. It acts only when a cell
    ''' element is among them, so double-clicks on headers or empty space reach Nothing and end the
    ''' loop without doing anything.
    ''' </summary>
    Private Sub grdSelType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Try
                Dim point As System.Drawing.Point
                point = System.Windows.Forms.Cursor.Position
                point = grdItems.PointToClient(point)
                Dim InfraUIElement As Infragistics.Win.UIElement

                InfraUIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(point)
                If Not InfraUIElement Is Nothing Then
                    While Not InfraUIElement Is Nothing
                        If InfraUIElement.GetType() Is GetType(CellUIElement) Then
                            '---------this row is clicked so you coud even add it to any table ------------------
                            If m_IsChoseForm Then
                                btnChose_Click(Nothing, Nothing)
                            Else
                                btnDetail_Click(Nothing, Nothing)
                            End If
                            Exit While
                        ElseIf InfraUIElement.GetType() Is GetType(HeaderUIElement) Then
                        ElseIf InfraUIElement.Control.GetType() Is GetType(UltraGrid) Then
                        End If

                        InfraUIElement = InfraUIElement.Parent
                    End While
                End If
            Catch ex As Exception
                ' Errors from the chosen handler are shown as an information box; the outer Try
                ' swallows anything that escapes that.
                MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        Catch ex As Exception
        End Try
    End Sub
End Class

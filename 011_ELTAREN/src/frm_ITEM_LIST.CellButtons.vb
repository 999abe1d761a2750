' Handles clicks on cell buttons in the grdItems grid of frm_ITEM_LIST, choosing an action by the
' clicked column's Key and reading inputs from the active row through GetValue. Depending on the
' column, it raises ItemChosed with text built from SNR_NAME, opens a door through
' cls_ISAPI_FARE_FINGERPRINT using the row's MT_IP, MT_USERNAME and MT_PASSWORD, runs
' btnDetail_Click, opens a nested frm_ITEM_LIST as a modal dialog, or test-opens a connection
' string through DAL_Common. Nested dialogs pass their ISChanged flag up to this form.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports DRATATO

Partial Public Class frm_ITEM_LIST
    Inherits Form

    ''' <summary>
    ''' The handler receives the whole chosen text as one string.
    ''' </summary>
    Public Delegate Sub ItemChosedEventHandler(ByVal sNaziv As String)

    ''' <summary>
    ''' Async Sub, so every branch runs on the UI thread. An exception that a branch does not catch
    ''' ends in the outer Catch, which shows its message.
    ''' </summary>
    Private Async Sub grdItems_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton

        Try
            ' A click in a column whose Key matches none of the branches does nothing.
            If e.Cell.Column.Key = "SNR_CHECK" Then
                If grdItems.ActiveRow IsNot Nothing Then
                    ' Example: SNR_NAME "A1" and a cell value "B2" raise "A1 ---> B2".
                    RaiseEvent ItemChosed(GetValue(grdItems.ActiveRow, "SNR_NAME") + " ---> " + e.Cell.Value)
                End If
            ElseIf e.Cell.Column.Key = "OPEN_DOOR" Then
                If grdItems.ActiveRow IsNot Nothing Then
                    Try

                        ' This inner Try reports a door failure in an Info message box instead of
                        ' through SHOW_EXCEPTION_MESSAGE.
                        Dim sHostName As String = GetValue(grdItems.ActiveRow, "MT_IP")
                        Dim sUserName As String = GetValue(grdItems.ActiveRow, "MT_USERNAME")
                        Dim sPassword As String = GetValue(grdItems.ActiveRow, "MT_PASSWORD")
                        Dim oISAPI As New cls_ISAPI_FARE_FINGERPRINT(sHostName, sUserName, sPassword)

                        ' While the door call is awaited the handler returns to the message loop,
                        ' so the grid stays usable and a second click can start another call.
                        Await oISAPI.OpenDoor()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            ElseIf e.Cell.Column.Key = "EQ_NAME_ADITIONAL" Then
                ' EQ_NAME_ADITIONAL and SN_LABEL both call btnDetail_Click, passing Nothing for
                ' sender and e.
                btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "SN_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "SNR_REPLACE" Then
                If grdItems.ActiveRow IsNot Nothing Then
                    RaiseEvent ItemChosed(GetValue(grdItems.ActiveRow, "SNR_NAME") + " ---> " + e.Cell.Value)
                End If
            ElseIf e.Cell.Column.Key = "SNR_ADD" Then
                If grdItems.ActiveRow IsNot Nothing Then
                    ' Unlike SNR_CHECK and SNR_REPLACE, this raises only the name, without the
                    ' arrow and the cell value.
                    RaiseEvent ItemChosed(GetValue(grdItems.ActiveRow, "SNR_NAME"))
                End If

            ElseIf e.Cell.Column.Key = "ARTIKLI" Then


                If grdItems.ActiveRow IsNot Nothing Then

                    Try
                        Dim iAGT_DoNot_Use_ID As Integer = GetValue(grdItems.ActiveRow, "AGT_ID")

                        ' The row's AGT_ID is passed as the sixth constructor argument, together
                        ' with ENUM_FORM_ID.EQ_ARC_ITEMS. ShowDialog blocks here until the nested
                        ' list closes.
                        Dim frmEQARC_Items As frm_ITEM_LIST = New frm_ITEM_LIST(False, ENUM_FORM_ID.EQ_ARC_ITEMS, True, 500, 0, iAGT_DoNot_Use_ID, False, False, Nothing, Nothing, "", False, "", False, False)
                        frmEQARC_Items.ShowDialog()
                        ' A form shown with ShowDialog is not disposed when it closes, so
                        ' ISChanged is read first and Dispose is called after. The grid is then
                        ' reloaded.
                        If frmEQARC_Items.ISChanged Then ISChanged = True
                        frmEQARC_Items.Dispose()
                        btnRefresh_Click(Nothing, Nothing)
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try


                End If
            ElseIf e.Cell.Column.Key = "TEST_CONNECTION" Then

                If grdItems.ActiveRow IsNot Nothing Then

                    Try

                        Dim sCON_STRING As String = GetValue(grdItems.ActiveRow, "DB_CONNECTION_STRING")
                        Dim dal As New DAL_Common(sCON_STRING)
                        Try
                            ' Success only means the connection could be opened, since it is
                            ' closed right away. The outer Catch handles failures before this
                            ' point, such as reading the cell or constructing DAL_Common.
                            dal.OpenConnection()
                            dal.CloseConnection()
                            MessageBox.Show("Uspješno povezivanje na bazu podataka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Catch ex As Exception
                            MessageBox.Show("Povezivanje na bazu podataka nije uspješno!" + vbCrLf + ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try


                End If

            ElseIf e.Cell.Column.Key = "USER_RIGHTS" Then
                If grdItems.ActiveRow IsNot Nothing Then

                    Try
                        Dim iEnterpriseId As Integer = GetValue(grdItems.ActiveRow, "ET_ID")

                        ' Same pattern as ARTIKLI, using ET_ID and
                        ' ENUM_FORM_ID.ENTERPRISE_USERS_GROUP, but the grid is not refreshed
                        ' afterwards.
                        Dim frmENTERPRISE_Items As frm_ITEM_LIST = New frm_ITEM_LIST(False, ENUM_FORM_ID.ENTERPRISE_USERS_GROUP, True, 500, 0, iEnterpriseId, False, False, Nothing, Nothing, "", False, "", False, False)
                        frmENTERPRISE_Items.ShowDialog()
                        If frmENTERPRISE_Items.ISChanged Then ISChanged = True
                        frmENTERPRISE_Items.Dispose()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class

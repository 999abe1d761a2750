' Keeps the service order's item grid priced and totalled, and routes grid events into article
' lookup and row recalculation. An article chosen from a value list, found by code or barcode, or
' picked from the article list reaches SetRow, which fills the row from the article and derives
' discounted prices and line totals. Edits to quantity, discount or price call SetRow with no
' article, so only the derived values are recomputed. Recalculate_DOC sums the line totals of rows
' not flagged DELETED into dTotal and the order's NALOG_VPI. While SetRow writes cells it sets
' IsBussy, which makes the update, change and list close-up handlers ignore those writes.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up TOTAL_VPC of the rows still in use, e.g. 10.25 + 4.5 with a third row flagged
    ''' DELETED gives 14.75; Math.Round without a mode rounds exact midpoints to even.
    ''' </summary>
    Sub Recalculate_DOC()
        Try

            Me.dTotal = 0

            For i As Integer = 0 To Me.grdStavke.Rows.Count - 1
                ' Deleted rows stay in the grid with DELETED set, so they must be skipped here
                ' rather than relied on to be gone.
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    Me.dTotal += GetValue(grdStavke.Rows(i), "TOTAL_VPC")
                End If
            Next

            Me.dTotal = Math.Round(Me.dTotal, 2)
            Me.m_Nalog.NALOG_VPI = Me.dTotal
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' With an article, overwrites the row's article fields, sets quantity to dCount and discount
    ''' to 0; with Nothing, keeps the row's values and only recomputes the derived columns. Example:
    ''' PRICE 100, PDV 17, RABAT 10, QUANTITY 2 gives MPC 117, PRICE_RABAT 90, MPC_RABAT 105.3,
    ''' TOTAL_VPC 180 and TOTAL_MPC 210.6001.
    ''' </summary>
    Sub SetRow(oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, oArticle As FIN_Artical, Optional dCount As Double = 1)

        Try
            ' Makes the grid handlers ignore the cell writes below; it is cleared after the Try
            ' block, so it is cleared even when an exception is shown.
            Me.IsBussy = True

            If Not oArticle Is Nothing Then

                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("MPC").Value = oArticle.MPC
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = 0

                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                ' A blank article description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If


                'ADDITIONAL DATA
                If oArticle.ART_ASK_ADDITIONAL_DATA Then


                    ' The dialog starts from the current description and only an OK result
                    ' replaces it, trimmed.
                    Using oFrm As New DRATATO.frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If oFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = oFrm.CHOSED_VALUE.Trim
                    End If
                    End Using
                End If

                ' A row filled from an article is always marked as not deleted and shows the
                ' delete button text.
                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA

            End If


            ' Blank cells get defaults before the arithmetic below uses them.
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0


            ' MPC is recomputed from PRICE and the PDV percentage, replacing the article's own MPC
            ' written above.
            oRow.Cells("MPC").Value = oRow.Cells("PRICE").Value * (1 + (oRow.Cells("PDV").Value / 100))
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0

            ' A new row gets the current row count as its ordinal, e.g. 3 when it is the third
            ' row.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = Me.grdStavke.Rows.Count


            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("MPC_RABAT").Value = oRow.Cells("MPC").Value * (1 - (oRow.Cells("RABAT").Value / 100))

            ' Only the net total is rounded to two decimals; TOTAL_MPC stays unrounded with 0.0001
            ' added.
            oRow.Cells("TOTAL_VPC").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            oRow.Cells("TOTAL_MPC").Value = (oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value) + 0.0001


            ' Each recalculation stamps the row with the order's current responsible user,
            ' overwriting any earlier assignment.
            oRow.Cells("USER_ASIGNED_ID").Value = Me.m_Nalog.USR_ID_ODRADIO
            oRow.Cells("USER_ASIGNED").Value = Me.m_Nalog.USER_ODRADIO

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try


        Me.IsBussy = False
    End Sub

    ''' <summary>
    ''' Builds the empty item table whose column names are the keys the grid handlers and SetRow
    ''' read and write; StatusIco is filled in InitializeRow and DELETED marks rows removed with the
    ''' delete button.
    ''' </summary>
    Function CreateAccount_DataSource() As DataTable

        Dim oTable As New DataTable
        oTable.Columns.Add("StatusIco", GetType(Bitmap))
        oTable.Columns.Add("ID", GetType(Integer))
        oTable.Columns.Add("ORDER", GetType(Integer))
        oTable.Columns.Add("RED", GetType(String))
        oTable.Columns.Add("CODE", GetType(String))
        oTable.Columns.Add("ARTIKAL_ID", GetType(Integer))
        oTable.Columns.Add("NAZIV", GetType(String))
        oTable.Columns.Add("OPIS", GetType(String))
        oTable.Columns.Add("JED_MJERE", GetType(String))
        oTable.Columns.Add("QUANTITY", GetType(Double))
        oTable.Columns.Add("PRICE", GetType(Double))
        oTable.Columns.Add("RABAT", GetType(Double))
        oTable.Columns.Add("MPC", GetType(Double))
        oTable.Columns.Add("MPC_RABAT", GetType(Double))
        oTable.Columns.Add("PRICE_RABAT", GetType(Double))
        oTable.Columns.Add("PDV", GetType(Double))
        oTable.Columns.Add("PDV_ID", GetType(Integer))
        oTable.Columns.Add("TOTAL_VPC", GetType(Double))
        oTable.Columns.Add("TOTAL_MPC", GetType(Double))


        oTable.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(String))

        oTable.Columns.Add("GROUP_ID", GetType(Integer))
        oTable.Columns.Add("GROUP", GetType(String))
        oTable.Columns.Add("DELETED", GetType(Boolean))
        oTable.Columns.Add("DELETE", GetType(String))
        oTable.Columns.Add("IS_USLUGA", GetType(Boolean))

        oTable.Columns.Add("HAVE_PP", GetType(Boolean))

        oTable.Columns.Add("USER_ASIGNED", GetType(String))
        oTable.Columns.Add("USER_ASIGNED_ID", GetType(Integer))


        oTable.Columns.Add("SNA_IS_DODATNO", GetType(Boolean))


        Return oTable

    End Function
    ''' <summary>
    ''' Issues a bill from the order, or offers to open the one already issued, after licence,
    ''' closed-year and responsible-user checks; the order status update and the refresh run only
    ''' when NewBill reports success.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs)

        Try
            ' Blocked only when neither module is registered; either one is enough.
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' A positive BILL_ID means a bill already exists, so no second bill is created.
            If Me.m_Nalog.BILL_ID > 0 Then
                If MessageBox.Show("Iz naloga je već kreiran račun " & Me.m_Nalog.BILL_LABEL & "!" & vbNewLine & "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ShowBillDetail(Me.m_Nalog.BILL_ID)
                End If
            Else

                If DRATATO.mod_Global.G_Postavke_DB.SYS_YEAR_CLOSED Then
                    MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' A user ID of 0 means no responsible user has been chosen yet.
                If DRATATO.mod_Global.G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL And Me.m_Nalog.USR_ID_ODRADIO = 0 Then
                    MessageBox.Show("Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If


                If NewBill(Nothing, Nothing, Me.m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then

                    ' The status is updated only when a default billed status is configured; a
                    ' failure there is shown but does not stop the refresh.
                    If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                        Try
                            Me.m_Nalog.UpdateStatus()
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If

                    RefreshData()
                End If
            End If
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the value that caused the data error with 0 and cancels the grid's own error
    ''' handling; exceptions here are ignored.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try

            e.DataErrorInfo.Cell.Value = 0
            e.Cancel = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Picking an item from the list loads that article and fills the row; closing the list with no
    ''' selection keeps the typed text as the description and recalculates nothing.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If Me.IsBussy Then Exit Sub
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim iArticleID As Integer
        Dim oArticle As FIN_Artical = Nothing

        With e.Cell.Column.ValueList
            If .SelectedItemIndex > -1 Then 'Odabrana je postojeca usluga
                ' Looks the item up by the cell's displayed text; an ID of 0 leaves oArticle
                ' empty, so SetRow only recomputes.
                Dim oItem As DRATATO.BASE_IMPUT = .GetValue(e.Cell.Text, Nothing)
                If oItem Is Nothing Then Exit Sub
                iArticleID = oItem.ID

                If iArticleID <> 0 Then

                    oArticle = New FIN_Artical(iArticleID)

                End If


            ElseIf .SelectedItemIndex = -1 Then 'Ako je nova
                oRow.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If
        End With


        SetRow(oRow, oArticle)

        grdStavke.Focus()

    End Sub

    ''' <summary>
    ''' Dispatches on the edited column: numeric columns recalculate the row, article columns look
    ''' up an article, and OPIS and ORDER only adjust size or sort position.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try

            If Me.IsBussy Then Exit Sub


            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Then

                If IsNumeric(e.Cell.Text) Then
                    ' A numeric edit recalculates only rows that already hold an article; a
                    ' cleared cell is set to 0 and recalculated regardless.
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not TypeOf (e.Cell.Row.Cells("ARTIKAL_ID").Value) Is DBNull Then


                        SetRow(e.Cell.Row, Nothing)

                    End If
                ElseIf e.Cell.Text = "" Then

                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing)

                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then

                Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim iArticleID As Integer
                Dim oArticle As FIN_Artical = Nothing


                ' With this setting, CODE and ART_BAR_KOD are resolved by direct lookup instead of
                ' the value list; a NAZIV edit here finds no article and falls through to the
                ' not-found path.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

                    Dim sValue As String = e.Cell.Value
                    Dim dQua As Double = 1

                    If e.Cell.Column.Key = "CODE" Then
                        oArticle = GetArtical(0, sValue, "", 0, False, 1)

                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        ' Quantity for the code lookup is passed as 1, while the barcode lookup
                        ' passes dQua, which then becomes the row quantity.
                        oArticle = GetArtical(0, "", sValue, 0, False, dQua)
                    End If

                    If Not oArticle Is Nothing Then

                        SetRow(oRow, oArticle, dQua)

                    Else

                        ' When no article matches, the cell is left, and for a barcode the article
                        ' list opens searched by the scanned value.
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.DeactivateCell, False, False)

                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, sValue, 4)
                        End If

                    End If
                Else


                    With e.Cell.Column.ValueList
                        If .SelectedItemIndex > -1 Then 'Odabrana je postojeca usluga
                            ' Takes the item at the resolved value list's selected index.
                            Dim oItem As DRATATO.BASE_IMPUT = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                            iArticleID = oItem.ID

                            If iArticleID <> 0 Then

                                oArticle = New FIN_Artical(iArticleID)

                            End If
                        ElseIf .SelectedItemIndex = -1 Then 'Ako je nova
                            Exit Sub
                        End If
                    End With


                    SetRow(oRow, oArticle)

                End If
                e.Cell.Row.PerformAutoSize()

                If oArticle Is Nothing Then
                    ' BeginInvoke defers entering edit mode until the current update event has
                    ' finished.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then

                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "ORDER" Then
                'RESORT ITEMS AFTER MOVE

                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each keystroke: in direct-lookup mode, typing in NAZIV, or in CODE when the search
    ''' index setting is 0, clears the cell and opens the article list searched by the typed text.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If Me.IsBussy Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim sData As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, sData, 4)
                    End If

                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim sData As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, sData, 4)
                    End If

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try

            ' Keeps the cell in edit mode so the user can correct an invalid entry.
            e.StayInEditMode = True

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try

            ' Deleting only sets DELETED, and UpdateData commits it to the data source; the
            ' document total is not recalculated here.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                grdStavke.Focus()
                grdStavke.UpdateData()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdStavke.InitializeRow
        Try

            ' Rows flagged SNA_IS_DODATNO get the green icon and all others get none; exceptions
            ' here are ignored.
            Dim bIsDodatno As Boolean = GetValue(e.Row, "SNA_IS_DODATNO")

            If bIsDodatno Then
                e.Row.Cells("StatusIco").Value = My.Resources.LGH_GREEN
            Else
                e.Row.Cells("StatusIco").Value = DBNull.Value
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class

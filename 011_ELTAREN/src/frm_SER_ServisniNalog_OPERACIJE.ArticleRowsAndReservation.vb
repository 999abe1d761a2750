' Builds and edits the article rows of a service order in an Infragistics grid and switches the
' form into edit mode. Article rows come from two places. Picking an item from a grid cell's
' drop-down list goes through grdStavke_AfterCellListCloseUp to SetRow, which fills the cells and
' recomputes totals. LoadRezervacija adds rows straight into m_dtDataSource from a reservation's
' article table. Both write to the columns that CreateAccount_DataSource defines, by name. The
' IsBussy flag, set while SetRow writes cells, makes the list close-up handler ignore events
' raised during that work, and m_Nalog holds the order that all methods read and update.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the second panels and swaps Edit/Close for Save/Cancel. It then narrows each label or
    ''' text box to its neighbouring date picker's width minus the list button beside it and a 5 px
    ''' gap, and makes the date and text editors editable.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        SplitContainer2.Panel2Collapsed = False
        SplitContainer4.Panel2Collapsed = False
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 3 ")

        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnListPred.Visible = True

        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 31 ")
        ' For example, a 200 px date picker and a 25 px list button give a 170 px label, leaving
        ' room for the button on the same line.
        lblNalogType.Width = dtDatePickUP.Width - btnListNalogType.Width - 5
        lblSO.Width = dtDatePickUP.Width - btnListSO.Width - 5

        lblCompany.Width = dtDatePrijem.Width - btnListComp.Width - 5
        lblContact.Width = dtDatePrijem.Width - btnListComp.Width - 5

        lblPredmetServisa.Width = dtDatePrijem.Width - btnListPred.Width - 5
        txtPredmetServisa.Width = dtDatePrijem.Width - btnListPred.Width - 5
        txtPartnerNarudzbaBroj.Width = dtDatePrijem.Width - btnListPred.Width - 5

        lblNalogStatus.Width = dtDatePrijem.Width - btnListComp.Width - 5
        lblUserAssigned.Width = dtDatePrijem.Width - btnListComp.Width - 5


        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 32 ")

        DRATATO.mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, True)
        DRATATO.mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, True)
        DRATATO.mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateObavjesti, True)
        DRATATO.mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDatePickUP, True)
        DRATATO.mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateRokIsporuke, True)

        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtPredmetServisa, True, False, False)

        dtDateFinished.Visible = True
        dtDatePrijem.Visible = True
        dtDateObavjesti.Visible = True

        ' This is called after btnListPred was made visible above, so its decision to hide the
        ' button, when a normative already has operations, is the one that stays.
        SetPredmetServisaEditGUI()

        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, True, False, False)

        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtNapomena, True, False, False)
        DRATATO.mod_GUI.SET_GUI_TEXTBOX(txtNapomena_INTERNA, True, False, False)

        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnListUsers.Visible = True
        btnListNalogType.Visible = True
        btnListNalogStatus.Visible = True
        btnListSO.Visible = True

        ' The two calls differ only in their first argument, so the quantity editor is set up
        ' differently when the order is tied to a normative.
        If m_Nalog.ART_NORMATIV_ID > 0 Then
            DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(neCount, False, True, 2)
        Else
            DRATATO.mod_GUI.SET_GUI_NUMERIC_EDITOR(neCount, True, True, 2)
        End If
        ' Turns the first date button of the finish-date picker into a custom button dated at the
        ' moment edit mode is entered.
        With dtDateFinished.DateButtons(0)
            .Type = Infragistics.Win.UltraWinSchedule.DateButtonType.Custom
            .Date = Now
        End With
    End Sub
    ''' <summary>
    ''' When the order is linked to a vehicle, machine or normative, the free-text subject is
    ''' cleared and hidden and the label shows the linked subject instead. Otherwise the text box is
    ''' shown. Exceptions are swallowed, so the controls keep whatever state they reached.
    ''' </summary>
    Public Sub SetPredmetServisaEditGUI()
        Try
            If m_Nalog.VOZILO_ID > 0 Or m_Nalog.STROJ_ID > 0 Or m_Nalog.ART_NORMATIV_ID > 0 Then
                txtPredmetServisa.Text = ""
                txtPredmetServisa.Visible = False
                lblPredmetServisa.Visible = True
                ' VB's And evaluates both sides, so dtOperacije is read even when no normative is
                ' linked.
                If m_Nalog.ART_NORMATIV_ID > 0 And m_Nalog.dtOperacije.Rows.Count > 0 Then
                    btnListPred.Visible = False
                End If
            Else
                txtPredmetServisa.Visible = True
                lblPredmetServisa.Visible = False
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills a grid row from an article when one is given, fills blank cells with defaults, then
    ''' recomputes the derived prices and totals. IsBussy stays True during the cell writes so
    ''' grdStavke_AfterCellListCloseUp ignores them. It is reset after the Catch, so an error cannot
    ''' leave it set.
    ''' </summary>
    Public Sub SetRow(oRow As UltraGridRow, oArticle As FIN_Artical, Optional dCount As Double = 1)
        Try
            IsBussy = True
            If Not (oArticle Is Nothing) Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("MPC").Value = oArticle.MPC
                ' MPC_RABAT starts equal to MPC because RABAT is reset to 0 just below.
                oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                ' An article with a blank description uses its name as the row description.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                ' Articles flagged for extra data open a modal editor prefilled with the current
                ' description. Only OK replaces it, with the trimmed text; Cancel keeps the
                ' prefilled value.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim frmTXT As New DRATATO.frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If frmTXT.ShowDialog = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = frmTXT.CHOSED_VALUE.Trim
                    End If
                    frmTXT.Dispose()
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA
            End If

            ' These defaults matter mostly when oArticle is Nothing, so the arithmetic below never
            ' multiplies an empty cell.
            If oRow.Cells("PRICE").Text = "" Then
                oRow.Cells("PRICE").Value = 0
            End If
            If oRow.Cells("QUANTITY").Text = "" Then
                oRow.Cells("QUANTITY").Value = 1
            End If

            If oRow.Cells("RABAT").Text = "" Then
                oRow.Cells("RABAT").Value = 0
            End If
            ' A row without an order number takes the grid's current row count.
            If oRow.Cells("RED").Text = "" Then
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If

            ' Example: PRICE 100 with RABAT 10 gives PRICE_RABAT 90; with QUANTITY 3, TOTAL_VPC is
            ' 270.00. TOTAL_MPC uses MPC_RABAT as it stands and does not recompute it from RABAT,
            ' so MPC_RABAT 123 and quantity 3 give 369.00.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("TOTAL_VPC").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            oRow.Cells("TOTAL_MPC").Value = RoundDecimal(oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)

            ' The row's assignee is overwritten on every call with the user who worked on the
            ' order.
            oRow.Cells("USER_ASIGNED_ID").Value = m_Nalog.USR_ID_ODRADIO
            oRow.Cells("USER_ASIGNED").Value = m_Nalog.USER_ODRADIO

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False

    End Sub
    ''' <summary>
    ''' Returns an empty table whose column names must match the names SetRow and LoadRezervacija
    ''' write. StatusIco holds an image, and DELETE holds the label shown in the delete column.
    ''' </summary>
    Public Function CreateAccount_DataSource() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("StatusIco", GetType(Drawing.Bitmap))
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("ORDER", GetType(Integer))
        dt.Columns.Add("RED", GetType(String))
        dt.Columns.Add("CODE", GetType(String))
        dt.Columns.Add("ARTIKAL_ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("JED_MJERE", GetType(String))
        dt.Columns.Add("QUANTITY", GetType(Double))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("RABAT", GetType(Double))
        dt.Columns.Add("MPC", GetType(Double))
        dt.Columns.Add("MPC_RABAT", GetType(Double))
        dt.Columns.Add("PRICE_RABAT", GetType(Double))
        dt.Columns.Add("PDV", GetType(Double))
        dt.Columns.Add("PDV_ID", GetType(Integer))
        dt.Columns.Add("TOTAL_VPC", GetType(Double))
        dt.Columns.Add("TOTAL_MPC", GetType(Double))

        dt.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(String))
        dt.Columns.Add("GROUP_ID", GetType(Integer))
        dt.Columns.Add("GROUP", GetType(String))

        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns.Add("IS_USLUGA", GetType(Boolean))
        dt.Columns.Add("HAVE_PP", GetType(Boolean))

        dt.Columns.Add("USER_ASIGNED", GetType(String))
        dt.Columns.Add("USER_ASIGNED_ID", GetType(Integer))
        dt.Columns.Add("SNA_IS_DODATNO", GetType(Boolean))


        Return dt
    End Function
    ''' <summary>
    ''' Resets the form, enters mode 3 and clears the row table, then copies company, contact,
    ''' reservation ID and assigned user from the reservation into m_Nalog. It then adds one row for
    ''' each reservation article.
    ''' </summary>
    Public Sub LoadRezervacija(oRerervacija As REZ_ResoutceRezervacija)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDatePrijem.Value = Now
            m_Rezervacija = oRerervacija

            m_Nalog.COMPANY_ID = oRerervacija.COMPANY_ID
            m_Nalog.CONTACT_ID = oRerervacija.CONTACT_ID
            m_Nalog.REZERVACIJA_ID = oRerervacija.ID
            m_Nalog.USR_ID_ODRADIO = oRerervacija.KOR_ID_DODJELJEN

            lblContact.Text = oRerervacija.CONTACT
            lblCompany.Text = oRerervacija.COMPANY
            lblUserAssigned.Text = oRerervacija.KORISNIK_DODJELJEN
            lblBill.Text = ""

            txtNapomena.Text = oRerervacija.OPIS

            For i = 0 To m_Rezervacija.DT_ARTIKLI.Rows.Count - 1
                Try

                    ' The row is added before its fields are set, so if a field fails the partly
                    ' filled row stays in the table. The message is shown and the loop carries on
                    ' with the next article.
                    Dim row As DataRow = m_dtDataSource.Rows.Add
                    row("ID") = 0
                    row("NAZIV") = m_Rezervacija.DT_ARTIKLI.Rows(i)("ART_NAZIV")
                    row("OPIS") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_OPIS")
                    row("ARTIKAL_ID") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_ID")
                    row("CODE") = m_Rezervacija.DT_ARTIKLI.Rows(i)("ART_SIFRA")
                    row("QUANTITY") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_COUNT")
                    row("RABAT") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_DISCOUNT")
                    row("JED_MJERE") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_MJERA")

                    row("DESCRIPTION_ADDITIONAL") = mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_ART_OPIS2")

                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"
                    Dim ARTICLE_ID As Integer = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_ID")
                    Dim oart As New FIN_Artical(ARTICLE_ID)

                    row("PDV") = oart.TAX_value
                    row("PDV_ID") = oart.TAXES_ID
                    ' With warehouse type 2, services are priced from the reservation: RA_PRICE
                    ' 100, PDV 25 and RABAT 10 give MPC 125, MPC_RABAT 112.50 and, for quantity 2,
                    ' TOTAL_MPC 225.00. Goods take the article's current PRICE and MPC instead.
                    If m_SKLADISTE_TIP = 2 Then
                        If oart.IS_USLUGA Then
                            row("PRICE") = mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                            row("MPC") = mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") * (1 + (row("PDV") / 100))
                            row("MPC_RABAT") = RoundDecimal(row("MPC") * (1 - (row("RABAT") / 100)), 2)
                            row("TOTAL_MPC") = RoundDecimal(row("QUANTITY") * row("MPC_RABAT"), 2)
                        Else
                            row("PRICE") = oart.PRICE
                            row("MPC") = oart.MPC
                            row("MPC_RABAT") = oart.MPC * (1 - (row("RABAT") / 100))
                            row("TOTAL_MPC") = RoundDecimal(row("QUANTITY") * row("MPC_RABAT"), 2)
                        End If
                    Else
                        ' Other warehouse types compute net values from the reservation price:
                        ' RA_PRICE 100, discount 10 and count 2 give PRICE_RABAT 90 and TOTAL_VPC
                        ' 180.00. With PDV 25, TOTAL_MPC is 225.00.
                        row("PRICE") = mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                        row("PRICE_RABAT") = mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") - ((mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") * mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_DISCOUNT")) / 100)
                        row("TOTAL_VPC") = RoundDecimal(row("PRICE_RABAT") * mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_COUNT"), 2)

                        ' PRICE is then replaced by the article's current price, while PRICE_RABAT
                        ' and the totals keep the reservation-based values computed above.
                        row("PRICE") = oart.PRICE
                        row("TOTAL_MPC") = RoundDecimal(row("TOTAL_VPC") * (1 + (row("PDV") / 100)), 2)
                    End If

                Catch ex As Exception
                    DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Commits pending grid edits to the bound data source.
            grdStavke.UpdateData()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Creates a bill from the order when either sales module is licensed. If the order already has
    ''' a bill, it only offers to open that bill. A closed business year blocks creating a new one.
    ''' </summary>
    Private Sub btnStorn_Click(sender As System.Object, e As System.EventArgs)
        Try

            If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_Nalog.BILL_ID > 0 Then ' nalog je zatvoren, odnosno fakturisan
                If MessageBox.Show("Iz naloga je već kreiran račun " + m_Nalog.BILL_LABEL + "!" & vbNewLine & "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowBillDetail(m_Nalog.BILL_ID)
                End If
            Else
                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                    MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                Dim BILL_ID As Integer = 0
                ' After a successful bill, the order status is updated only when a default
                ' invoiced status is configured. A failed status update is reported, and the data
                ' is still refreshed.
                If NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, BILL_ID) = True Then
                    If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                        Try
                            m_Nalog.UpdateStatus()
                        Catch ex As Exception
                            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If
                    RefreshData()
                End If
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the cursor to grid coordinates and walks up the UI element chain from the element under
    ''' it. If the element or any ancestor is a cell, the row detail opens once and the walk stops,
    ''' so double-clicks on headers or empty grid space do nothing.
    ''' </summary>
    Private Sub grdStavke_DoubleClick(sender As System.Object, e As System.EventArgs) Handles grdStavke.DoubleClick
        Try
            Dim p As Drawing.Point = Windows.Forms.Cursor.Position
            p = grdStavke.PointToClient(p)
            Dim ui As Infragistics.Win.UIElement = grdStavke.DisplayLayout.UIElement.ElementFromPoint(p)
            If ui Is Nothing Then
                Exit Sub
            End If

            While (Not ui Is Nothing)
                If ui.GetType Is GetType(CellUIElement) Then
                    btnDetail_Click_1(Nothing, Nothing)
                    Exit While
                ElseIf ui.GetType Is GetType(HeaderUIElement) Then
                Else
                    If ui.Control.GetType Is GetType(UltraGrid) Then
                    End If
                End If
                ui = CType(ui.Parent, Infragistics.Win.UIElement)
            End While
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A value the grid cannot store is replaced with 0 and the grid's own error handling is
    ''' cancelled. Any failure while doing so is ignored.
    ''' </summary>
    Private Sub grdStavke_Error(sender As System.Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = 0
            e.Cancel = True

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Skipped while SetRow is writing cells. A chosen list item is resolved by the cell text to a
    ''' BASE_IMPUT, and its ID loads the article.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy = True Then Exit Sub
        Dim oRow As UltraGridRow = e.Cell.Row
        Dim oArticle As FIN_Artical = Nothing
        Dim itemID As Integer
        Dim itemIndex As Integer
        With DirectCast(e.Cell.Column.ValueList, Infragistics.Win.IValueList)

            If .SelectedItemIndex > -1 Then

                Dim p As BASE_IMPUT = CType(.GetValue(e.Cell.Text, itemIndex), BASE_IMPUT)
                If p Is Nothing Then Exit Sub
                itemID = p.ID
                ' An ID of 0 leaves oArticle as Nothing, so SetRow only applies defaults and
                ' recalculates totals.
                If itemID <> 0 Then
                    oArticle = New FIN_Artical(itemID)
                End If
            ' Text typed without picking an item becomes the row description, and the row is not
            ' recalculated.
            ElseIf .SelectedItemIndex = -1 Then
                oRow.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If
        End With

        SetRow(oRow, oArticle)
        grdStavke.Focus()
    End Sub
End Class

' Manages the article line items of a service order form and the edit-mode layout around them. The
' DataTable schema from CreateAccount_DataSource defines the column names that SetRow and
' LoadRezervacija write to. SetRow fills one grid row from an article and recomputes its net and
' gross totals. LoadRezervacija copies a reservation's header and articles into m_Nalog and
' m_dtDataSource, and btnBill_Click turns the order into a bill after several checks. SetRow sets
' the IsBussy flag for its whole run, and grdStavke_AfterCellListCloseUp returns early while that
' flag is set, so SetRow's own cell writes do not trigger another article lookup.
Imports DRATATO
Imports DRATATO.mod_GUI
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global

Imports Infragistics.Win.Misc
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinSchedule
Imports System.IO
Imports Infragistics.Win
Imports DRATATO.mod_SIFRARNICI
Imports System.Linq
Imports System.Drawing
Imports DRATATO.mod_Language
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the form to editing: Save and Cancel are shown, Edit and Close are hidden, and the
    ''' lookup buttons and editors are enabled. The Console lines write minute:second timestamps
    ''' that show how far the layout work has progressed.
    ''' </summary>
    Sub SetGUI_EditMode()
        SplitContainer2.Panel2Collapsed = False
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 3 ")
        ActiveControl = btnListVozila
        Me.CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        Me.pan4.Visible = False
        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False


        Me.btnListRadnje.Visible = True
        Me.btnListVozila.Visible = True
        Me.btnListOptema.Visible = True
        ' Each label is narrowed to the width of the control beside it, minus the lookup button's
        ' width and a 5 px gap, so the label and its button fit in one column. For example, a 200
        ' px text box and a 25 px button give a 170 px label.
        lblOprema.Width = Me.txtVoziloModel.Width - Me.btnListComp.Width - 5
        lblCompany.Width = Me.txtVoziloModel.Width - Me.btnListComp.Width - 5
        lblContact.Width = Me.txtVoziloModel.Width - Me.btnListComp.Width - 5

        lblNalogStatus.Width = Me.dtDateObavjesti.Width - Me.btnListComp.Width - 5
        lblNalogType.Width = Me.dtDateObavjesti.Width - Me.btnListComp.Width - 5
        lblUserAssigned.Width = Me.dtDateObavjesti.Width - Me.btnListComp.Width - 5

        ' txtPredmetServisa is sized against dtDatePrijem instead of txtVoziloModel, so it lines
        ' up with the date column.
        lblPredmetServisa.Width = Me.txtVoziloModel.Width - Me.btnListVozila.Width - 5
        Me.txtPredmetServisa.Width = Me.dtDatePrijem.Width - Me.btnListVozila.Width - 5


        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 32 ")
        '*****DATE EDITOR***************************
        mod_GUI.SET_GUI_NUMERIC_EDITOR(neKM, True, False, 2)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, True)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, True)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateObavjesti, True)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDatePickUP, True)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateRokIsporuke, True)


        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 33 ")
        '*****DATE**********************************
        dtDateFinished.Visible = True
        dtDatePrijem.Visible = True
        dtDateObavjesti.Visible = True


        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 5 ")
        '*****TEXT EDITOR***************************
        mod_GUI.SET_GUI_TEXTBOX(txtVoziloModel, False, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtVoziloSasija, False, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtOpisKvara, True, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtNapomena, True, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtNapomena_INTERNA, True, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtPredmetServisa, True, False, False)


        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 6 ")

        Me.btnListComp.Visible = True
        Me.btnListContacts.Visible = True
        Me.btnListUsers.Visible = True

        Me.btnListNalogType.Visible = True
        Me.btnListNalogStatus.Visible = True

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 7 ")

        ' This is called after the lookup buttons are made visible, which is the last layout step
        ' before the date button is set.
        SetPredmetServisaEditGUI()

        ' The first date button of the finish-date editor jumps to today, and its date is set to
        ' the current time.
        With dtDateFinished.DateButtons(0)
            .Type = DateButtonType.GoToToday
            .Date = Now
        End With
    End Sub

    ''' <summary>
    ''' Writes an article into a grid row and recomputes the row's totals. If oArticle is Nothing,
    ''' only the blank-cell defaults and the totals run. A positive dVPC overrides the article's net
    ''' price and rebuilds its gross price on the passed object itself: MPC = round(VPC × (1 +
    ''' TAX/100 + PNP/100) + POVRATNA_NAKNADA, 2). For example, VPC 100 with 17 % tax, no PNP and no
    ''' fee gives MPC 117.
    ''' </summary>
    Public Overloads Sub SetRow(ByVal oRow As UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical, Optional ByVal dCount As Double = 1, Optional ByVal sOpis As String = "", Optional ByVal dVPC As Double = 0, Optional ByVal dDISCOUNT As Double = 0)
        Try
            IsBussy = True
            If oArticle IsNot Nothing Then
                If dVPC > 0 Then
                    oArticle.PRICE = dVPC
                    oArticle.MPC = RoundDecimal(dVPC * (1 + oArticle.TAX_value / 100 + oArticle.TAX_PNP_VALUE / 100) + oArticle.POVRATNA_NAKNADA, 2)
                End If

                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("MPC").Value = oArticle.MPC
                ' MPC_RABAT is written here and then overwritten once RABAT is known. For example,
                ' MPC 117 with a 10 % discount gives 117 − 11.7 = 105.3.
                oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = dDISCOUNT
                oRow.Cells("MPC_RABAT").Value = oArticle.MPC - oArticle.MPC * oRow.Cells("RABAT").Value / 100
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                ' The description is chosen in this order: the sOpis argument first, then the
                ' article's own OPIS, then its NAZIV when OPIS is blank.
                If sOpis = "" Then
                    If oArticle.OPIS.Trim = "" Then
                        oRow.Cells("OPIS").Value = oArticle.NAZIV
                    Else
                        oRow.Cells("OPIS").Value = oArticle.OPIS
                    End If
                Else
                    oRow.Cells("OPIS").Value = sOpis
                End If

                ' Articles flagged for extra data open a text dialog pre-filled with the chosen
                ' description. The row's OPIS is replaced, trimmed, only when the user confirms
                ' with OK.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Using dr As New frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If dr.ShowDialog = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = dr.CHOSED_VALUE.Trim
                    End If
                    End Using
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA
            End If

            ' These defaults also run when no article was given, so the price arithmetic below
            ' always has a number in PRICE, QUANTITY and RABAT.
            If oRow.Cells("PRICE").Text = "" Then
                oRow.Cells("PRICE").Value = 0
            End If
            If oRow.Cells("QUANTITY").Text = "" Then
                oRow.Cells("QUANTITY").Value = 1
            End If
            If oRow.Cells("RABAT").Text = "" Then
                oRow.Cells("RABAT").Value = 0
            End If
            ' A new row's RED takes the current grid row count. RED is a String column, so the
            ' count is stored as text.
            If oRow.Cells("RED").Text = "" Then
                oRow.Cells("RED").Value = Me.grdStavke.Rows.Count
            End If

            ' The net line total uses the discounted net price. For example, PRICE 100, RABAT 10
            ' and QUANTITY 3 give PRICE_RABAT 90 and TOTAL_VPC 270.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - oRow.Cells("RABAT").Value / 100)
            oRow.Cells("TOTAL_VPC").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            oRow.Cells("TOTAL_MPC").Value = RoundDecimal(oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            ' Every row written here takes the order's responsible user, so changing that user
            ' later does not update rows that are already filled.
            oRow.Cells("USER_ASIGNED_ID").Value = m_Nalog.USR_ID_ODRADIO
            oRow.Cells("USER_ASIGNED").Value = m_Nalog.USER_ODRADIO

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        ' This sits outside the Try, so the Catch, which only shows the message, still lets the
        ' busy flag clear after a failure and grid list events work again.
        IsBussy = False
    End Sub

    ''' <summary>
    ''' Builds the empty table that backs the item grid. SetRow and LoadRezervacija address these
    ''' columns by name, so renaming or removing a column breaks those writes at run time.
    ''' </summary>
    Function CreateAccount_DataSource() As DataTable
        '********************************************
        '*****CREATE DATA SOURCE*********************
        Dim dTable As New DataTable
        '--*****REQUIRED DEFINITION***************************
        dTable.Columns.Add("StatusIco", GetType(Bitmap))
        ' LoadRezervacija writes 0 here for every row it copies from a reservation.
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("ORDER", GetType(Integer))
        dTable.Columns.Add("RED", GetType(String))
        dTable.Columns.Add("CODE", GetType(String))
        dTable.Columns.Add("ARTIKAL_ID", GetType(Integer))
        dTable.Columns.Add("NAZIV", GetType(String))
        dTable.Columns.Add("OPIS", GetType(String))
        dTable.Columns.Add("JED_MJERE", GetType(String))
        dTable.Columns.Add("QUANTITY", GetType(Double))
        dTable.Columns.Add("PRICE", GetType(Double))
        dTable.Columns.Add("RABAT", GetType(Double))
        dTable.Columns.Add("MPC", GetType(Double))
        dTable.Columns.Add("MPC_RABAT", GetType(Double))
        dTable.Columns.Add("PRICE_RABAT", GetType(Double))
        dTable.Columns.Add("PDV", GetType(Double))
        dTable.Columns.Add("PDV_ID", GetType(Integer))
        dTable.Columns.Add("TOTAL_VPC", GetType(Double))
        dTable.Columns.Add("TOTAL_MPC", GetType(Double))
        dTable.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(String))
        dTable.Columns.Add("GROUP_ID", GetType(Integer))
        dTable.Columns.Add("GROUP", GetType(String))
        dTable.Columns.Add("DELETED", GetType(Boolean))
        ' DELETE holds the display text "BRIŠI" that both SetRow and LoadRezervacija write. The
        ' state itself is kept in the Boolean DELETED column.
        dTable.Columns.Add("DELETE", GetType(String))
        dTable.Columns.Add("IS_USLUGA", GetType(Boolean))
        dTable.Columns.Add("HAVE_PP", GetType(Boolean))
        dTable.Columns.Add("USER_ASIGNED", GetType(String))
        dTable.Columns.Add("USER_ASIGNED_ID", GetType(Int32))

        ' ART_SIFRA_KPD is filled by LoadRezervacija through GetStringValue from the reservation's
        ' article rows.
        dTable.Columns.Add("SNA_IS_DODATNO", GetType(Boolean))
        dTable.Columns.Add("ART_SIFRA_KPD", GetType(String))

        Return dTable
    End Function

    ''' <summary>
    ''' Resets the form, switches to mode 3 and clears existing rows. It then copies the
    ''' reservation's customer, contact, assigned user and description onto m_Nalog and the labels.
    ''' Next it adds one grid row for each reservation article. Each article has its own Try, so a
    ''' failing article shows a message and the loop goes on, but the row already added by Rows.Add
    ''' stays half filled.
    ''' </summary>
    Sub LoadRezervacija(ByVal oRerervacija As REZ_ResoutceRezervacija)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()

            dtDatePrijem.Value = Now
            m_Rezervacija = oRerervacija
            ' Storing the reservation ID on the order links the new order back to the reservation
            ' it came from.
            m_Nalog.REZERVACIJA_ID = oRerervacija.ID

            m_Nalog.USR_ID_ODRADIO = oRerervacija.KOR_ID_DODJELJEN

            m_Nalog.COMPANY_ID = oRerervacija.COMPANY_ID
            m_Nalog.CONTACT_ID = oRerervacija.CONTACT_ID

            m_Nalog.CONTACT_NAME = oRerervacija.CONTACT
            m_Nalog.COMPANY_NAME = oRerervacija.COMPANY

            lblContact.Text = oRerervacija.CONTACT
            lblCompany.Text = oRerervacija.COMPANY

            lblUserAssigned.Text = oRerervacija.KORISNIK_DODJELJEN
            lblBill.Text = ""
            txtOpisKvara.Text = oRerervacija.OPIS


            For i As Int32 = 0 To m_Rezervacija.DT_ARTIKLI.Rows.Count - 1
                Try
                    Dim drNew As DataRow = m_dtDataSource.Rows.Add()

                    drNew("ID") = 0
                    drNew("NAZIV") = m_Rezervacija.DT_ARTIKLI.Rows(i)("ART_NAZIV")
                    drNew("OPIS") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_OPIS")

                    drNew("ARTIKAL_ID") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_ID")
                    drNew("CODE") = m_Rezervacija.DT_ARTIKLI.Rows(i)("ART_SIFRA")
                    drNew("ART_SIFRA_KPD") = GetStringValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "ART_SIFRA_KPD")

                    drNew("QUANTITY") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_COUNT")
                    drNew("RABAT") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_DISCOUNT")
                    drNew("JED_MJERE") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_MJERA")

                    drNew("DESCRIPTION_ADDITIONAL") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_ART_OPIS2")


                    drNew("DELETED") = False
                    drNew("DELETE") = "BRIŠI"


                    ' The article is reloaded by ID only to get its tax rate and ID, its service
                    ' flag and, for goods in the type-2 branch, its current prices.
                    Dim nArtID As Int32 = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_ID")
                    Dim TmpArt As New FIN_Artical(nArtID)

                    drNew("PDV") = TmpArt.TAX_value
                    drNew("PDV_ID") = TmpArt.TAXES_ID


                    ' With warehouse type 2, services keep the reservation's price, but goods take
                    ' the article's current PRICE and MPC. Gross is built from net plus tax, and
                    ' 0.0001 is added to TOTAL_MPC. For example, RA_PRICE 50, PDV 17, RABAT 10 and
                    ' quantity 2 give MPC 58.5, MPC_RABAT 52.65 and TOTAL_MPC 105.3001.
                    ' PRICE_RABAT and TOTAL_VPC are left empty in this branch.
                    If m_SKLADISTE_TIP = 2 Then
                        If TmpArt.IS_USLUGA Then
                            drNew("PRICE") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                            drNew("MPC") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") * (1 + drNew("PDV") / 100)
                            drNew("MPC_RABAT") = drNew("MPC") * (1 - drNew("RABAT") / 100)
                            drNew("TOTAL_MPC") = drNew("QUANTITY") * drNew("MPC_RABAT") + 0.0001
                        Else
                            drNew("PRICE") = TmpArt.PRICE
                            drNew("MPC") = TmpArt.MPC
                            drNew("MPC_RABAT") = TmpArt.MPC * (1 - drNew("RABAT") / 100)
                            drNew("TOTAL_MPC") = drNew("QUANTITY") * drNew("MPC_RABAT") + 0.0001

                        End If
                    Else
                        ' For other warehouse types, totals start from the reservation's net
                        ' price: discounted net, then a rounded net total, then gross as net total
                        ' × (1 + PDV/100). For example, 50 at 10 % for quantity 2 gives 45, then
                        ' 90, then 105.3. MPC and MPC_RABAT are not set here.
                        drNew("PRICE") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                        drNew("PRICE_RABAT") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") - GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") * GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_DISCOUNT") / 100
                        drNew("TOTAL_VPC") = RoundDecimal(drNew("PRICE_RABAT") * GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_COUNT"), 2)

                        drNew("PRICE") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                        drNew("TOTAL_MPC") = RoundDecimal(drNew("TOTAL_VPC") * (1 + drNew("PDV") / 100), 2)
                    End If

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            '********************************
            '******UPDATE DATA SOURCE TOTAL*********************************
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a bill from the order after these checks, in order: licence, existing bill, closed
    ''' year, required responsible user. After a successful NewBill, the status update has its own
    ''' Try, so a failing status update still lets RefreshData reload the form.
    ''' </summary>
    Private Sub btnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Because And evaluates both flags, the click is blocked only when neither the
            ' wholesale nor the retail sales module is registered.
            If Not mod_Global.G_LicenceStruct.IS_Prodaja_Registered And Not mod_Global.G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' An order that already has a bill never gets a second one. The user can only choose
            ' to open the existing bill.
            If m_Nalog.BILL_ID > 0 Then
                If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & vbCrLf & "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    mod_Functions.ShowBillDetail(m_Nalog.BILL_ID)
                End If
                Return
            End If


            If (G_Postavke_DB.SYS_YEAR_CLOSED) Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If


            ' When the setting requires it, an order with no responsible user (ID 0) cannot be
            ' billed.
            If G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL = True Then
                If m_Nalog.USR_ID_ODRADIO = 0 Then
                    MessageBox.Show("Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
            End If

            If mod_Functions.NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                ' The status update runs only when a default status for billed orders is
                ' configured to a positive ID.
                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then

                    Try
                        m_Nalog.UpdateStatus()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                End If
                Me.RefreshData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "Grid Events"
    ''' <summary>
    ''' Converts the cursor position to grid client coordinates and hit-tests the layout. It then
    ''' walks up through parent elements and opens the detail view only if a cell element is among
    ''' them. Double clicks on headers or empty grid space reach the top of the chain and do
    ''' nothing.
    ''' </summary>
    Private Sub grdStavke_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStavke.DoubleClick
        Try
            Dim mousePosition As System.Drawing.Point = Cursor.Position
            mousePosition = grdStavke.PointToClient(mousePosition)
            Dim oElement As Infragistics.Win.UIElement = grdStavke.DisplayLayout.UIElement.ElementFromPoint(mousePosition)

            If oElement IsNot Nothing Then
                Do While Not oElement Is Nothing
                    If oElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click_1(Nothing, Nothing)
                        Exit Sub
                    ElseIf oElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf oElement.Control.GetType = GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then

                    End If
                    oElement = oElement.Parent
                Loop
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A cell value the grid cannot accept is replaced with 0, and cancelling the event suppresses
    ''' the grid's own error message. Any exception raised while doing this is ignored.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = 0
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles a pick from a cell's drop-down list. While IsBussy is set, SetRow is already
    ''' writing, so the event is ignored. A selected item is looked up by the cell's text, and its
    ''' ID loads the article. ID 0 leaves the article as Nothing, so SetRow only applies defaults
    ''' and recomputes totals. With no list selection, the typed text becomes the row's OPIS and the
    ''' row is not recomputed.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Return
        Dim rRet As UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim nArtID As Int32
        Dim TmpArt As FIN_Artical = Nothing
        Dim rItem As BASE_IMPUT
        Dim rIndex As Int32

        With e.Cell.Column.ValueList
            If .SelectedItemIndex > -1 Then
                rItem = .GetValue(e.Cell.Text, rIndex)

                If rItem Is Nothing Then
                    Exit Sub
                End If

                nArtID = rItem.ID
                If nArtID <> 0 Then
                    TmpArt = New FIN_Artical(nArtID)
                End If
            ElseIf .SelectedItemIndex = -1 Then
                'IS NEW
                rRet.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If
        End With

        SetRow(rRet, TmpArt)
        ' Focus goes back to the grid so the user can keep editing rows after the list closes.
        Me.grdStavke.Focus()
    End Sub
#End Region


End Class

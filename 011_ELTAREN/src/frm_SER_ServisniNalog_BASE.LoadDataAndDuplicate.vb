' Fills the service-order form from one of three sources: a stored order, an order being copied,
' or a resource reservation. Each entry point first clears the controls, sets the form mode and
' empties m_dtDataSource. It then maps the source's article columns onto the grid's column names,
' working out discounted prices and net and gross totals for each row. Only LoadData replaces
' m_Nalog; the other two write selected ids into the m_Nalog already held. Each source row has its
' own handler, so a bad row is reported and the loop goes on to the next.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Documents.Excel
Imports System.Console
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows an existing order: header labels, dates and texts come straight from myOffer, then one
    ''' grid row is built for each article row. The form uses mode 2 here and mode 3 in the other
    ''' two loaders.
    ''' </summary>
    Public Sub LoadData(myOffer As SER_Nalog)
        Try
            WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 1 ")
            ClearControls()
            SetMode(2)
            m_dtDataSource.Rows.Clear()
            ' myOffer becomes the form's current order. CheckFiles and
            ' DisplayDocumentsCountsOnButtons run after this assignment, so they see the new order
            ' and not the previous one.
            m_Nalog = myOffer
            CheckFiles()
            DisplayDocumentsCountsOnButtons()

            Me.Text = "ID: " & m_Nalog.ID.ToString
            Me.lblTitle.Text = "Radni nalog: " & m_Nalog.BROJNALOGA

            lblCompany.Text = m_Nalog.COMPANY_NAME
            lblContact.Text = m_Nalog.CONTACT_NAME

            lblNalogStatus.Text = m_Nalog.STATUS
            lblNalogType.Text = m_Nalog.VRSTA
            lblBill.Text = m_Nalog.BILL_LABEL
            lblPonuda.Text = m_Nalog.OFFER_LABEL
            lblNalogType.Text = m_Nalog.VRSTA
            lblNalogStatus.Text = m_Nalog.STATUS
            Me.lblUserAssigned.Text = m_Nalog.USER_ODRADIO
            Me.lblOrganizationUnit.Text = m_Nalog.OrganisationUnit

            ' Every date except the delivery deadline goes through CheckDate; the deadline goes
            ' through Check_DBNULL instead.
            Me.dtDatePrijem.Value = DRATATO.mod_Global.CheckDate(m_Nalog.DATE_PRIJEM)
            Me.dtDateObavjesti.Value = DRATATO.mod_Global.CheckDate(m_Nalog.DATE_OBAVIJESTI)
            Me.dtDateFinished.Value = DRATATO.mod_Global.CheckDate(m_Nalog.DATE_FINISHED)
            Me.dtDatePickUP.Value = DRATATO.mod_Global.CheckDate(m_Nalog.DATE_PICK_UP)
            Me.dtPredmetKupnja.Value = DRATATO.mod_Global.CheckDate(m_Nalog.DATE_PREDMET_KUPNJA)
            Me.dtDateRokIsporuke.Value = DRATATO.Mod_Main.Check_DBNULL(m_Nalog.DATE_ROK_ISPORUKE)

            lblStatusDate.Text = DateToString(m_Nalog.DATE_STATUSA, True)
            lblCompany.Text = m_Nalog.COMPANY_NAME
            lblContact.Text = m_Nalog.CONTACT_NAME
            Me.txtOpisKvara.Text = m_Nalog.OPIS_KVARA
            Me.txtNapomena.Text = m_Nalog.NAPOMENA
            Me.txtNapomena_INTERNA.Text = m_Nalog.NAPOMENA_INTERNA
            Me.txtPrijemniBroj.Text = m_Nalog.PRIJAMNI_BROJ

            Me.txtPredmetModel.Text = m_Nalog.PROIZVOD_MODEL
            Me.txtPredmetDodaci.Text = m_Nalog.PRILOZI
            Me.txtPredmetSerijskiBroj.Text = m_Nalog.PROIZVOD_SERIJSKI_BROJ
            Me.txtPredmetServisa.Text = m_Nalog.PROIZVOD_OPREMA
            Me.txtLokacija.Text = m_Nalog.LOKACIJA


            Dim R As DataRow

            ' With no article table the grid stays empty, and the tab highlighting and the second
            ' timing line below are skipped as well.
            If Not (m_Nalog.dtArticals Is Nothing) Then
                For ii As Integer = 0 To m_Nalog.dtArticals.Rows.Count - 1
                    Try
                        ' Unlike the other two loaders, the row is added to the table before its
                        ' fields are set. If a column read throws partway, the row keeps whatever
                        ' fields were set before the throw.
                        R = m_dtDataSource.Rows.Add()
                        R("ID") = m_Nalog.dtArticals.Rows(ii).Item("SNA_ID")
                        R("NAZIV") = m_Nalog.dtArticals.Rows(ii).Item("ART_NAZIV")
                        R("OPIS") = m_Nalog.dtArticals.Rows(ii).Item("SNA_ART_OPIS")
                        R("ARTIKAL_ID") = m_Nalog.dtArticals.Rows(ii).Item("SNA_ART_ID")
                        R("CODE") = m_Nalog.dtArticals.Rows(ii).Item("ART_SIFRA")
                        R("QUANTITY") = m_Nalog.dtArticals.Rows(ii).Item("SNA_COUNT")
                        R("RABAT") = m_Nalog.dtArticals.Rows(ii).Item("SNA_DISCOUNT")
                        R("JED_MJERE") = m_Nalog.dtArticals.Rows(ii).Item("SNA_MJERA")

                        R("PRICE") = DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_PRICE")
                        R("MPC") = DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_MPC")
                        R("MPC_RABAT") = DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_MPC_WITH_DISCOUNT")

                        ' First gross total: discounted retail price times quantity, plus 0.0001,
                        ' not rounded. It is kept only for articles flagged TAX_IS_PP_MARZA; every
                        ' other article overwrites it a few lines down.
                        R("TOTAL_MPC") = (R("MPC_RABAT") * DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_COUNT")) + 0.0001

                        ' Net price after the percentage discount. For example, SNA_PRICE 100 with
                        ' SNA_DISCOUNT 10 gives 100 - 100*10/100 = 90; with SNA_COUNT 2, TOTAL_VPC
                        ' is 180.00.
                        R("PRICE_RABAT") = DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_PRICE") - (DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_PRICE") * DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_DISCOUNT") / 100)
                        R("TOTAL_VPC") = mod_Functions.RoundDecimal(R("PRICE_RABAT") * DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_COUNT"), 2)

                        R("PDV") = DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "TAX_VALUE")
                        R("PDV_ID") = DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_TAX_ID")
                        R("DESCRIPTION_ADDITIONAL") = DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_ART_OPIS2")
                        R("USER_ASIGNED") = DRATATO.mod_Global.GetStringValue(m_Nalog.dtArticals.Rows(ii), "USER_WORKED")
                        R("USER_ASIGNED_ID") = m_Nalog.dtArticals.Rows(ii).Item("SNA_USR_ID")
                        R("DELETED") = False
                        R("DELETE") = "BRIŠI"

                        ' A truthy TAX_IS_PP_MARZA keeps the total built from the stored MPC.
                        ' Otherwise the gross total is rebuilt from the net line value plus tax:
                        ' with the 90 × 2 example and TAX_VALUE 25, 180 * 1.25 + 0.0001 =
                        ' 225.0001.
                        If DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "TAX_IS_PP_MARZA") Then
                        Else
                            R("TOTAL_MPC") = ((R("PRICE_RABAT") * DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_COUNT")) * (1 + (DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "TAX_VALUE") / 100))) + 0.0001
                        End If

                        R("SNA_IS_DODATNO") = DRATATO.mod_Global.GetValue(m_Nalog.dtArticals.Rows(ii), "SNA_IS_DODATNO")

                    Catch ex As Exception
                        ' Reports the row's error and moves on to the next article row, so one bad
                        ' row does not stop the load.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' Called once, after all rows are filled, not once per row.
                grdStavke.UpdateData()


                ' The internal-note tab is highlighted in yellow and selected when that note has
                ' text. The check on the regular note comes next, so when both notes have text the
                ' BASE tab ends up selected and both tabs are yellow.
                If txtNapomena_INTERNA.Text.Trim <> "" Then
                    UltraTabControl2.Tabs("INTERNA").Selected = True
                    UltraTabControl2.Tabs("INTERNA").Appearance.ForeColor = System.Drawing.Color.Yellow
                End If

                If txtNapomena.Text.Trim <> "" Then
                    UltraTabControl2.Tabs("BASE").Selected = True
                    UltraTabControl2.Tabs("BASE").Appearance.ForeColor = System.Drawing.Color.Yellow
                End If
                WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 2 ")
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new order from an existing one. The ids for company, contact and offer, the offer
    ''' label and the article rows are copied across; the reception date is set to now and the
    ''' creator becomes the logged-in user. m_Nalog itself is not replaced.
    ''' </summary>
    Public Sub DuplicateNalog(ByVal oNalog As SER_Nalog)
        Try
            ClearControls()
            Me.SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDatePrijem.Value = Now
            ' Writes into the current m_Nalog rather than replacing it, so its fields not set here
            ' keep the values they already had.
            m_Nalog.COMPANY_ID = oNalog.COMPANY_ID
            m_Nalog.CONTACT_ID = oNalog.CONTACT_ID
            m_Nalog.OFFER_ID = oNalog.OFFER_ID
            m_Nalog.OFFER_LABEL = oNalog.OFFER_LABEL

            lblCompany.Text = oNalog.COMPANY_NAME
            lblContact.Text = oNalog.CONTACT_NAME
            m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID

            Dim R As DataRow
            ' oNalog.dtArticals is not checked for Nothing here; if it is Nothing, the outer
            ' handler reports the exception and no rows are loaded.
            For ii As Integer = 0 To oNalog.dtArticals.Rows.Count - 1
                Try
                    R = m_dtDataSource.NewRow()
                    ' ID is set to 0 instead of the source SNA_ID, so the copied rows carry no row
                    ' id from the original order.
                    R("ID") = 0
                    R("NAZIV") = oNalog.dtArticals.Rows(ii).Item("ART_NAZIV")
                    R("OPIS") = oNalog.dtArticals.Rows(ii).Item("SNA_ART_OPIS")
                    R("ARTIKAL_ID") = oNalog.dtArticals.Rows(ii).Item("SNA_ART_ID")
                    R("CODE") = oNalog.dtArticals.Rows(ii).Item("ART_SIFRA")
                    R("QUANTITY") = oNalog.dtArticals.Rows(ii).Item("SNA_COUNT")
                    R("RABAT") = oNalog.dtArticals.Rows(ii).Item("SNA_DISCOUNT")
                    R("JED_MJERE") = oNalog.dtArticals.Rows(ii).Item("SNA_MJERA")

                    R("PRICE") = DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_PRICE")


                    R("PRICE_RABAT") = DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_PRICE") - (DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_PRICE") * DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_DISCOUNT") / 100)
                    R("TOTAL_VPC") = mod_Functions.RoundDecimal(R("PRICE_RABAT") * DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_COUNT"), 2)

                    R("MPC") = DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_MPC")
                    R("MPC_RABAT") = DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_MPC_WITH_DISCOUNT")
                    ' Here the gross total is always discounted retail price times quantity,
                    ' rounded to 2 places. There is no tax-type branch and no 0.0001 is added,
                    ' unlike LoadData. For example, MPC_RABAT 112.5 with count 2 gives 225.00.
                    R("TOTAL_MPC") = mod_Functions.RoundDecimal(R("MPC_RABAT") * DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_COUNT"), 2)

                    R("PDV") = DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "TAX_VALUE")
                    R("PDV_ID") = DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_TAX_ID")
                    R("DESCRIPTION_ADDITIONAL") = DRATATO.mod_Global.GetValue(oNalog.dtArticals.Rows(ii), "SNA_ART_OPIS2")
                    R("DELETED") = False
                    R("DELETE") = "BRIŠI"
                    ' The row joins the table only after every field is set, so a row whose fields
                    ' throw is never added.
                    m_dtDataSource.Rows.Add(R)

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new order from a reservation. The ids for company, contact, reservation and
    ''' assigned user are copied into m_Nalog, and the article rows are priced from the reservation
    ''' together with each article's own record.
    ''' </summary>
    Public Sub LoadRezervacija(ByVal oRerervacija As REZ_ResoutceRezervacija)
        Try
            Me.ClearControls()
            Me.SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDatePrijem.Value = Now
            ' Kept in m_Rezervacija, and the article loop below reads its rows from there rather
            ' than from the parameter.
            m_Rezervacija = oRerervacija
            m_Nalog.COMPANY_ID = oRerervacija.COMPANY_ID
            m_Nalog.CONTACT_ID = oRerervacija.CONTACT_ID
            m_Nalog.REZERVACIJA_ID = oRerervacija.ID
            m_Nalog.USR_ID_ODRADIO = oRerervacija.KOR_ID_DODJELJEN
            Me.lblContact.Text = oRerervacija.CONTACT
            Me.lblCompany.Text = oRerervacija.COMPANY
            Me.lblUserAssigned.Text = oRerervacija.KORISNIK_DODJELJEN

            ' Only a positive assigned-user id leads to a BASE_User load for the organisation
            ' unit; with 0 or less, the unit fields and label keep whatever ClearControls left.
            If oRerervacija.KOR_ID_DODJELJEN > 0 Then
                Dim oU As New BASE_User(oRerervacija.KOR_ID_DODJELJEN)
                m_Nalog.OrganisationUnitID = oU.OrganisationUnitID
                m_Nalog.OrganisationUnit = oU.OrganisationUnit
                Me.lblOrganizationUnit.Text = oU.OrganisationUnit
                oU = Nothing
            End If

            lblBill.Text = ""
            Me.txtOpisKvara.Text = oRerervacija.OPIS

            Dim idx As Integer
            Dim R As DataRow


            For ii As Integer = 0 To m_Rezervacija.DT_ARTIKLI.Rows.Count - 1
                Try
                    R = m_dtDataSource.NewRow()
                    R("ID") = 0
                    R("NAZIV") = m_Rezervacija.DT_ARTIKLI.Rows(ii).Item("ART_NAZIV")
                    R("OPIS") = m_Rezervacija.DT_ARTIKLI.Rows(ii).Item("RA_ART_OPIS")
                    R("ARTIKAL_ID") = m_Rezervacija.DT_ARTIKLI.Rows(ii).Item("RA_ART_ID")
                    R("CODE") = m_Rezervacija.DT_ARTIKLI.Rows(ii).Item("ART_SIFRA")
                    R("QUANTITY") = m_Rezervacija.DT_ARTIKLI.Rows(ii).Item("RA_COUNT")
                    R("RABAT") = m_Rezervacija.DT_ARTIKLI.Rows(ii).Item("RA_DISCOUNT")
                    R("JED_MJERE") = m_Rezervacija.DT_ARTIKLI.Rows(ii).Item("RA_MJERA")
                    R("DESCRIPTION_ADDITIONAL") = DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_ART_OPIS2")
                    R("DELETED") = False
                    R("DELETE") = "BRIŠI"

                    ' The row is not in the table yet here. If RA_ART_ID is DBNull, CInt throws
                    ' and the per-row handler shows the error; the row is not added, so no line
                    ' without tax or prices stays.
                    idx = CInt(m_Rezervacija.DT_ARTIKLI.Rows(ii).Item("RA_ART_ID"))
                    ' Each row loads its article record; the tax rate and tax id come from that
                    ' record and not from the reservation row.
                    Dim oArtikal As New FIN_Artical(idx)

                    R("PDV") = oArtikal.TAX_value
                    R("PDV_ID") = oArtikal.TAXES_ID


                    ' With warehouse type 2, prices are built as retail (MPC) values and
                    ' PRICE_RABAT and TOTAL_VPC stay unset. With any other type, they are built
                    ' from net prices and MPC and MPC_RABAT stay unset.
                    If m_SKLADISTE_TIP = 2 Then
                        ' Services take their price from the reservation with tax added on top.
                        ' For example, RA_PRICE 80 with PDV 25 gives MPC 100; RABAT 10 gives
                        ' MPC_RABAT 90; QUANTITY 2 gives TOTAL_MPC 180.00.
                        If oArtikal.IS_USLUGA Then
                            R("PRICE") = DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE")
                            R("MPC") = DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE") * (1 + (R("PDV") / 100))
                            R("MPC_RABAT") = R("MPC") * (1 - R("RABAT") / 100)
                            R("TOTAL_MPC") = mod_Functions.RoundDecimal(R("QUANTITY") * R("MPC_RABAT"), 2)
                        Else
                            ' Goods ignore the reservation's price and use the article's own PRICE
                            ' and MPC; only the reservation's discount and quantity are applied.
                            R("PRICE") = oArtikal.PRICE
                            R("MPC") = oArtikal.MPC
                            R("MPC_RABAT") = oArtikal.MPC * (1 - R("RABAT") / 100)
                            R("TOTAL_MPC") = mod_Functions.RoundDecimal(R("QUANTITY") * R("MPC_RABAT"), 2)
                        End If
                    Else
                        ' Net path: for example, RA_PRICE 50 with RA_DISCOUNT 20 gives PRICE_RABAT
                        ' 40; RA_COUNT 3 gives TOTAL_VPC 120.00; with PDV 25, TOTAL_MPC is 120 *
                        ' 1.25 = 150.00.
                        R("PRICE") = DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE")
                        R("PRICE_RABAT") = DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE") - ((DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE") * DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_DISCOUNT")) / 100)
                        R("TOTAL_VPC") = mod_Functions.RoundDecimal(R("PRICE_RABAT") * DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_COUNT"), 2)
                        R("PRICE") = DRATATO.mod_Global.GetValue(m_Rezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE")
                        R("TOTAL_MPC") = mod_Functions.RoundDecimal(R("TOTAL_VPC") * (1 + (R("PDV") / 100)), 2)
                    End If
                    m_dtDataSource.Rows.Add(R)

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Called once, after every reservation row has been handled.
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

' Fills the delivery-note line table m_ds_Stavke from one of three source documents (a service
' order, a bill or a seller order) and binds that table to grdStavke with article dropdowns. Each
' loader first calls ClearControls, copies header values onto m_DODUMENT and the labels, and
' appends one row per source line whose FIN_Artical has IS_ROBA set. Each row gets a discounted
' unit price and a line total. Recalculate_Document_Data and grdStavke.UpdateData then run once
' for the whole load. The loaders write into m_ds_Stavke, so it must already hold a table with
' these columns, which LoadProductsValueList creates on the first bind. Errors are caught and
' shown through SHOW_EXCEPTION_MESSAGE rather than thrown to the caller.
Partial Public Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form

#Region "UCITAJ PODATKE"
	''' <summary>
	''' Unlike the other two loaders, this one builds FIN_Artical with the document's SKLADISTE_ID,
	''' so QUANTITY_SKL can be filled with the article's count on that warehouse.
	''' </summary>
	Public Sub LoadSN_Articles(oSN As SER_Nalog)
		Try
			ClearControls()
			dtDateDocument.Value = Now
            m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID
			lblSN.Text = oSN.BROJNALOGA
            lblCompany.Text = oSN.COMPANY_NAME
            m_DODUMENT.COMPANY_ID = oSN.COMPANY_ID
            ' Called with the company just assigned and before any rows are read;
            ' Load_Bill_Articles calls it only after its rows are built.
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_DODUMENT.COMPANY_ID)
            lblContact.Text = oSN.CONTACT_NAME
            m_DODUMENT.CONTACT_ID = oSN.CONTACT_ID
            txtDescription.Text = m_DODUMENT.DESCRIPTION
            ' Each source line has its own Try, so a failing line shows a message and the loop
            ' goes on with the next one. A row already added before the failure stays in the table
            ' with only the columns set so far.
            For i = 0 To oSN.dtArticals.Rows.Count - 1
                Try

                    Dim ARTICLE_ID As Integer = GetValue(oSN.dtArticals.Rows(i), "SNA_ART_ID")
                    Dim oARTICLE = New FIN_Artical(ARTICLE_ID, m_DODUMENT.SKLADISTE_ID)
                    ' Lines whose article is not IS_ROBA are skipped without any message.
                    If oARTICLE.IS_ROBA Then

                        ' Rows.Add() with no arguments appends a row with default values, and the
                        ' columns are then filled on the row in place.
                        Dim newRow As DataRow = m_ds_Stavke.Rows.Add()
                        newRow("ID") = 0
                        newRow("QUANTITY_SKL") = oARTICLE.ART_COUNT_ON_SKLADISTE
                        newRow("NAZIV") = oSN.dtArticals.Rows(i)("ART_NAZIV")
                        newRow("OPIS") = oSN.dtArticals.Rows(i)("SNA_ART_OPIS")
                        newRow("ARTIKAL_ID") = oSN.dtArticals.Rows(i)("SNA_ART_ID")
                        newRow("CODE") = oSN.dtArticals.Rows(i)("ART_SIFRA")
                        newRow("QUANTITY") = oSN.dtArticals.Rows(i)("SNA_COUNT")
                        newRow("RABAT") = GetValue(oSN.dtArticals.Rows(i), "SNA_DISCOUNT")
                        newRow("PN") = oARTICLE.POVRATNA_NAKNADA
                        newRow("JED_MJERE") = oSN.dtArticals.Rows(i)("SNA_MJERA")
                        ' For a retail warehouse the prices come from the article itself (PRICE,
                        ' MPC); otherwise they come from the service order line.
                        If IsSkladisteMaloprodaja_BySklad_ID(m_DODUMENT.SKLADISTE_ID) Then
                            newRow("PRICE_JED_PRODAJNI") = oARTICLE.PRICE
                            newRow("PRICE_JED_PRODAJNI_MPC") = oARTICLE.MPC
                        Else
                            newRow("PRICE_JED_PRODAJNI") = GetValue(oSN.dtArticals.Rows(i), "SNA_PRICE")
                            newRow("PRICE_JED_PRODAJNI_MPC") = GetValue(oSN.dtArticals.Rows(i), "SNA_MPC")
                        End If
                        ' Example: PRICE_JED_PRODAJNI 100 and RABAT 15 give PRICE_RABAT 100 * (1 -
                        ' 0.15) = 85; PRICE_TOT copies it, and with SNA_COUNT 3 the TOTAL is 255.
                        newRow("PRICE_RABAT") = newRow("PRICE_JED_PRODAJNI") * (1 - newRow("RABAT") / 100)
                        newRow("PRICE_TOT") = newRow("PRICE_RABAT")
                        newRow("TOTAL") = newRow("PRICE_TOT") * GetValue(oSN.dtArticals.Rows(i), "SNA_COUNT")
                        newRow("PDV") = GetValue(oSN.dtArticals.Rows(i), "TAX_VALUE")
                        newRow("PDV_ID") = GetValue(oSN.dtArticals.Rows(i), "SNA_TAX_ID")
                        newRow("DESCRIPTION_ADDITIONAL") = GetValue(oSN.dtArticals.Rows(i), "SNA_ART_OPIS2")
                        ' DELETED False keeps the row visible through the DELETED=FALSE filter of
                        ' the grid's DataView.
                        newRow("DELETED") = False
                        newRow("DELETE") = "BRIŠI"
                    End If


                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Runs once after all lines are added, and before the grid is refreshed.
            Recalculate_Document_Data()
            grdStavke.UpdateData()
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Also stores the bill's SO_ID and BILL_ID. The article is built without a warehouse and
	''' QUANTITY_SKL is not filled.
	''' </summary>
	Public Sub Load_Bill_Articles(oBill As FIN_Bill)
		Try
            ClearControls()
            dtDateDocument.Value = Now
            lblCompany.Text = oBill.COMPANY_NAME
            lblContact.Text = oBill.CONTACT_NAME
            lblBill.Text = oBill.BROJRACUNA
            lblSO.Text = oBill.SO_LABEL
            m_DODUMENT.SO_ID = oBill.SO_ID
            m_DODUMENT.BILL_ID = oBill.ID
            m_DODUMENT.COMPANY_ID = oBill.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oBill.CONTACT_ID

            ' Appends the bill's description after the current document description, separated by
            ' a line break.
            txtDescription.Text = m_DODUMENT.DESCRIPTION & vbNewLine & oBill.DESCRIPTION

            For i = 0 To oBill.dtArticals.Rows.Count - 1
                Try
                    Dim ARTICLE_ID As Integer = GetValue(oBill.dtArticals.Rows(i), "BA_ART_ID")
                    Dim oARTICLE = New FIN_Artical(ARTICLE_ID)
                    If oARTICLE.IS_ROBA Then
                        Dim newRow As DataRow = m_ds_Stavke.Rows.Add()
                        newRow("ID") = 0
                        newRow("NAZIV") = oBill.dtArticals.Rows(i)("ART_NAZIV")
                        newRow("OPIS") = oBill.dtArticals.Rows(i)("BA_ART_OPIS")
                        newRow("ARTIKAL_ID") = oBill.dtArticals.Rows(i)("BA_ART_ID")
                        newRow("CODE") = oBill.dtArticals.Rows(i)("ART_SIFRA")
                        newRow("QUANTITY") = oBill.dtArticals.Rows(i)("BA_COUNT")
                        newRow("RABAT") = oBill.dtArticals.Rows(i)("BA_DISCOUNT")
                        newRow("JED_MJERE") = oBill.dtArticals.Rows(i)("BA_MJERA")
                        newRow("PRICE_JED_PRODAJNI") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE")
                        newRow("PN") = oARTICLE.POVRATNA_NAKNADA

                        ' For bill types 7, 8 and 11, PRICE_JED_PRODAJNI_MPC is taken as stored on
                        ' the line. Otherwise it is derived from the price and tax rate, e.g.
                        ' BA_PRICE 80 and TAX_VALUE 25 give 80 * 1.25 = 100.
                        If oBill.BILL_TYPE_ID = 7 Or oBill.BILL_TYPE_ID = 8 Or oBill.BILL_TYPE_ID = 11 Then
                            newRow("PRICE_JED_PRODAJNI_MPC") = oBill.dtArticals.Rows(i)("BA_MPC")
                        Else
                            newRow("PRICE_JED_PRODAJNI_MPC") = oBill.dtArticals.Rows(i)("BA_PRICE") * (1 + (GetValue(oBill.dtArticals.Rows(i), "TAX_VALUE") / 100))
                        End If


                        ' Price minus its discount share, e.g. 80 - 80 * 10 / 100 = 72; with
                        ' BA_COUNT 2 the TOTAL is 144. This gives the same result as the (1 -
                        ' RABAT / 100) form in LoadSN_Articles.
                        newRow("PRICE_RABAT") = GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") - (GetValue(oBill.dtArticals.Rows(i), "BA_PRICE") * GetValue(oBill.dtArticals.Rows(i), "BA_DISCOUNT") / 100)
                        newRow("PRICE_TOT") = newRow("PRICE_RABAT")
                        newRow("TOTAL") = newRow("PRICE_RABAT") * GetValue(oBill.dtArticals.Rows(i), "BA_COUNT")
                        newRow("PDV") = GetValue(oBill.dtArticals.Rows(i), "TAX_VALUE")
                        newRow("PDV_ID") = GetValue(oBill.dtArticals.Rows(i), "BA_TAX_ID")
                        newRow("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(i), "BA_ART_OPIS2")
                        newRow("DELETED") = False
                        newRow("DELETE") = "BRIŠI"
                    End If

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            Recalculate_Document_Data()
            grdStavke.UpdateData()
            ' Here it runs after the recalculation and the grid refresh, the reverse of the order
            ' in the other two loaders.
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_DODUMENT.COMPANY_ID)
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	''' <summary>
	''' Also carries over the profit centre, and clears lblSKLADISTA. PRICE_JED_PRODAJNI_MPC is left
	''' unset on these rows.
	''' </summary>
	Public Sub LoadSO_Articles(oSO As FIN_SellerOrder)
		Try
            ClearControls()
            dtDateDocument.Value = Now
            lblSKLADISTA.Text = ""
            lblCompany.Text = oSO.COMPANY_NAME
            m_DODUMENT.COMPANY_ID = oSO.COMPANY_ID
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_DODUMENT.COMPANY_ID)
            lblContact.Text = oSO.CONTACT_NAME
            m_DODUMENT.CONTACT_ID = oSO.CONTACT_ID
            m_DODUMENT.PROFITNI_CENTAR_ID = oSO.PROFITNI_CENTAR_ID
            lblProfitniCentar.Text = oSO.PROFITNI_CENTAR_NAZIV
            lblSO.Text = oSO.SO_LABELA
            m_DODUMENT.SO_ID = oSO.ID

            ' Replaces the description with the order's instead of appending it.
            txtDescription.Text = oSO.DESCRIPTION

            For i = 0 To oSO.dtArticals.Rows.Count - 1
                Try

                    Dim ARTICLE_ID As Integer = GetValue(oSO.dtArticals.Rows(i), "SOA_ART_ID")
                    Dim oARTICLE = New FIN_Artical(ARTICLE_ID)
                    If oARTICLE.IS_ROBA Then

                        Dim newRow As DataRow = m_ds_Stavke.Rows.Add()
                        newRow("ID") = 0
                        newRow("NAZIV") = oSO.dtArticals.Rows(i)("ART_NAZIV")
                        newRow("OPIS") = oSO.dtArticals.Rows(i)("SOA_ART_OPIS")
                        newRow("ARTIKAL_ID") = oSO.dtArticals.Rows(i)("SOA_ART_ID")
                        newRow("CODE") = oSO.dtArticals.Rows(i)("ART_SIFRA")
                        newRow("QUANTITY") = oSO.dtArticals.Rows(i)("SOA_COUNT")
                        newRow("RABAT") = oSO.dtArticals.Rows(i)("SOA_DISCOUNT")
                        newRow("JED_MJERE") = oSO.dtArticals.Rows(i)("SOA_MJERA")
                        newRow("PRICE_JED_PRODAJNI") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                        newRow("PN") = oARTICLE.POVRATNA_NAKNADA
                        ' Same discount formula as the bill loader: SOA_PRICE 50 with SOA_DISCOUNT
                        ' 20 gives 40, and SOA_COUNT 4 gives TOTAL 160.
                        newRow("PRICE_RABAT") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") - (GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * GetValue(oSO.dtArticals.Rows(i), "SOA_DISCOUNT") / 100)
                        newRow("PRICE_TOT") = newRow("PRICE_RABAT")
                        newRow("TOTAL") = newRow("PRICE_TOT") * GetValue(oSO.dtArticals.Rows(i), "SOA_COUNT")
                        newRow("PDV") = GetValue(oSO.dtArticals.Rows(i), "TAX_VALUE")
                        newRow("PDV_ID") = GetValue(oSO.dtArticals.Rows(i), "SOA_TAX_ID")
                        newRow("DESCRIPTION_ADDITIONAL") = GetValue(oSO.dtArticals.Rows(i), "SOA_ART_OPIS2")
                        newRow("DELETED") = False
                        newRow("DELETE") = "BRIŠI"
                    End If


                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            Recalculate_Document_Data()
            grdStavke.UpdateData()
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

#End Region

#Region "GRID"
    ''' <summary>
    ''' G_Articles is read from the database only while it is Nothing, so later calls reuse the
    ''' first result; the three lists themselves are rebuilt on every call when they are enabled.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim myList = New DAL_DB_FINANCE(G_ConString)
                G_Articles = myList.FIN_ARTIKLI_GetAll
            End If
            ' With this setting on, no lists are built and m_Articals, m_Sifra and m_Barcode keep
            ' whatever they held before.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

            Else
                m_Articals = New Infragistics.Win.ValueList()
                m_Sifra = New Infragistics.Win.ValueList()
                m_Barcode = New Infragistics.Win.ValueList()
                For i = 0 To G_Articles.Rows.Count - 1
                    ' Keeps active articles that are goods or services, so services appear in the
                    ' dropdowns even though the loaders copy only goods. Each item's data value
                    ' wraps ART_ID in BASE_IMPUT, and the display text is the name, code or
                    ' barcode.
                    If G_Articles.Rows(i)("ART_ACTIVE") And (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then

                        m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_NAZIV"))
                        m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_SIFRA"))
                        ' Articles with an empty barcode are left out, so this list can hold fewer
                        ' items than the other two.
                        If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then
                            m_Barcode.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                        End If
                    End If
                Next

                m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                m_Barcode.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub LoadProductsValueList()
        Try
            CreateValueList()
            ' The data source is created only while the grid has no columns yet. Later calls keep
            ' the existing m_ds_Stavke and its rows.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
            End If
            ' Rows flagged DELETED remain in the table but drop out of the grid through this view.
            Dim dv = New DataView(m_ds_Stavke)
            dv.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dv

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

            Else
                CreateZavisniTrosak_DataSource()
                ' Any list registered under these keys is removed before the columns are given the
                ' freshly built lists.
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")
                End If
                ' DropDownValidate makes the cell a dropdown whose entered value is checked
                ' against the attached list. NAZIV, CODE and ART_BAR_KOD therefore each select an
                ' article by its ART_ID.
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = m_Barcode
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region
End Class

' Loads the item grid of this form from one of two sources: a previously posted document, whose
' quantities are added with their sign flipped, or a work order's article table, priced by one of
' three rules. Both entry points reset the form with ClearControls and SetMode(FormModes.NEW),
' fill header labels and m_DODUMENT ids, and then build one m_ds_Stavke row per source item. Each
' item is wrapped in its own Try, so a failing item is reported through SHOW_EXCEPTION_MESSAGE and
' left out while the rest still load. Each method ends by refreshing grdStavke; LoadWO first calls
' Recalculate_Document_Data.
Imports DRATATO

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

#Region "LOAD ODJAVA KOMISIJE"
    ''' <summary>
    ''' Prepares a new document that reverses oDoc and links back to it through
    ''' DOC_ZAGLAVLJE_STORNED_ID. Header fields come from oDoc, and each item row is rebuilt from
    ''' oDoc.dtStavke plus the article's current data.
    ''' </summary>
    Public Sub LoadOdjavaKomisije(oDoc As RM_Document)
        Try
            ClearControls()
            SetMode(FormModes.NEW)
            ' Both grid tables are emptied so that rows left from an earlier load are not mixed
            ' into the new document.
            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()
            dtDateDocument.Value = oDoc.DATE_DOCUMENT

            dtDateDobavljac.Value = oDoc.DATE_PARTNER_DOCUMENT

            txtDobavljacLabel.Text = oDoc.DOC_ZAGLAVLJE_LABEL
            dtDateDobavljac.Value = oDoc.DATE_DOCUMENT
            lblContact.Text = oDoc.CONTACT_NAME
            lblCompany.Text = oDoc.COMPANY_NAME
            m_DODUMENT.COMPANY_ID = oDoc.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDoc.CONTACT_ID


            ' The warehouse is chosen here, not taken from oDoc. A positive
            ' SER_SKLAD_ID_GOTOVI_PROIZVODI wins; a value of 0 or less falls back to
            ' DEFAULT_SKL_ID_ROBNO.
            If G_RM_POSTAVKE.SER_SKLAD_ID_GOTOVI_PROIZVODI > 0 Then
                lblSKLADISTA.Text = GetSkladisteName_BySklad_ID(G_RM_POSTAVKE.SER_SKLAD_ID_GOTOVI_PROIZVODI)
                m_DODUMENT.SKLADISTE_ID = G_RM_POSTAVKE.SER_SKLAD_ID_GOTOVI_PROIZVODI
            Else
                lblSKLADISTA.Text = GetSkladisteName_BySklad_ID(G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO)
                m_DODUMENT.SKLADISTE_ID = G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO
            End If

            txtDescription.Text = oDoc.DESCRIPTION
            txtDobavljacLabel.Text = oDoc.DOC_ZAGLAVLJE_LABEL

            ' An empty label is shown as "-" so the label is never blank.
            If oDoc.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = oDoc.DOC_ZAGLAVLJE_LABEL
            End If

            lblSO.Text = oDoc.SO_LABEL
            lblWO.Text = oDoc.WO_LABEL

            lblStornedDocument.Text = oDoc.DOC_ZAGLAVLJE_LABEL
            ' Stores the source document's id so the new document is linked to the one it
            ' reverses.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDoc.DOC_ZAGLAVLJE_ID

            Dim i As Integer
            Dim iART_ID As Integer
            Dim oArticalObj As FIN_Artical
            For i = 0 To oDoc.dtStavke.Rows.Count - 1
                Try

                    ' Every source row needs SDS_ART_ID. FIN_Artical loads the article's sale
                    ' prices, tax, packaging and flags used further down.
                    iART_ID = oDoc.dtStavke.Rows(i)("SDS_ART_ID")
                    oArticalObj = New FIN_Artical(iART_ID)

                    ' The row is added only after its fields are set. If a step throws, the
                    ' row is not added and the loop goes on to the next item.
                    Dim Row As DataRow = m_ds_Stavke.NewRow
                    Row("NAZIV") = oDoc.dtStavke.Rows(i)("ART_NAZIV")
                    Row("OPIS") = oDoc.dtStavke.Rows(i)("SDS_STAVKA_OPIS")
                    Row("ARTIKAL_ID") = oDoc.dtStavke.Rows(i)("SDS_ART_ID")
                    Row("CODE") = oDoc.dtStavke.Rows(i)("ART_SIFRA")

                    'KOLIČINA MORA BITI + A NE - 31.05.2018
                    Row("QUANTITY") = -oDoc.dtStavke.Rows(i)("SDS_COUNT")

                    ' The source discount is kept as a percentage and applied to PRICE on the next
                    ' calculated line.
                    Row("RABAT") = oDoc.dtStavke.Rows(i)("SDS_DISCOUNT")
                    Row("JED_MJERE") = oDoc.dtStavke.Rows(i)("SDS_MJERA")

                    'CIJENE SU NABAVNE SA RAČUNA - PRIMKE
                    Row("PRICE") = GetValue(oDoc.dtStavke.Rows(i), "SDS_PRICE_JED")

                    'RABAT
                    Row("PRICE_RABAT") = Row("PRICE") - (Row("PRICE") * Row("RABAT") / 100)
                    Row("PRICE_ZAV") = GetValue(oDoc.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    ' Unit cost is the discounted price plus the per-unit extra cost. Example:
                    ' PRICE 100 and RABAT 10 give PRICE_RABAT 90; with PRICE_ZAV 5, PRICE_TOT is
                    ' 95.
                    Row("PRICE_TOT") = Row("PRICE_RABAT") + Row("PRICE_ZAV")

                    ' The count is negated here as it was for QUANTITY, so both totals take the
                    ' flipped sign. Example: SDS_COUNT -3 with PRICE_TOT 95 gives TOTAL 285.
                    Row("TOTAL") = -(Row("PRICE_TOT")) * GetValue(oDoc.dtStavke.Rows(i), "SDS_COUNT")
                    Row("TOTAL_ZAV") = -(Row("PRICE_ZAV")) * GetValue(oDoc.dtStavke.Rows(i), "SDS_COUNT")

                    ' Sale prices come from the article as it is now, not from the source
                    ' document.
                    Row("PRICE_JED_PRODAJNI") = oArticalObj.PRICE
                    Row("PRICE_JED_PRODAJNI_MPC") = oArticalObj.MPC
                    Row("ART_IS_KOMISIJA") = oArticalObj.IS_KOMISIJA
                    Row("PN") = oArticalObj.POVRATNA_NAKNADA
                    Row("PAKIRANJE") = oArticalObj.ART_PAKIRANJE

                    Row("PDV") = oArticalObj.TAX_value
                    Row("PDV_ID") = oArticalObj.TAXES_ID

                    Row("PAKIRANJE") = oArticalObj.ART_PAKIRANJE
                    Row("PAK_PRICE") = Row("PAKIRANJE") * Row("PRICE")
                    ' Example: QUANTITY 3 with PAKIRANJE 6 gives PAK_NUM 0.5.
                    Row("PAK_NUM") = Row("QUANTITY") / Row("PAKIRANJE")

                    Row("ART_ASK_ADDITIONAL_DATA") = oArticalObj.ART_ASK_ADDITIONAL_DATA
                    Row("ART_ASK_ADDITIONAL_DATA_NUM") = oArticalObj.ART_ASK_ADDITIONAL_DATA_NUM

                    ' Margin in percent over cost. Example: sale price 114 over PRICE_TOT 95 gives
                    ' 20.
                    Row("MARZA") = (((Row("PRICE_JED_PRODAJNI") / Row("PRICE_TOT")) * 100) - 100)
                    Row("TOTAL_MPC") = Row("PRICE_JED_PRODAJNI_MPC") * Row("QUANTITY")
                    ' Margin amount for the whole line. Example: (114 - 95) * 3 gives 57.
                    Row("MARZA_IZNOS") = (Row("PRICE_JED_PRODAJNI") - Row("PRICE_TOT")) * Row("QUANTITY")

                    Row("DELETED") = False
                    Row("DELETE") = "BRIŠI"
                    m_ds_Stavke.Rows.Add(Row)

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Refreshes the grid once, after all rows are added.
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "LOAD WO"
    ''' <summary>
    ''' Builds a new document from a work order's articles, using iSkladiste as the warehouse. The
    ''' dated normative document or the issue totals needed for pricing are loaded before the loop,
    ''' according to the work order's type.
    ''' </summary>
    Public Sub LoadWO(oWO As WO_WorkOrder, iSkladiste As Integer)
        Try
            ClearControls()
            SetMode(FormModes.NEW)

            Dim dt As DataTable = oWO.DT_ARTIKLI

            ' When the work order has no article table, the form stays cleared and in new mode
            ' with no rows.
            If dt Is Nothing Then
            Else

                ClearControls()
                ' The company is the program's own company from G_Postavke_DB, not a partner.
                lblCompany.Text = G_Postavke_DB.COMPANY.CompanyName
                m_DODUMENT.COMPANY_ID = G_Postavke_DB.COMPANY.Company_ID

                dtDateDocument.Value = Now

                m_DODUMENT.WO_ID = oWO.ID
                lblWO.Text = oWO.WO_LABELA

                SetSkladiste(iSkladiste)

                ' The description comes from m_DODUMENT as it stands after ClearControls, not from
                ' the work order.
                txtDescription.Text = m_DODUMENT.DESCRIPTION
                dtDateDobavljac.Value = Now
                txtDobavljacLabel.Text = oWO.WO_LABELA

                Dim oNormativDoc As New RM_Document
                Dim oDB As New DAL_DB_NORMATIV(G_ConString)

                ' There are three pricing rules. The normative type is checked first, then the
                ' issue type, and anything else falls through to per-article pricing in the loop.
                Dim bIs_Normativ_Type As Boolean = oWO.IS_WO_NORMATIV_TYPE
                Dim bIs_Izdatnice_Type As Boolean = oWO.IS_WO_IZDATNICE_TYPE
                Dim dIZNOS_Izdatnice As Double
                Dim dIZNOS_VV As Double


                If bIs_Normativ_Type Then

                    ' Loaded once for all rows; its warehouse and date are passed into each
                    ' normative price lookup.
                    oNormativDoc = New RM_Document(oWO.IZDATNICA_ID)

                ElseIf bIs_Izdatnice_Type Then

                    ' Both totals are read once and reused for every row to spread the issue value
                    ' across articles.
                    dIZNOS_Izdatnice = oWO.GET_WO_IZDATNICE_IZNOS_NABAVA
                    dIZNOS_VV = oWO.GET_WO_VV
                End If

                Dim i As Integer
                Dim iART_ID As Integer
                Dim oArticalObj As FIN_Artical

                Dim iNormID As Integer
                Dim dNab_Price As Double
                Dim dtNormativ As DataTable
                For i = 0 To dt.Rows.Count - 1
                    Try
                        iART_ID = CInt(GetValue(dt.Rows(i), "WOA_ART_ID"))
                        ' The article is loaded for m_DODUMENT.SKLADISTE_ID as it stands after
                        ' SetSkladiste.
                        oArticalObj = New FIN_Artical(iART_ID, m_DODUMENT.SKLADISTE_ID)

                        ' Articles flagged IS_USLUGA are skipped and get no row.
                        If Not oArticalObj.IS_USLUGA Then
                            Dim Row As DataRow = m_ds_Stavke.NewRow

                            Row("ID") = 0
                            Row("NAZIV") = oArticalObj.NAZIV
                            Row("OPIS") = oArticalObj.NAZIV
                            Row("ARTIKAL_ID") = oArticalObj.ArticleID
                            Row("CODE") = oArticalObj.SIFRA
                            Row("RABAT") = 0
                            Row("JED_MJERE") = oArticalObj.MJERA
                            Row("PN") = oArticalObj.POVRATNA_NAKNADA
                            Row("PRICE_RABAT") = oArticalObj.PRICE
                            Row("DESCRIPTION_ADDITIONAL") = ""
                            Row("DELETED") = False
                            Row("DELETE") = "BRIŠI"

                            iNormID = CInt(GetValue(dt.Rows(i), "WOA_NORM_ID"))
                            If bIs_Normativ_Type Then
                                dtNormativ = oDB.NORMATIVS_ART_NORM_PRICE(iNormID, oNormativDoc.SKLADISTE_ID, oNormativDoc.DATE_DOCUMENT)
                                ' Only the first row of the result is used. If the result is
                                ' empty, the per-row catch shows the message and the row is not
                                ' added.
                                dNab_Price = GetValue(dtNormativ.Rows.Item(0), "NAB_PRICE")
                                Row("PRICE") = dNab_Price
                            ElseIf bIs_Izdatnice_Type Then
                                ' Each article gets a share of the issue value in proportion to
                                ' its sale price. Example: issue value 600 and dIZNOS_VV 1000 with
                                ' PRICE 50 give 30.
                                Row("PRICE") = dIZNOS_Izdatnice * (oArticalObj.PRICE / dIZNOS_VV)
                            Else

                                If iNormID > 0 Then
                                    ' In this branch the document is loaded inside the loop, only
                                    ' for rows that have a normative id above 0.
                                    oNormativDoc = New RM_Document(oWO.IZDATNICA_ID)
                                    dtNormativ = oDB.NORMATIVS_ART_NORM_PRICE(iNormID, oNormativDoc.SKLADISTE_ID, oNormativDoc.DATE_DOCUMENT)
                                    dNab_Price = GetValue(dtNormativ.Rows.Item(0), "NAB_PRICE")
                                    Row("PRICE") = dNab_Price
                                Else
                                    ' Works back from the stored purchase price to the
                                    ' pre-discount price without extra costs. Example:
                                    ' PRICE_NABAVA 95, ZAVISNI 5 and DISCOUNT 10 give 90 * 100 /
                                    ' 90 = 100.
                                    Row("PRICE") = Math.Round((oArticalObj.PRICE_NABAVA - oArticalObj.PRICE_NABAVA_ZAVISNI) * 100 / (100 - oArticalObj.PRICE_NABAVA_DISCOUNT), 2)
                                End If


                            End If

                            ' Work-order rows carry no discount and no extra cost, so PRICE_TOT
                            ' and PRICE_RABAT both equal PRICE.
                            Row("RABAT") = 0
                            Row("PRICE_ZAV") = 0
                            Row("PRICE_TOT") = Row("PRICE")
                            Row("PRICE_RABAT") = Row("PRICE")
                            Row("TOTAL") = Row("PRICE_TOT") * GetValue(dt.Rows(i), "WOA_COUNT")
                            Row("PAK_PRICE") = Row("PRICE") * oArticalObj.ART_PAKIRANJE

                            Row("PRICE_JED_PRODAJNI") = oArticalObj.PRICE
                            Row("PRICE_JED_PRODAJNI_MPC") = oArticalObj.MPC
                            Row("QUANTITY") = GetValue(dt.Rows(i), "WOA_COUNT")
                            Row("PAKIRANJE") = oArticalObj.ART_PAKIRANJE
                            Row("ART_ASK_ADDITIONAL_DATA") = oArticalObj.ART_ASK_ADDITIONAL_DATA
                            Row("ART_ASK_ADDITIONAL_DATA_NUM") = oArticalObj.ART_ASK_ADDITIONAL_DATA_NUM
                            Row("TOTAL_MPC") = oArticalObj.MPC * Row("QUANTITY")

                            Row("PDV") = oArticalObj.TAX_value
                            Row("PDV_ID") = oArticalObj.TAXES_ID
                            Row("ART_IS_KOMISIJA") = oArticalObj.IS_KOMISIJA

                            Row("PP") = oArticalObj.PP_IZNOS
                            Row("PN") = oArticalObj.POVRATNA_NAKNADA

                            ' A zero purchase price sets the margin to 0 instead of dividing by
                            ' it. Example: PRICE 120 over PRICE_NABAVA 100 gives 20.
                            If oArticalObj.PRICE_NABAVA = 0 Then
                                Row("MARZA") = 0
                            Else
                                Row("MARZA") = Math.Round(oArticalObj.PRICE * 100 / oArticalObj.PRICE_NABAVA - 100, 2)
                            End If

                            ' Fills columns still unset with defaults before the arithmetic below.
                            ' PAK_NUM and QUANTITY default to 1, and the others default to 0.
                            If Row("RABAT").Equals(DBNull.Value) Then Row("RABAT") = 0
                            If Row("MARZA").Equals(DBNull.Value) Then Row("MARZA") = 0
                            If Row("MARZA_IZNOS").Equals(DBNull.Value) Then Row("MARZA_IZNOS") = 0
                            If Row("PAK_NUM").Equals(DBNull.Value) Then Row("PAK_NUM") = 1
                            If Row("QUANTITY").Equals(DBNull.Value) Then Row("QUANTITY") = 1
                            If Row("PRICE").Equals(DBNull.Value) Then Row("PRICE") = 0
                            If Row("PRICE_ZAV").Equals(DBNull.Value) Then Row("PRICE_ZAV") = 0
                            If Row("PAK_PRICE").Equals(DBNull.Value) Then Row("PAK_PRICE") = 0
                            If Row("PRICE_RABAT").Equals(DBNull.Value) Then Row("PRICE_RABAT") = 0

                            '10/10/2016
                            Row("PAK_NUM") = Math.Round(Row("QUANTITY") / Row("PAKIRANJE"), 2)
                            ' PAK_PRICE is rewritten only when it no longer matches PRICE to 2
                            ' decimals. Example: PRICE 2.5 with PAKIRANJE 6 gives PAK_PRICE 15.
                            If Not Row("PRICE") = Math.Round(Row("PAK_PRICE") / Row("PAKIRANJE"), 2) Then
                                Row("PAK_PRICE") = Math.Round((Row("PRICE") * Row("PAKIRANJE")), 2)
                            End If

                            ' With PRICE_ZAV set to 0 above, TOTAL_ZAV is always 0 here.
                            Row("TOTAL_ZAV") = Row("PRICE_ZAV") * Row("QUANTITY")
                            Row("TOTAL_MPC") = Row("PRICE_JED_PRODAJNI_MPC") * Row("QUANTITY")
                            Row("MARZA_IZNOS") = (Row("PRICE_JED_PRODAJNI") - Row("PRICE_TOT")) * Row("QUANTITY")
                            m_ds_Stavke.Rows.Add(Row)
                        End If
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Document totals are recalculated once, after every row is in, and before the
                ' grid is refreshed.
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class

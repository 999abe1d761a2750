' Fills the issue-document form (izdatnica) from one of several sources: a saved document, a bill,
' a seller order, a service order's articles or operations, or a work order's normatives. Every
' loader starts with ClearControls and then writes header values into the form labels and into the
' shared m_DODUMENT object. All loaders except LoadSO_Articles then append item rows to
' m_ds_Stavke and finish with Recalculate_Document_Data and grdStavke.UpdateData, so totals and
' the grid reflect the new rows. A per-row Try reports a failing row and moves on to the next,
' while the outer Try stops the rest of the load.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Partial Public Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a saved document. Its header fills the labels, and its dtStavke and dtZavisniTroskovi
    ''' tables are copied into the form's own grid tables, computing derived prices along the way.
    ''' </summary>
    Public Sub LoadData(ByVal myDoc As RM_Document)
        Try

            ClearControls()
            ' The document is assigned after ClearControls and before anything else reads it.
            ' Every label and row below is taken from this object.
            m_DODUMENT = myDoc

            SetMode(2)

            ' Existing item rows are removed so that loading a second document does not add its
            ' items to those of the first.
            m_ds_Stavke.Rows.Clear()

            Me.lblTitle.Text = "Izdatnica broj: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString

            Me.dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT

            Me.lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            Me.lblMjestoTroska.Text = m_DODUMENT.MJESTO_TROSKA_NAZIV
            Me.lblStroj.Text = m_DODUMENT.STROJ

            Me.lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            Me.lblStornedDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL

            Me.lblBill.Text = m_DODUMENT.BILL_LABEL
            Me.lblSN.Text = m_DODUMENT.SERVISNI_NALOG_LABEL

            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION
            Me.lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL


            Me.lblSO.Text = m_DODUMENT.SO_LABEL
            Me.lblWO.Text = m_DODUMENT.WO_LABEL

            ' An empty label is shown as a dash. A non-empty label is written again with the same
            ' value set a few lines above.
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then Me.lblDocLabel.Text = "-" Else Me.lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL

            Me.lblUserCreated.Text = m_DODUMENT.USER_CREATED
            Me.lblDateCreated.Text = DateToString(m_DODUMENT.DATE_CREATED, False)


            If Not m_DODUMENT.dtStavke Is Nothing Then


                For c As Integer = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                    ' Rows.Add runs before the column assignments. If one of them throws, the row
                    ' stays in the table with only the columns set so far, and the loop continues
                    ' with the next source row.
                    Try
                        Dim row = m_ds_Stavke.Rows.Add()
                        row("ID") = m_DODUMENT.dtStavke.Rows(c)("SDS_ID")
                        row("NAZIV") = m_DODUMENT.dtStavke.Rows(c)("ART_NAZIV")
                        row("OPIS") = m_DODUMENT.dtStavke.Rows(c)("SDS_STAVKA_OPIS")
                        row("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(c)("SDS_ART_ID")
                        row("CODE") = m_DODUMENT.dtStavke.Rows(c)("ART_SIFRA")
                        row("QUANTITY") = m_DODUMENT.dtStavke.Rows(c)("SDS_COUNT")
                        row("RABAT") = m_DODUMENT.dtStavke.Rows(c)("SDS_DISCOUNT")
                        row("JED_MJERE") = m_DODUMENT.dtStavke.Rows(c)("SDS_MJERA")
                        row("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(c)("SDS_PRICE_JED_PRODAJNI")
                        row("PRICE_JED_PRODAJNI_MPC") = m_DODUMENT.dtStavke.Rows(c)("SDS_PRICE_JED_PRODAJNI_MPC")
                        Dim PN As Double = GetValue(m_DODUMENT.dtStavke.Rows(c), "SDS_PN")
                        row("PN") = PN
                        row("PRICE") = GetValue(m_DODUMENT.dtStavke.Rows(c), "SDS_PRICE_JED")
                        ' Unit sale price after the percentage discount. For example, a price of
                        ' 100 with a RABAT of 15 gives 100 - 15 = 85.
                        row("PRICE_RABAT") = row("PRICE_JED_PRODAJNI") - ((row("PRICE_JED_PRODAJNI") * row("RABAT")) / 100)
                        row("PRICE_ZAV") = GetValue(m_DODUMENT.dtStavke.Rows(c), "SDS_PRICE_JED_ZAVISNI")
                        row("PRICE_TOT") = GetValue(m_DODUMENT.dtStavke.Rows(c), "SDS_PRICE_JED_TOTAL")

                        ' Margin as a percentage of the sale price over the total unit cost. For
                        ' example, a sale price of 120 with a PRICE_TOT of 100 gives 120 / 100 *
                        ' 100 - 100 = 20.
                        row("MARZA") = ((row("PRICE_JED_PRODAJNI") / row("PRICE_TOT")) * 100) - 100

                        ' Retail line total is the unit retail price times quantity. For example,
                        ' 12.5 × 4 = 50.
                        row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")

                        ' The line total is taken as stored with the item, not recomputed from
                        ' price and quantity as the other loaders do.
                        row("TOTAL") = GetValue(m_DODUMENT.dtStavke.Rows(c), "SDS_PRICE_STAVKA_TOTAL")
                        ' Dependent-cost total is the per-unit dependent cost times the stored
                        ' count.
                        row("TOTAL_ZAV") = row("PRICE_ZAV") * GetValue(m_DODUMENT.dtStavke.Rows(c), "SDS_COUNT")
                        row("NORM_ID") = m_DODUMENT.dtStavke.Rows(c)("SDS_NORM_ID")
                        row("KPD") = GetStringValue(m_DODUMENT.dtStavke.Rows(c), "ART_SIFRA_KPD")
                        Dim PDV As Double = GetValue(m_DODUMENT.dtStavke.Rows(c), "TAX_VALUE")
                        Dim PDV_ID As Integer = GetValue(m_DODUMENT.dtStavke.Rows(c), "SDS_TAX_ID")
                        row("PDV") = PDV
                        row("PDV_ID") = PDV_ID
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"


                        ' Marks the loaded row as Unchanged instead of Added. Rows created by the
                        ' other loaders are not accepted, so they keep the Added state.
                        row.AcceptChanges()

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' Recalculation runs once, after all items are in, rather than per row.
                Me.Recalculate_Document_Data()
                Me.grdStavke.UpdateData()

            End If


            ' Dependent costs are copied after the items, and recalculation runs again so the
            ' totals include them. These rows are not accepted and remain in the Added state.
            If Not m_DODUMENT.dtZavisniTroskovi Is Nothing Then
                For c As Integer = 0 To m_DODUMENT.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        Dim row = m_ds_ZavisniTroskovi.Rows.Add()
                        row("ID") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(c), "SDZ_ID")
                        row("OPIS") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(c), "SDZ_OPIS")
                        row("PRICE") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(c), "SDZ_PRICE")
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                Me.Recalculate_Document_Data()
                Me.grdStavke.UpdateData()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds items from a bill's articles. It writes into m_DODUMENT without assigning it, so the
    ''' form must already hold a document object. The document is linked to the bill and to the
    ''' bill's service order.
    ''' </summary>
    Public Sub Load_Bill_Articles(ByVal oBill As FIN_Bill)
        Try

            ClearControls()
            Me.dtDateDocument.Value = Now


            Me.lblBill.Text = oBill.BROJRACUNA
            Me.lblSN.Text = oBill.SERVICE_NALOG_LABEL
            m_DODUMENT.SERVISNI_NALOG_ID = oBill.SERVICE_NALOG_ID
            m_DODUMENT.BILL_ID = oBill.ID

            ' The bill description is appended on a new line after the document's existing
            ' description.
            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION & vbNewLine & oBill.DESCRIPTION

            For c As Integer = 0 To oBill.dtArticals.Rows.Count - 1
                Try
                    Dim artikal_id As Integer = GetValue(oBill.dtArticals.Rows(c), "BA_ART_ID")
                    Dim oArticle As New FIN_Artical(artikal_id)
                    ' Only articles flagged IS_ROBA are copied. Other bill lines are skipped
                    ' without a message.
                    If oArticle.IS_ROBA = True Then
                        Dim row = m_ds_Stavke.Rows.Add()
                        ' ID is 0 here, whereas LoadData fills ID from the stored SDS_ID.
                        row("ID") = 0
                        row("NAZIV") = oBill.dtArticals.Rows(c)("ART_NAZIV")
                        row("OPIS") = oBill.dtArticals.Rows(c)("BA_ART_OPIS")
                        row("ARTIKAL_ID") = oBill.dtArticals.Rows(c)("BA_ART_ID")
                        row("CODE") = oBill.dtArticals.Rows(c)("ART_SIFRA")
                        row("QUANTITY") = oBill.dtArticals.Rows(c)("BA_COUNT")
                        row("RABAT") = oBill.dtArticals.Rows(c)("BA_DISCOUNT")
                        row("JED_MJERE") = oBill.dtArticals.Rows(c)("BA_MJERA")
                        ' Sale and retail prices come from the article record, not from the bill
                        ' line. Quantity, discount and unit come from the bill line.
                        row("PRICE_JED_PRODAJNI") = oArticle.PRICE
                        row("PRICE_JED_PRODAJNI_MPC") = oArticle.MPC
                        row("PN") = oArticle.POVRATNA_NAKNADA
                        row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")
                        row("PDV") = GetValue(oBill.dtArticals.Rows(c), "TAX_VALUE")
                        row("PDV_ID") = GetValue(oBill.dtArticals.Rows(c), "BA_TAX_ID")
                        row("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(c), "BA_ART_OPIS2")

                        row("KPD") = GetStringValue(oBill.dtArticals.Rows(c), "ART_SIFRA_KPD")
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            Me.Recalculate_Document_Data()
            Me.grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Takes header data only from a seller order. It records SO_ID, blanks the warehouse label and
    ''' copies the description, and adds no item rows.
    ''' </summary>
    Public Sub LoadSO_Articles(ByVal oSO As FIN_SellerOrder)
        Try

            ClearControls()
            Me.dtDateDocument.Value = Now

            Me.lblSKLADISTA.Text = ""
            m_DODUMENT.SO_ID = oSO.ID
            Me.txtDescription.Text = oSO.DESCRIPTION

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds items from a service order's articles after asking the user for confirmation. If the
    ''' user answers No, no rows are added, but the recalculation and grid refresh below still run.
    ''' </summary>
    Public Sub LoadSN_Articles(ByVal oSN As SER_Nalog)
        Try
            Me.ClearControls()
            Me.dtDateDocument.Value = Now
            m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID
            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION

            If MessageBox.Show("Želite li učitati svu robu/materijal iz naloga u izdatnicu?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                For c As Integer = 0 To oSN.dtArticals.Rows.Count - 1
                    Try

                        Dim IDArticle As Integer = GetValue(oSN.dtArticals.Rows(c), "SNA_ART_ID")

                        ' The article is created with the document's warehouse, which is where
                        ' ART_COUNT_ON_SKLADISTE below is read from.
                        Dim oArticle As New FIN_Artical(IDArticle, Me.m_DODUMENT.SKLADISTE_ID)

                        ' Services are excluded; everything else is copied. The bill loader, by
                        ' contrast, keeps only IS_ROBA articles.
                        If oArticle.IS_USLUGA = False Then
                            Dim row = m_ds_Stavke.Rows.Add()
                            row("ID") = 0
                            row("QUANTITY_SKL") = oArticle.ART_COUNT_ON_SKLADISTE
                            row("NAZIV") = oSN.dtArticals.Rows(c)("ART_NAZIV")
                            row("OPIS") = oSN.dtArticals.Rows(c)("SNA_ART_OPIS")
                            row("ARTIKAL_ID") = oSN.dtArticals.Rows(c)("SNA_ART_ID")
                            row("CODE") = oSN.dtArticals.Rows(c)("ART_SIFRA")
                            row("QUANTITY") = oSN.dtArticals.Rows(c)("SNA_COUNT")
                            ' With the discount forced to 0, PRICE, PRICE_RABAT and PRICE_TOT all
                            ' equal the article price. TOTAL is that price times SNA_COUNT, for
                            ' example 8 × 3 = 24.
                            row("RABAT") = 0
                            row("PN") = oArticle.POVRATNA_NAKNADA
                            row("JED_MJERE") = oSN.dtArticals.Rows(c)("SNA_MJERA")
                            row("PRICE") = oArticle.PRICE
                            row("PRICE_JED_PRODAJNI") = oArticle.PRICE
                            row("PRICE_JED_PRODAJNI_MPC") = oArticle.MPC
                            row("PRICE_RABAT") = oArticle.PRICE
                            row("PRICE_TOT") = oArticle.PRICE
                            row("TOTAL") = row("PRICE_TOT") * GetValue(oSN.dtArticals.Rows(c), "SNA_COUNT")
                            row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")
                            row("PDV") = GetValue(oSN.dtArticals.Rows(c), "TAX_VALUE")
                            row("PDV_ID") = GetValue(oSN.dtArticals.Rows(c), "SNA_TAX_ID")
                            row("DESCRIPTION_ADDITIONAL") = GetValue(oSN.dtArticals.Rows(c), "SNA_ART_OPIS2")
                            row("KPD") = GetStringValue(oSN.dtArticals.Rows(c), "ART_SIFRA_KPD")
                            row("DELETED") = False
                            row("DELETE") = "BRIŠI"
                        End If

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

            End If

            Me.Recalculate_Document_Data()
            Me.grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds items from a service order's operations through a database dialog. Rows are added
    ''' only for goods or materials whose deviation quantity is above zero.
    ''' </summary>
    Public Sub LoadSN_OperacijeArticles(ByVal oSN As SER_Nalog)
        Try
            Me.ClearControls()
            Me.dtDateDocument.Value = Now
            m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID
            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION


            ' The filter carries only the service order id. The dialog runs action 1005 with it
            ' and returns its result through ResObj.
            Dim orf As New BASE_FILTER
            orf.SERVISNI_NALOG_ID = oSN.ID
            Dim ofrmDialogGet As New frm_BASE_DB_Get
            ofrmDialogGet.SetAction(1005, orf)
            ofrmDialogGet.ShowDialog()
            If ofrmDialogGet.isOK Then

                ' ResObj is treated as a DataTable of operation articles and deviation columns.
                Dim dt As DataTable = ofrmDialogGet.ResObj
                For c As Integer = 0 To dt.Rows.Count - 1
                    Try

                        Dim ART_ID As Integer = GetValue(dt.Rows(c), "ART_ID")
                        Dim odstupanje As Double
                        ' A service order with a transit production warehouse uses the output
                        ' deviation; otherwise the planned deviation is used. CDbl on a DBNull
                        ' value throws, so such a row is reported by the inner Catch and skipped.
                        If oSN.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA > 0 Then
                            odstupanje = CDbl(dt.Rows(c)("ODSTUPANJE_IZLAZ"))
                        Else
                            odstupanje = CDbl(dt.Rows(c)("ODSTUPANJE_PLAN"))
                        End If


                        Dim oArticle As New FIN_Artical(ART_ID, m_DODUMENT.SKLADISTE_ID)
                        ' The row is added only when the article is goods or material and the
                        ' deviation is positive. A zero or negative deviation adds nothing.
                        If (oArticle.IS_ROBA Or oArticle.IS_MATERIJAL) And odstupanje > 0 Then
                            Dim row = m_ds_Stavke.Rows.Add()
                            row("ID") = 0
                            row("QUANTITY_SKL") = oArticle.ART_COUNT_ON_SKLADISTE
                            row("NAZIV") = oArticle.NAZIV
                            row("OPIS") = oArticle.NAZIV
                            row("ARTIKAL_ID") = oArticle.ArticleID
                            row("CODE") = oArticle.SIFRA
                            ' The deviation becomes the issued quantity. For example, a deviation
                            ' of 2.5 at a price of 4 gives a TOTAL of 10.
                            row("QUANTITY") = odstupanje
                            row("RABAT") = 0
                            row("PN") = oArticle.POVRATNA_NAKNADA
                            row("JED_MJERE") = oArticle.MJERA
                            row("PRICE") = oArticle.PRICE
                            row("PRICE_JED_PRODAJNI") = oArticle.PRICE
                            row("PRICE_JED_PRODAJNI_MPC") = oArticle.MPC
                            row("PRICE_RABAT") = oArticle.PRICE
                            row("PRICE_TOT") = oArticle.PRICE
                            row("TOTAL") = row("PRICE_TOT") * odstupanje
                            row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")
                            row("PDV") = oArticle.TAX_value
                            row("PDV_ID") = oArticle.TAXES_ID
                            row("DESCRIPTION_ADDITIONAL") = ""
                            row("KPD") = oArticle.ART_SIFRA_KPD
                            row("DELETED") = False
                            row("DELETE") = "BRIŠI"
                        End If
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            Else
                ' When the dialog does not report isOK, its error message is shown and no rows are
                ' added. Recalculation still runs after Dispose.
                MessageBox.Show(ofrmDialogGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ofrmDialogGet.Dispose()
            Me.Recalculate_Document_Data()
            Me.grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Builds items from the materials of a work order's normatives, issued from the given
    ''' warehouse. Cost centre values come from the local production defaults.
    ''' </summary>
    Public Sub LoadWO_NORMATIVS(ByVal oWO As WO_WorkOrder, ByVal iSkladiste As Integer)
        Try
            ClearControls()
            ' The mode is set before the material query. If GET_MATERIJAL_BY_NORMATIV returns
            ' Nothing, the form is left cleared in this mode with no rows.
            Me.SetMode(3)

            Dim dtMat As DataTable = oWO.GET_MATERIJAL_BY_NORMATIV()
            If Not dtMat Is Nothing Then
                ClearControls()
                Me.dtDateDocument.Value = Now
                m_DODUMENT.WO_ID = oWO.ID

                Me.lblWO.Text = oWO.WO_LABELA

                Me.txtDescription.Text = m_DODUMENT.DESCRIPTION

                ' The warehouse is stored on the document before the loop, because each
                ' FIN_Artical below is created with m_DODUMENT.SKLADISTE_ID to read its stock on
                ' that warehouse.
                m_DODUMENT.SKLADISTE_ID = iSkladiste
                Me.lblSKLADISTA.Text = GetSkladisteName_BySklad_ID(iSkladiste)

                ' The cost centre id and its label both come from G_Postavke_LOCAL rather than
                ' from the work order.
                m_DODUMENT.MJESTO_TROSKA_ID = G_Postavke_LOCAL.PROIZVODNJA_MT_ID_DEFAULT
                Me.lblMjestoTroska.Text = G_Postavke_LOCAL.PROIZVODNJA_MT_DEFAULT

                For c As Integer = 0 To dtMat.Rows.Count - 1
                    Try
                        Dim ART_ID As Integer = GetValue(dtMat.Rows(c), "ART_ID")
                        Dim oArticle As New FIN_Artical(ART_ID, m_DODUMENT.SKLADISTE_ID)


                        ' Services are skipped, as in LoadSN_Articles.
                        If oArticle.IS_USLUGA = False Then
                            Dim row = m_ds_Stavke.Rows.Add()
                            row("ID") = 0
                            row("QUANTITY_SKL") = oArticle.ART_COUNT_ON_SKLADISTE
                            row("NAZIV") = dtMat.Rows(c)("ART_NAZIV")
                            row("OPIS") = dtMat.Rows(c)("ART_NAZIV")
                            row("ARTIKAL_ID") = oArticle.ArticleID
                            row("CODE") = oArticle.SIFRA
                            ' Quantity is the normative amount ART_AMOUNT. TOTAL below multiplies
                            ' the same value by the article price, for example 5 × 2.4 = 12.
                            row("QUANTITY") = dtMat.Rows(c)("ART_AMOUNT")
                            row("RABAT") = 0
                            row("PN") = oArticle.POVRATNA_NAKNADA
                            row("JED_MJERE") = oArticle.MJERA
                            row("PRICE") = oArticle.PRICE
                            row("PRICE_JED_PRODAJNI") = oArticle.PRICE
                            row("PRICE_JED_PRODAJNI_MPC") = oArticle.MPC
                            row("PRICE_RABAT") = oArticle.PRICE
                            row("PRICE_TOT") = oArticle.PRICE
                            row("TOTAL") = row("PRICE_TOT") * GetValue(dtMat.Rows(c), "ART_AMOUNT")
                            row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")
                            row("PDV") = oArticle.TAX_value
                            row("PDV_ID") = oArticle.TAXES_ID
                            row("DESCRIPTION_ADDITIONAL") = ""
                            row("KPD") = oArticle.ART_SIFRA_KPD
                            row("DELETED") = False
                            row("DELETE") = "BRIŠI"
                        End If
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                Me.Recalculate_Document_Data()
                Me.grdStavke.UpdateData()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class

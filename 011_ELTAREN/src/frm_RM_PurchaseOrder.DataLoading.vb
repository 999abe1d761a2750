' Fills the purchase-order form's item grid from one of three sources: an existing seller order,
' the articles of a seller order copied into a new one, or the positive planned shortfall of a
' service order fetched through a database dialog. Each loader writes rows with the same column
' layout into m_dtDataSource. Each then calls Recalculate once and refreshes grdStavke with
' UpdateData. CreateValueList builds the Infragistics lookup lists from the global article and tax
' caches, loading those caches first if they are empty. A failing row shows its message and the
' loop goes on, and m_IS_PP_MARZA is only ever set to True here, never back to False.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_Functions
Imports DRATATO.mod_Global
Imports System
Imports IzracunKamata.MathFunctions

Partial Public Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ClearControls and SetMode(2) run before the grid table is cleared. m_SellerOrder is assigned
    ''' before CheckFiles, so CheckFiles works on the newly passed order.
    ''' </summary>
    Public Sub LoadData(ByVal myOffer As FIN_SellerOrder)
        Try
            ClearControls()
            SetMode(2)

            m_dtDataSource.Rows.Clear()

            m_SellerOrder = myOffer
            CheckFiles()

            Me.Text = "ID: " + m_SellerOrder.ID.ToString

            lblTitle.Text = "Narudžba dobavljaču broj: " + m_SellerOrder.SO_LABELA

            Me.lblSO_LABELA.Text = m_SellerOrder.SO_LABELA
            Me.txtNaziv.Text = m_SellerOrder.NAME
            Me.lblUserResponsable.Text = m_SellerOrder.USER_RESPONSABLE
            Me.dtOrderDate.Value = m_SellerOrder.DATE_DOCUMENT
            Me.dtDatePlanedEnd.Value = m_SellerOrder.DATE_PLANED_FINISH
            Me.lblCompany.Text = m_SellerOrder.COMPANY_NAME
            Me.lblContact.Text = m_SellerOrder.CONTACT_NAME
            Me.txtDescription.Text = m_SellerOrder.DESCRIPTION
            ' Tax and total labels start at "0" before any row is added.
            Me.lblPDV.Text = "0"
            Me.lblTotal.Text = "0"
            Me.lblStatus.Text = m_SellerOrder.STATUS
            Me.lblPonuda.Text = m_SellerOrder.OFFER_LABEL
            Me.lblWO.Text = m_SellerOrder.WO_LABEL
            Me.lblSN.Text = m_SellerOrder.SN_LABEL

            Me.lblUserCreated.Text = m_SellerOrder.USER_CREATED
            Me.lblDateCreated.Text = DateToString(m_SellerOrder.DATE_CREATED, False)

            ' If dtArticals is Nothing, only the header fields are filled; no rows are added, and
            ' neither Recalculate nor the grid refresh runs.
            If m_SellerOrder.dtArticals Is Nothing = False Then

                For i As Int32 = 0 To m_SellerOrder.dtArticals.Rows.Count - 1
                    ' Rows.Add runs before the column assignments. A row that throws part-way
                    ' therefore stays in the table with only the columns set so far, and the loop
                    ' moves on to the next item.
                    Try
                        Dim oRow As DataRow = m_dtDataSource.Rows.Add()
                        ' Keeps the stored SOA_ID, whereas LoadSellerOrderArticles and LoadSN
                        ' write 0 here.
                        oRow.Item("ID") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_ID")
                        oRow.Item("NAZIV") = m_SellerOrder.dtArticals.Rows(i).Item("ART_NAZIV")
                        oRow.Item("OPIS") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_ART_OPIS")
                        oRow.Item("ARTIKAL_ID") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_ART_ID")
                        oRow.Item("CODE") = m_SellerOrder.dtArticals.Rows(i).Item("ART_SIFRA")
                        oRow.Item("ART_BAR_KOD") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_BAR_KOD")
                        oRow.Item("QUANTITY") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_COUNT")
                        oRow.Item("RABAT") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_DISCOUNT")
                        oRow.Item("JED_MJERE") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_MJERA")
                        oRow.Item("PRICE") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE")
                        oRow.Item("MPC") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_MPC")
                        ' Discounted retail price is MPC * (1 - discount/100); MPC 200 with
                        ' discount 15 gives 200 * 0.85 = 170.
                        oRow.Item("MPC_RABAT") = (GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_MPC") * (1 - (GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT") / 100)))

                        oRow.Item("ART_PN") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_POVRATNA_NAKNADA")

                        ' Any one flagged item sets the form-wide m_IS_PP_MARZA to True. Flagged
                        ' rows carry ART_PRICE_NABAVA as their purchase price; unflagged rows
                        ' carry 0.
                        Dim bHaveMarza As Boolean = CBool(GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_IS_PP_MARZA"))
                        If bHaveMarza = True Then
                            oRow.Item("HAVE_PP_MARZA") = True
                            m_IS_PP_MARZA = True
                            oRow.Item("PP_MARZA_NABAVNA_CIJENA") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_PRICE_NABAVA")
                        Else
                            oRow.Item("HAVE_PP_MARZA") = False
                            oRow.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                        End If

                        ' Same discount rule, written as price minus price*discount/100; price 80
                        ' with discount 10 gives 80 - 8 = 72, and TOTAL with SOA_COUNT 3 is 72 * 3
                        ' = 216.
                        oRow.Item("PRICE_RABAT") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") - ((GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") * GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT")) / 100)
                        oRow.Item("TOTAL") = oRow.Item("PRICE_RABAT") * GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_COUNT")
                        oRow.Item("PDV") = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_VALUE")
                        oRow.Item("PNP") = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_PNP_VALUE")
                        oRow.Item("PDV_ID") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_TAX_ID")
                        oRow.Item("DESCRIPTION_ADDITIONAL") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_ART_OPIS2")

                        ' The raw bytes go into SOA_IMAGE and a converted image into IMAGE_DATA;
                        ' when there are no bytes, IMAGE_DATA gets DBNull instead of being
                        ' converted.
                        Dim myImageData() As Byte = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_IMAGE")
                        oRow.Item("SOA_IMAGE") = myImageData

                        If myImageData Is Nothing = True Then
                            oRow.Item("IMAGE_DATA") = DBNull.Value
                        Else
                            oRow.Item("IMAGE_DATA") = BytesToImage(myImageData)
                        End If

                        ' Every loaded row starts not deleted and carries the same "BRIŠI" text in
                        ' DELETE.
                        oRow.Item("DELETED") = False
                        oRow.Item("DELETE") = "BRIŠI"

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next

                ' Runs once after all items are in the table, not per row.
                Recalculate()

                Me.grdStavke.UpdateData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new order from another order's articles in mode 3. It resets company, contact,
    ''' offer label, SO_ID and BILL_ID on m_SellerOrder and gives every row ID 0, while keeping the
    ''' description and item data.
    ''' </summary>
    Public Sub LoadSellerOrderArticles(ByVal my_SellerOrder As FIN_SellerOrder)
        Try
            ClearControls()
            SetMode(3)

            m_dtDataSource.Rows.Clear()

            m_SellerOrder = my_SellerOrder

            ' Order date is the current moment and the planned finish is exactly seven days later.
            dtOrderDate.Value = Now
            dtDatePlanedEnd.Value = Now.AddDays(7)

            m_SellerOrder.COMPANY_ID = 0
            m_SellerOrder.CONTACT_ID = Guid.Empty
            m_SellerOrder.OFFER_LABEL = ""
            m_SellerOrder.SO_ID = 0
            m_SellerOrder.BILL_ID = 0

            lblCompany.Text = ""
            lblContact.Text = ""

            txtDescription.Text = m_SellerOrder.DESCRIPTION
            lblPDV.Text = "0"
            lblTotal.Text = "0"

            ' OFFER_LABEL was set to "" a few lines above, so this branch always shows "-".
            If m_SellerOrder.OFFER_LABEL = "" Then
                Me.lblSO_LABELA.Text = "-"
            Else
                Me.lblSO_LABELA.Text = m_SellerOrder.OFFER_LABEL
            End If

            Dim i As Int32
            ' dtArticals is not checked for Nothing here. If it is Nothing, reading Rows throws
            ' and the outer Catch shows the message before any row is added.
            For i = 0 To m_SellerOrder.dtArticals.Rows.Count - 1
                Try
                    Dim oRow As DataRow = m_dtDataSource.Rows.Add()
                    ' Every copied item gets ID 0, unlike LoadData, which keeps SOA_ID.
                    oRow.Item("ID") = 0
                    oRow.Item("NAZIV") = m_SellerOrder.dtArticals.Rows(i).Item("ART_NAZIV")
                    oRow.Item("OPIS") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_ART_OPIS")
                    oRow.Item("ARTIKAL_ID") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_ART_ID")
                    oRow.Item("CODE") = m_SellerOrder.dtArticals.Rows(i).Item("ART_SIFRA")
                    oRow.Item("ART_BAR_KOD") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_BAR_KOD")
                    oRow.Item("QUANTITY") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_COUNT")
                    oRow.Item("RABAT") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_DISCOUNT")
                    oRow.Item("JED_MJERE") = m_SellerOrder.dtArticals.Rows(i).Item("SOA_MJERA")
                    oRow.Item("PRICE") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE")
                    oRow.Item("MPC") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_MPC")
                    oRow.Item("MPC_RABAT") = (GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_MPC") * (1 - (GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT") / 100)))

                    oRow.Item("ART_PN") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_POVRATNA_NAKNADA")

                    Dim bHaveMarza As Boolean = CBool(GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_IS_PP_MARZA"))
                    If bHaveMarza = True Then
                        oRow.Item("HAVE_PP_MARZA") = True
                        m_IS_PP_MARZA = True
                        oRow.Item("PP_MARZA_NABAVNA_CIJENA") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_PRICE_NABAVA")
                    Else
                        oRow.Item("HAVE_PP_MARZA") = False
                        oRow.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                    End If


                    oRow.Item("PRICE_RABAT") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") - ((GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") * GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT")) / 100)
                    oRow.Item("TOTAL") = oRow.Item("PRICE_RABAT") * GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_COUNT")
                    oRow.Item("PDV") = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_VALUE")
                    oRow.Item("PNP") = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_PNP_VALUE")
                    oRow.Item("PDV_ID") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_TAX_ID")
                    ' Fills DESCRIPTION_ADDITIONAL from ART_SIFRA_DOBAVLJACA, whereas LoadData
                    ' takes SOA_ART_OPIS2.
                    oRow.Item("DESCRIPTION_ADDITIONAL") = m_SellerOrder.dtArticals.Rows(i).Item("ART_SIFRA_DOBAVLJACA")

                    Dim myImageData() As Byte = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_IMAGE")
                    oRow.Item("SOA_IMAGE") = myImageData

                    If myImageData Is Nothing = True Then
                        oRow.Item("IMAGE_DATA") = DBNull.Value
                    Else
                        oRow.Item("IMAGE_DATA") = BytesToImage(myImageData)
                    End If

                    oRow.Item("DELETED") = False
                    oRow.Item("DELETE") = "BRIŠI"

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next

            Recalculate()

            Me.grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' G_Articles and G_TaxGroups are loaded only when they are Nothing, so later calls reuse the
    ''' cached tables. With FIN_NOT_USE_ARTICALS_VALUE_LIST set, only TaxesO is rebuilt, and
    ''' ProductsO, CodesO and BarcodesO keep whatever they held before.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            If G_Articles Is Nothing = True Then
                Dim DAL_DB_FIN As New DAL_DB_FINANCE(G_ConString)
                G_Articles = DAL_DB_FIN.FIN_ARTIKLI_GetAll
            End If
            If G_TaxGroups Is Nothing = True Then GetAllTaxes()

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                TaxesO = New Infragistics.Win.ValueList


                For i As Int32 = 0 To G_TaxGroups.Rows.Count - 1
                    ' Only taxes with TAX_IS_VALID true are listed. Each entry's data value is a
                    ' BASE_IMPUT built from TAX_ID and its display text is TAX_NAME.
                    If CBool(G_TaxGroups.Rows(i).Item("TAX_IS_VALID")) Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i).Item("TAX_NAME"))
                    End If
                Next

            Else
                ProductsO = New Infragistics.Win.ValueList
                CodesO = New Infragistics.Win.ValueList
                BarcodesO = New Infragistics.Win.ValueList
                TaxesO = New Infragistics.Win.ValueList

                For i As Int32 = 0 To G_Articles.Rows.Count - 1
                    ' An article is listed only when ART_ACTIVE is true and ART_IS_ROBA or
                    ' ART_IS_USLUGA is true. VB's And/Or do not short-circuit, so all three values
                    ' are read for every row.
                    If G_Articles.Rows(i).Item("ART_ACTIVE") And (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                        ' The name list and the code list get the same BASE_IMPUT(ART_ID) value,
                        ' one showing ART_NAZIV and the other ART_SIFRA.
                        ProductsO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_NAZIV"))
                        CodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_SIFRA"))
                        ' Articles with an empty barcode get no entry, so BarcodesO can hold fewer
                        ' items than ProductsO and CodesO.
                        If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then
                            BarcodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                        End If
                    End If
                Next

                ' Same valid-tax loop as the branch above.
                For i As Int32 = 0 To G_TaxGroups.Rows.Count - 1
                    If CBool(G_TaxGroups.Rows(i).Item("TAX_IS_VALID")) Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i).Item("TAX_NAME"))
                    End If
                Next

                ' The three article lists sort ascending by display text; TaxesO keeps the order
                ' of G_TaxGroups.
                CodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                ProductsO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                BarcodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SN_ID, SN_LABEL and the label are set before the dialog runs, so they stay set even when the
    ''' fetch fails. Rows are appended to the existing table, which is never cleared here.
    ''' </summary>
    Public Sub LoadSN(ByVal iSN_ID As Int32, ByVal sSN_LABEL As String)
        Try
            m_SellerOrder.SN_ID = iSN_ID
            m_SellerOrder.SN_LABEL = sSN_LABEL
            Me.lblSN.Text = sSN_LABEL

            Dim myFilter As New BASE_FILTER
            myFilter.SERVISNI_NALOG_ID = iSN_ID

            Using frmDB As New frm_BASE_DB_Get
                ' Action 1005 with the SERVISNI_NALOG_ID filter is run by the modal
                ' frm_BASE_DB_Get. On success, its ResObj is read as a DataTable.
                frmDB.SetAction(1005, myFilter)
                frmDB.ShowDialog()

                If frmDB.isOK = True Then
                    Dim dt As DataTable = frmDB.ResObj

                    Dim myRow As DataRow
                    Dim iQuantityPlan As Double

                    For i As Int32 = 0 To dt.Rows.Count - 1
                        Try
                            ' ODSTUPANJE_PLAN is held as a Double. Only a value above zero adds a
                            ' row; zero or negative shortfalls are skipped.
                            iQuantityPlan = dt.Rows(i).Item("ODSTUPANJE_PLAN")

                            If iQuantityPlan > 0 Then
                                'ubacit stavku

                                myRow = m_dtDataSource.Rows.Add()

                                Dim ART_ID As Int32 = dt.Rows(i).Item("ART_ID")
                                ' Names, prices, tax and unit come from a FIN_Artical built from
                                ' ART_ID, not from the dialog's result table.
                                Dim FIN_ART As New FIN_Artical(ART_ID)

                                myRow.Item("ID") = 0
                                myRow.Item("NAZIV") = FIN_ART.NAZIV
                                myRow.Item("OPIS") = FIN_ART.NAZIV
                                myRow.Item("ARTIKAL_ID") = FIN_ART.ArticleID
                                myRow.Item("CODE") = FIN_ART.SIFRA
                                myRow.Item("QUANTITY") = iQuantityPlan
                                myRow.Item("RABAT") = FIN_ART.PRICE_NABAVA_DISCOUNT
                                myRow.Item("JED_MJERE") = FIN_ART.MJERA
                                myRow.Item("PRICE") = FIN_ART.PRICE_NABAVA
                                myRow.Item("MPC") = FIN_ART.MPC
                                ' MPC_RABAT receives the undiscounted MPC here. With MPC 200 and
                                ' discount 15 it stays 200, whereas the other two loaders would
                                ' store 170.
                                myRow.Item("MPC_RABAT") = FIN_ART.MPC
                                myRow.Item("ART_PN") = FIN_ART.POVRATNA_NAKNADA

                                If FIN_ART.TAX_IS_PP_MARZA = True Then
                                    myRow.Item("HAVE_PP_MARZA") = True
                                    m_IS_PP_MARZA = True
                                    myRow.Item("PP_MARZA_NABAVNA_CIJENA") = FIN_ART.PRICE_NABAVA
                                Else
                                    myRow.Item("HAVE_PP_MARZA") = False
                                    myRow.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                                End If

                                ' Purchase price 50 with PRICE_NABAVA_DISCOUNT 20 gives 50 * 0.8 =
                                ' 40, and TOTAL with quantity 2.5 is 40 * 2.5 = 100.
                                myRow.Item("PRICE_RABAT") = FIN_ART.PRICE_NABAVA * (1 - FIN_ART.PRICE_NABAVA_DISCOUNT / 100)
                                myRow.Item("TOTAL") = myRow.Item("PRICE_RABAT") * myRow.Item("QUANTITY")
                                myRow.Item("PDV") = FIN_ART.TAX_value
                                myRow.Item("PNP") = FIN_ART.TAX_PNP_VALUE
                                myRow.Item("PDV_ID") = FIN_ART.TAXES_ID
                                ' ART_BAR_KOD, SOA_IMAGE and IMAGE_DATA are not assigned for rows
                                ' added this way.
                                myRow.Item("DESCRIPTION_ADDITIONAL") = FIN_ART.SIFRA_DOBAVLJACA

                                myRow.Item("DELETED") = False
                                myRow.Item("DELETE") = "BRIŠI"

                            End If
                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    Next

                    Recalculate()

                    Me.grdStavke.UpdateData()
                Else
                    ' When the dialog reports failure, its m_bw_ErrMess is shown in an error box
                    ' titled "Greška", and no rows are added.
                    MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

' Builds the item table that holds document lines and fills it from database item rows, working
' out unit prices after discount, margins, package values and totals along the way. It also loads
' shared global data only when it is still missing: warehouses through the frm_BASE_DB_Get dialog
' with action 611, warehouse documents through DAL_DB_SKLADISTA, and RM settings.
' Load_DT_WITH_DB_DATA writes to columns by name, so the table it fills should come from
' CreateStavke_DataSource. GetSkladisteTypes turns the two licence flags into a warehouse type of
' 1, 2 or 3.
Imports DRATATO
Imports DRATATO.mod_Global

Public Module mod_RM_FUNCTIONS
    ''' <summary>
    ''' Returns an empty table with only the columns defined. Several of them, such as ORDER, RED,
    ''' QUANTITY_SKL, GROUP and NORM_NAME, are not set by Load_DT_WITH_DB_DATA and stay DBNull after
    ''' loading.
    ''' </summary>
    Public Function CreateStavke_DataSource() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("ORDER", GetType(Integer))
        dt.Columns.Add("RED", GetType(String))
        dt.Columns.Add("CODE", GetType(String))
        dt.Columns.Add("ARTIKAL_ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("ART_BAR_KOD", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("JED_MJERE", GetType(String))
        dt.Columns.Add("QUANTITY", GetType(Double))
        dt.Columns.Add("QUANTITY_SKL", GetType(Double))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("PRICE_JED", GetType(Double))
        dt.Columns.Add("PRICE_ZAV", GetType(Double))
        dt.Columns.Add("PRICE_TOT", GetType(Double))
        dt.Columns.Add("MARZA", GetType(Double))
        dt.Columns.Add("MARZA_IZNOS", GetType(Double))
        dt.Columns.Add("PRICE_JED_PRODAJNI", GetType(Double))
        dt.Columns.Add("PRICE_JED_PRODAJNI_MPC", GetType(Double))
        dt.Columns.Add("TOTAL_MPC", GetType(Double))
        dt.Columns.Add("TOTAL_VPC", GetType(Double))
        dt.Columns.Add("TOTAL_PDV", GetType(Double))
        dt.Columns.Add("RABAT", GetType(Double))
        dt.Columns.Add("PRICE_RABAT", GetType(Double))
        dt.Columns.Add("PDV", GetType(Double))
        dt.Columns.Add("PNP", GetType(Double))
        dt.Columns.Add("PDV_ID", GetType(Integer))
        dt.Columns.Add("TOTAL", GetType(Double))
        dt.Columns.Add("TOTAL_ZAV", GetType(Double))
        dt.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(String))
        dt.Columns.Add("GROUP_ID", GetType(Integer))
        dt.Columns.Add("GROUP", GetType(String))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("PAKIRANJE", GetType(Double))
        dt.Columns.Add("PAK_NUM", GetType(Double))
        dt.Columns.Add("PAK_PRICE", GetType(Double))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns.Add("PP", GetType(Double))
        dt.Columns.Add("PN", GetType(Double))
        dt.Columns.Add("ART_IS_KOMISIJA", GetType(Boolean))
        dt.Columns.Add("PRICE_JED_VALUTA", GetType(Double))
        dt.Columns.Add("PRICE_JED_VALUTA_TOTAL", GetType(Double))
        dt.Columns.Add("NORM_ID", GetType(Integer))
        dt.Columns.Add("NORM_NAME", GetType(String))


        dt.Columns.Add("ART_ASK_ADDITIONAL_DATA", GetType(Boolean))
        dt.Columns.Add("ART_ASK_ADDITIONAL_DATA_NUM", GetType(Boolean))
        dt.Columns.Add("SDS_ADDITIONA_DATA", GetType(Double))
        dt.Columns.Add("KPD", GetType(String))

        Return dt

    End Function
    ''' <summary>
    ''' Appends one row to inDT for each source row. DOC_TYPE 3 applies the RABAT discount to the
    ''' totals and the margin amount. dTecaj is the divisor for the currency total.
    ''' </summary>
    Public Sub Load_DT_WITH_DB_DATA(ByRef inDT As DataTable, dt_DB_DATA As DataTable, Optional dTecaj As Double = 0.0, Optional DOC_TYPE As Integer = 1)

        Try

            ' A Nothing source leaves inDT unchanged.
            If dt_DB_DATA Is Nothing Then Exit Sub


            For i = 0 To dt_DB_DATA.Rows.Count - 1

                Try
                    ' The row is filled before it is added. If a step fails, it is not added
                    ' to inDT.
                    Dim dRow As DataRow = inDT.NewRow()

                    dRow("ID") = dt_DB_DATA.Rows(i)("SDS_ID")
                    dRow("NAZIV") = dt_DB_DATA.Rows(i)("ART_NAZIV")
                    dRow("OPIS") = dt_DB_DATA.Rows(i)("SDS_STAVKA_OPIS")
                    dRow("ARTIKAL_ID") = dt_DB_DATA.Rows(i)("SDS_ART_ID")
                    dRow("CODE") = dt_DB_DATA.Rows(i)("ART_SIFRA")
                    dRow("KPD") = GetStringValue(dt_DB_DATA.Rows(i), "ART_SIFRA_KPD")
                    dRow("ART_BAR_KOD") = dt_DB_DATA.Rows(i)("ART_BAR_KOD")
                    dRow("QUANTITY") = dt_DB_DATA.Rows(i)("SDS_COUNT")
                    dRow("RABAT") = dt_DB_DATA.Rows(i)("SDS_DISCOUNT")
                    dRow("JED_MJERE") = dt_DB_DATA.Rows(i)("SDS_MJERA")
                    dRow("PRICE") = GetValue(dt_DB_DATA.Rows(i), "SDS_PRICE_JED")
                    ' The unit price after the percentage discount, for example PRICE 100 with
                    ' RABAT 10 gives 90.
                    dRow("PRICE_RABAT") = dRow("PRICE") - (dRow("PRICE") * dRow("RABAT")) / 100
                    dRow("PRICE_ZAV") = GetValue(dt_DB_DATA.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    dRow("PRICE_TOT") = GetValue(dt_DB_DATA.Rows(i), "SDS_PRICE_JED_TOTAL")
                    dRow("PRICE_JED_PRODAJNI") = dt_DB_DATA.Rows(i)("SDS_PRICE_JED_PRODAJNI")
                    dRow("PRICE_JED_PRODAJNI_MPC") = dt_DB_DATA.Rows(i)("SDS_PRICE_JED_PRODAJNI_MPC")
                    ' Margin in percent over PRICE_TOT, for example selling 120 over 100 gives 20.
                    ' A PRICE_TOT of zero gives a margin of 0.
                    If dRow("PRICE_TOT") <> 0 Then
                        dRow("MARZA") = ((dRow("PRICE_JED_PRODAJNI") / dRow("PRICE_TOT")) * 100) - 100
                    Else
                        dRow("MARZA") = 0
                    End If

                    dRow("PAKIRANJE") = GetValue(dt_DB_DATA.Rows(i), "ART_PAKIRANJE")
                    ' A stored package price of zero is replaced by package size times unit price,
                    ' for example PAKIRANJE 6 and PRICE 2.5 give 15.
                    If GetValue(dt_DB_DATA.Rows(i), "SDS_PRICE_PAKIRANJE") = 0 Then
                        dRow("PAK_PRICE") = dRow("PAKIRANJE") * dRow("PRICE")
                    Else
                        dRow("PAK_PRICE") = GetValue(dt_DB_DATA.Rows(i), "SDS_PRICE_PAKIRANJE")
                    End If
                    ' The number of packages, for example QUANTITY 12 with PAKIRANJE 6 gives 2.
                    dRow("PAK_NUM") = dRow("QUANTITY") / dRow("PAKIRANJE")

                    Dim dblPDV As Double = GetValue(dt_DB_DATA.Rows(i), "TAX_VALUE")
                    Dim dblPNP As Double = GetValue(dt_DB_DATA.Rows(i), "TAX_PNP_VALUE")
                    Dim iTaxID As Integer = GetValue(dt_DB_DATA.Rows(i), "SDS_TAX_ID")

                    dRow("PDV") = dblPDV
                    dRow("PNP") = dblPNP
                    dRow("PDV_ID") = iTaxID

                    Dim PP As Double = GetValue(dt_DB_DATA.Rows(i), "SDS_PP")
                    dRow("PP") = PP
                    Dim PN As Double = GetValue(dt_DB_DATA.Rows(i), "SDS_PN")
                    dRow("PN") = PN

                    ' TOTAL is taken from the stored line total and is not worked out here.
                    dRow("TOTAL") = GetValue(dt_DB_DATA.Rows(i), "SDS_PRICE_STAVKA_TOTAL")
                    dRow("TOTAL_ZAV") = dRow("PRICE_ZAV") * GetValue(dt_DB_DATA.Rows(i), "SDS_COUNT")
                    ' For DOC_TYPE 3, PRICE_JED_PRODAJNI 50, QUANTITY 4, RABAT 10 and PRICE_TOT 40
                    ' give TOTAL_VPC 180 and MARZA_IZNOS (45 - 40) * 4 = 20. TOTAL_PDV is set only
                    ' in the other branch.
                    If DOC_TYPE = 3 Then
                        dRow("TOTAL_MPC") = dRow("PRICE_JED_PRODAJNI_MPC") * GetValue(dt_DB_DATA.Rows(i), "SDS_COUNT") * (1 - (dRow("RABAT") / 100))
                        dRow("TOTAL_VPC") = (dRow("PRICE_JED_PRODAJNI") * dRow("QUANTITY")) * (1 - (dRow("RABAT") / 100))
                        dRow("MARZA_IZNOS") = ((dRow("PRICE_JED_PRODAJNI") * (1 - (dRow("RABAT") / 100))) - dRow("PRICE_TOT")) * dRow("QUANTITY")
                    Else
                        dRow("TOTAL_MPC") = dRow("PRICE_JED_PRODAJNI_MPC") * GetValue(dt_DB_DATA.Rows(i), "SDS_COUNT")
                        dRow("TOTAL_VPC") = dRow("PRICE_JED_PRODAJNI") * dRow("QUANTITY")
                        dRow("MARZA_IZNOS") = (dRow("PRICE_JED_PRODAJNI") - dRow("PRICE_TOT")) * dRow("QUANTITY")
                        ' Tax is the retail total minus the wholesale total minus quantity times
                        ' PN, for example 125 - 100 - 2 * 1.5 gives 22.
                        dRow("TOTAL_PDV") = (dRow("TOTAL_MPC") - dRow("TOTAL_VPC")) - (dRow("QUANTITY") * PN)
                    End If

                    dRow("DELETED") = False
                    dRow("DELETE") = "BRIŠI"

                    Dim bART_IS_KOMISIJA As Boolean = GetValue(dt_DB_DATA.Rows(i), "ART_IS_KOMISIJA")
                    dRow("ART_IS_KOMISIJA") = bART_IS_KOMISIJA

                    Dim dPRICE_JED_VALUTA As Double = GetValue(dt_DB_DATA.Rows(i), "SDS_PRICE_JED_VALUTA")
                    dRow("PRICE_JED_VALUTA") = dPRICE_JED_VALUTA
                    ' The total in currency is TOTAL divided by the rate, for example 750 / 7.5
                    ' gives 100.
                    dRow("PRICE_JED_VALUTA_TOTAL") = dRow("TOTAL") / dTecaj

                    ' The same variable is reused to carry the additional-data value.
                    dPRICE_JED_VALUTA = GetValue(dt_DB_DATA.Rows(i), "SDS_ADDITIONA_DATA")
                    dRow("SDS_ADDITIONA_DATA") = dPRICE_JED_VALUTA

                    dRow("ART_ASK_ADDITIONAL_DATA") = GetValue(dt_DB_DATA.Rows(i), "ART_ASK_ADDITIONAL_DATA")
                    dRow("ART_ASK_ADDITIONAL_DATA_NUM") = GetValue(dt_DB_DATA.Rows(i), "ART_ASK_ADDITIONAL_DATA_NUM")

                    ' AcceptChanges right after the add puts the row in the Unchanged state, so
                    ' rows loaded from the database do not count as new additions in later change
                    ' tracking.
                    inDT.Rows.Add(dRow)
                    dRow.AcceptChanges()


                Catch ex As Exception

                    ' A failed row only shows a message and is skipped, and the loop goes on with
                    ' the next source row.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next




        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadSkladista()
        Try

            ' The warehouse dialog runs only while G_SKLADISTA is Nothing. If the dialog does not
            ' report isOK, its error text is shown.
            If G_SKLADISTA Is Nothing Then

                Dim MyFRM As New frm_BASE_DB_Get
                MyFRM.SetAction(611, Nothing)
                MyFRM.ShowDialog()
                If MyFRM.isOK = True Then
                Else
                    SHOW_EXCEPTION_MESSAGE(MyFRM.m_bw_ErrMess)
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Public Function IspisSifraOnSkladisniDokument() As Boolean
        Try

            ' Loads the RM settings on first use, then returns their RM_SIFRA_ISPIS flag. If an
            ' exception occurs, the function ends without a Return and so gives False.
            If G_RM_POSTAVKE Is Nothing Then Call mod_Functions.Load_Postavke_RM()

            Return G_RM_POSTAVKE.RM_SIFRA_ISPIS
        Catch ex As Exception

        End Try
    End Function

    Public Sub LoadSkladisniDokumenti()
        Try
            ' Warehouse documents are fetched once and kept in the global. The warehouse load that
            ' follows is the same as in LoadSkladista.
            If G_SKLADISNI_DOKUMENTI Is Nothing Then
                Dim b As DAL_DB_SKLADISTA = New DAL_DB_SKLADISTA(DRATATO.mod_Global.G_ConString)
                G_SKLADISNI_DOKUMENTI = b.DOKUMENTI_GetAll()
            End If


            If G_SKLADISTA Is Nothing Then
                Dim MyFRM As New frm_BASE_DB_Get
                MyFRM.SetAction(611, Nothing)
                MyFRM.ShowDialog()
                If MyFRM.isOK = True Then
                Else
                    SHOW_EXCEPTION_MESSAGE(MyFRM.m_bw_ErrMess)
                End If
            End If
        Catch ex As Exception
            ' Unlike the other loaders, this one shows any exception in a message box with a
            ' localized title.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Function GetSkladisteTypes() As Integer
        ' Both licences give 3, only Maloprodaja gives 2, only Prodaja gives 1, and neither falls
        ' back to 3.
        Dim ret As Integer = 3
        Try
            If G_LicenceStruct.IS_Maloprodaja_Registered = True And G_LicenceStruct.IS_Prodaja_Registered = True Then
                ret = 3
            ElseIf G_LicenceStruct.IS_Maloprodaja_Registered = True Then
                ret = 2
            ElseIf G_LicenceStruct.IS_Prodaja_Registered = True Then
                ret = 1
            Else : ret = 3
            End If

        Catch ex As Exception
        End Try
        Return ret
    End Function
End Module

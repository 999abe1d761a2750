' Makes a new fiscalised copy of each selected bill, dated now. DuplicateAllBills reads the bills,
' then for each one loads it as a FIN_Bill and resets its identity and dates. It rebuilds the line
' items into a fresh input table from CreateAccount_DataSource and sums the tax and fee totals. It
' writes those totals back and passes the bill to InsertAndFiskalBill. Errors on one line item
' drop that row and let the others go on; any other error ends the whole run.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Partial Public Class frm_MP_BillList
    Inherits System.Windows.Forms.Form

    Public Sub DuplicateAllBills()

        Try
            Dim dtAllBills As New DataTable
            Dim Connection As New SqlClient.SqlConnection(G_ConString)
            ' Picks bills with BL_ID strictly between 11 and 317 that have no BL_ID_STORNED and
            ' that no other bill in the same range names in BL_ID_STORNED.
            Dim SqLcommand As New SqlClient.SqlCommand("select * from bills left join bills as bl_2 on BILLS.BL_ID_STORNED =bl_2.BL_ID where bills.bl_id>11 and bills.bl_id<317 and  bills.BL_ID_STORNED is null and  not bills.BL_ID in(select BILLS.BL_ID_STORNED from bills  where NOT  BILLS.BL_ID_STORNED is null and bills.bl_id>11 and bills.bl_id<317)", Connection)
            Dim sqlDataAdapter As New SqlClient.SqlDataAdapter
            sqlDataAdapter.SelectCommand = SqLcommand
            sqlDataAdapter.Fill(dtAllBills)
            ' Fill has loaded every row by this point, so the connection is no longer needed for
            ' the loop.
            Connection.Close()

            For index = 0 To dtAllBills.Rows.Count - 1
                Dim BillID As Integer = GetValue(dtAllBills.Rows.Item(index), "BL_ID")

                ' The loaded source bill is itself turned into the copy: ID becomes 0, it gets a
                ' new Fisk_uuid and all four dates become the current time.
                Dim Racun_Original As New FIN_Bill(BillID)
                Dim dtImput As DataTable = CreateAccount_DataSource()


                Racun_Original.ID = 0

                Racun_Original.Fisk_uuid = Guid.NewGuid.ToString
                Racun_Original.DATE_DOCUMENT = Now
                Racun_Original.DATE_DELIVERED = Now
                Racun_Original.DATE_VALUTA = Now
                Racun_Original.DATE_CREATED = Now
                ' Starts with no line items, so the copy holds only the rows rebuilt below from
                ' the source's dtArticals.
                dtImput.Rows.Clear()

                Racun_Original.DESCRIPTION = "Dupliciran: " & Racun_Original.BROJRACUNA
                Racun_Original.dtImput = dtImput

                Dim PDV_Value As Double = 0
                Dim PDV_Value_Pojed As Double = 0
                Dim PDV_Value_Pomoc As Double = 0
                Dim PDV_Value_Pojed_Pomoc As Double = 0
                Dim PN_iznos As Double = 0
                Dim PDV_Total As Double = 0


                For index1 = 0 To Racun_Original.dtArticals.Rows.Count - 1
                    Dim Row1 As DataRow = Nothing
                    Try

                        Dim IDartikla As Integer = Racun_Original.dtArticals.Rows(index1).Item("BA_ART_ID")
                        Dim ArtiklNOvi As New FIN_Artical(IDartikla)

                        Row1 = dtImput.Rows.Add
                        If ArtiklNOvi.IS_USLUGA = True Then
                            Row1.Item("IS_USLUGA") = True
                        Else
                            Row1.Item("IS_USLUGA") = False
                        End If


                        Row1.Item("QUANTITY_SKL") = ArtiklNOvi.ART_COUNT_ON_SKLADISTE
                        Row1.Item("ID") = 0
                        Row1.Item("NAZIV") = Racun_Original.dtArticals.Rows(index1).Item("ART_NAZIV")
                        Row1.Item("OPIS") = Racun_Original.dtArticals.Rows(index1).Item("BA_ART_OPIS")
                        Row1.Item("ARTIKAL_ID") = IDartikla
                        Row1.Item("CODE") = Racun_Original.dtArticals.Rows(index1).Item("ART_SIFRA")
                        Row1.Item("QUANTITY") = Racun_Original.dtArticals.Rows(index1).Item("BA_COUNT")
                        Row1.Item("RABAT") = Racun_Original.dtArticals.Rows(index1).Item("BA_DISCOUNT")
                        Row1.Item("JED_MJERE") = Racun_Original.dtArticals.Rows(index1).Item("BA_MJERA")
                        Dim jesamUsluga As Double = GetValue(Racun_Original.dtArticals.Rows(index1), "BA_MPC")


                        Row1.Item("ART_BAR_KOD") = GetValue(Racun_Original.dtArticals.Rows(index1), "ART_BAR_KOD")


                        ' Service lines with a stored BA_MPC above 0 keep the prices saved on the
                        ' source bill. All other lines take the article's current PRICE and MPC,
                        ' so the copy can differ from the source.
                        If ArtiklNOvi.IS_USLUGA = True And jesamUsluga > 0 Then

                            Row1.Item("PRICE") = GetValue(Racun_Original.dtArticals.Rows(index1), "BA_PRICE")
                            Row1.Item("MPC") = jesamUsluga
                            Row1.Item("MPC_RABAT") = GetValue(Racun_Original.dtArticals.Rows(index1), "BA_MPC_WITH_DISCOUNT")
                            ' The discount is taken from BA_PRICE as a percentage, e.g. BA_PRICE
                            ' 10 with BA_DISCOUNT 10 gives 10 - 1 = 9.
                            Row1.Item("PRICE_RABAT") = GetValue(Racun_Original.dtArticals.Rows(index1), "BA_PRICE") - ((GetValue(Racun_Original.dtArticals.Rows(index1), "BA_PRICE") * GetValue(Racun_Original.dtArticals.Rows(index1), "BA_DISCOUNT")) / 100)

                        Else
                            Row1.Item("PRICE") = ArtiklNOvi.PRICE
                            Row1.Item("MPC") = ArtiklNOvi.MPC
                            ' The discount is applied only to the part above POVRATNA_NAKNADA, and
                            ' the fee is added back undiscounted. Example: MPC 12.50, fee 0.50,
                            ' RABAT 10 gives 0.9 * 12.00 + 0.50 = 11.30.
                            Row1.Item("MPC_RABAT") = Math.Round(((1 - (Row1("RABAT") / 100)) * (Row1("MPC") - ArtiklNOvi.POVRATNA_NAKNADA)) + ArtiklNOvi.POVRATNA_NAKNADA, 2, MidpointRounding.AwayFromZero)
                            Row1.Item("PRICE_RABAT") = Row1.Item("PRICE") - ((Row1.Item("PRICE") * Row1.Item("RABAT")) / 100)

                        End If



                        If ArtiklNOvi.PP_IZNOS > 0 Then
                            Row1.Item("HAVE_PP") = True
                        End If

                        If ArtiklNOvi.TAX_IS_PP_MARZA = True Then
                            Row1.Item("PP_MARZA_NABAVNA_CIJENA") = ArtiklNOvi.PRICE_NABAVA
                            Row1.Item("HAVE_PP_MARZA") = True
                        Else
                            Row1.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                            Row1.Item("HAVE_PP_MARZA") = False
                        End If

                        Row1.Item("ART_PN") = GetValue(Racun_Original.dtArticals.Rows(index1), "BA_PN")

                        Row1.Item("TOTAL") = RoundDecimal(Row1.Item("PRICE_RABAT") * Row1.Item("QUANTITY"), 2)


                        Row1.Item("PDV") = ArtiklNOvi.TAX_value
                        Row1.Item("PNP") = ArtiklNOvi.TAX_PNP_VALUE
                        Row1.Item("PDV_ID") = ArtiklNOvi.TAXES_ID
                        Row1.Item("DESCRIPTION_ADDITIONAL") = GetValue(Racun_Original.dtArticals.Rows(index1), "BA_ART_OPIS2")


                        Row1.Item("TOTAL_MPC") = Row1.Item("MPC_RABAT") * Row1.Item("QUANTITY")

                        ' Moves a value 0.0001 away from zero before rounding, so a stored 2.345
                        ' becomes 2.3451 and rounds to 2.35, and -2.345 rounds to -2.35.
                        If Row1.Item("TOTAL_MPC") > 0 Then
                            Row1.Item("TOTAL_MPC") = Math.Round(Row1.Item("TOTAL_MPC") + 0.0001, 2)
                        Else
                            Row1.Item("TOTAL_MPC") = Math.Round(Row1.Item("TOTAL_MPC") - 0.0001, 2)
                        End If


                        Row1.Item("DELETED") = False
                        Row1.Item("DELETE") = "BRIŠI"
                        Row1.Item("IS_USLUGA") = ArtiklNOvi.IS_USLUGA

                        Row1.Item("DELETED") = False
                        Row1.Item("DELETE") = "BRIŠI"


                        Dim povratna As Double = ArtiklNOvi.POVRATNA_NAKNADA

                        PDV_Value = PDV_Value + Row1.Item("TOTAL_MPC")
                        ' PDV is taken out of the fee-free gross as PDV / (PDV + PNP + 100).
                        ' Example: quantity 2, MPC_RABAT 11.30, fee 0.50, PDV 25, PNP 0 gives
                        ' 21.60 * 25 / 125 = 4.32.
                        PDV_Value_Pojed = PDV_Value_Pojed + RoundDecimal((((Row1.Item("QUANTITY") * (Row1.Item("MPC_RABAT") - ArtiklNOvi.POVRATNA_NAKNADA)) * Row1.Item("PDV")) / (Row1.Item("PDV") + Row1.Item("PNP") + 100)), 2)
                        ' This uses the same base and divisor as the line above, but with PNP as
                        ' the numerator.
                        PDV_Value_Pojed_Pomoc = PDV_Value_Pojed_Pomoc + RoundDecimal((((Row1.Item("QUANTITY") * (Row1.Item("MPC_RABAT") - ArtiklNOvi.POVRATNA_NAKNADA)) * Row1.Item("PNP")) / (Row1.Item("PDV") + Row1.Item("PNP") + 100)), 2)

                        PN_iznos = PN_iznos + (povratna * Row1.Item("QUANTITY"))

                    Catch ex As Exception
                        ' Removes the partly filled row so the table holds no half-built line,
                        ' then goes on with the next article.
                        If Row1 IsNot Nothing Then dtImput.Rows.Remove(Row1)
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next

                PDV_Value_Pojed_Pomoc = RoundDecimal(PDV_Value_Pojed_Pomoc, 2)
                PDV_Value_Pojed = RoundDecimal(PDV_Value_Pojed, 2)
                PDV_Value = RoundDecimal(PDV_Value, 2)


                Racun_Original.PNP = PDV_Value_Pojed_Pomoc
                ' PDV_Value_Pomoc is never changed from 0, so PDV equals the rounded
                ' PDV_Value_Pojed sum.
                Racun_Original.PDV = PDV_Value_Pojed - PDV_Value_Pomoc

                ' The net price is the gross minus both taxes, the fees and the bill's PP_IZNOS.
                ' PDV_Total and PDV_Value_Pomoc are both 0 here. Example: gross 22.60, PDV 4.32,
                ' PNP 0, fees 1.00, PP 0 gives 17.28.
                Racun_Original.PRICE = PDV_Value - (PDV_Value_Pojed) - PDV_Value_Pojed_Pomoc - PN_iznos - Racun_Original.PP_IZNOS - (PDV_Total - PDV_Value_Pomoc)
                Racun_Original.Fisk_total = Math.Round(PDV_Value - PDV_Total, 2)
                Racun_Original.PN_IZNOS = PN_iznos

                ' Bills passed here before a later failure are not rolled back by the outer Catch.
                InsertAndFiskalBill(Racun_Original, False)

            Next


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

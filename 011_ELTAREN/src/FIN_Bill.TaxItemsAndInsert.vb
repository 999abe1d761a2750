' Builds a bill's tax recapitulation one row at a time and then inserts the bill. The three
' AddOrUpdate methods each turn one item row or advance row into VAT and PNP amounts and bases.
' They merge the results into the per-rate tables PDV_DTable and PNP_DTable, or, for zero-rate
' items, into OSLOBODJENJA_DTable grouped by tax description. While doing so they add to the
' bill's shared margin-scheme totals; the EDIT_MODE variant reads the edit grid's column names
' instead of the stored item columns. Insert saves the bill and refreshes it, then runs the
' warehouse auto-transfer on a joined worker thread, and finally registers the bill for loyalty
' using the ID the save assigned.
Imports DRATATO

Partial Public Class FIN_Bill

    ''' <summary>
    ''' Adds one row's VAT and PNP into the per-rate tables. Callers must clear PDV_DTable,
    ''' PNP_DTable and the margin totals before the first row, because every call only adds. When
    ''' IS_AVANS_ITEM is True, the row is an advance and only BAV_PRICE and TAX_VALUE are read; its
    ''' PNP values stay 0.
    ''' </summary>
    Private Sub PDV_PNP_DT_AddOrUpdate_Item(inRow As DataRow, Optional IS_AVANS_ITEM As Boolean = False)
        Dim isAdded As Boolean = False
        ' Like BL_PP_MARZA_TOTAL_NABAVA, the margin-scheme total adds up over the rows; the
        ' recapitulation resets both before its first row.

        Dim i As Integer
        Dim PDV_value, PDV_Iznos, PDV_osnovica As Double
        Dim PNP_value, PNP_Iznos, PNP_osnovica, PDV_osnovica_EUR, BL_EUR_TECAJ As Double
        If IS_AVANS_ITEM = True Then

            PDV_value = mod_Global.GetValue(inRow, "TAX_VALUE")
            ' The advance price is negated so that deducting an advance lowers the bill's VAT and
            ' base. VAT is then taken out of a gross amount: a price of -125 at 25% gives
            ' -125*25/125 = -25 VAT and a base of -100.
            Dim BAV_PRICE As Double = -mod_Global.GetValue(inRow, "BAV_PRICE")
            PDV_Iznos = System.Math.Round(BAV_PRICE * PDV_value / (PDV_value + 100), 2)
            PDV_osnovica = BAV_PRICE - PDV_Iznos
            BL_EUR_TECAJ = mod_Global.GetValue(inRow, "BL_EUR_TECAJ")
            ' A zero exchange rate would divide by zero, so the EUR base is recorded as 0 instead.
            If (BL_EUR_TECAJ = 0) Then
                PDV_osnovica_EUR = 0
            Else : PDV_osnovica_EUR = PDV_osnovica / BL_EUR_TECAJ
            End If
        Else

            PDV_value = mod_Global.GetValue(inRow, "TAX_VALUE")
            PNP_value = mod_Global.GetValue(inRow, "TAX_PNP_VALUE")
            Dim BA_PP_MARZA_NABAVNA_CIJENA As Double = mod_Global.GetValue(inRow, "BA_PP_MARZA_NABAVNA_CIJENA")
            Dim BA_COUNT As Double = mod_Global.GetValue(inRow, "BA_COUNT")
            Me.BL_PP_MARZA_TOTAL_NABAVA += (BA_PP_MARZA_NABAVNA_CIJENA * BA_COUNT)


            Dim pn As Double = mod_Global.GetValue(inRow, "BA_PN")
            Dim BA_MPC_WITH_DISCOUNT As Double = mod_Global.GetValue(inRow, "BA_MPC_WITH_DISCOUNT")
            Dim BA_PRICE As Double = mod_Global.GetValue(inRow, "BA_PRICE")
            Dim BA_DISCOUNT As Double = mod_Global.GetValue(inRow, "BA_DISCOUNT")

            'MarzaMalo PP Skalkulacija ili PP Skladiste
            If Me.BILL_TYPE_ID = 7 Or Me.BILL_TYPE_ID = 8 Then

                If (BA_PP_MARZA_NABAVNA_CIJENA = 0) Then

                    ' With no purchase price, the whole retail amount less PN is gross, and both
                    ' taxes are taken out of it with one shared divisor. Example: count 2, price
                    ' 12.50, PN 0, VAT 25, PNP 0 gives gross 25.00, VAT 25*25/125 = 5.00 and base
                    ' 20.00.
                    PDV_Iznos = RoundDecimal((RoundDecimal(BA_COUNT * (BA_MPC_WITH_DISCOUNT - pn), 2) * PDV_value) / (PDV_value + PNP_value + 100), 2)
                    PNP_Iznos = RoundDecimal((RoundDecimal(BA_COUNT * (BA_MPC_WITH_DISCOUNT - pn), 2) * PNP_value) / (PDV_value + PNP_value + 100), 2)
                    PDV_osnovica = RoundDecimal(BA_COUNT * (BA_MPC_WITH_DISCOUNT - pn), 2) - PDV_Iznos - PNP_Iznos
                    PNP_osnovica = PDV_osnovica
                Else

                    ' A sale below purchase price plus PN has no margin, so it adds no VAT and no base.
                    If BA_MPC_WITH_DISCOUNT < BA_PP_MARZA_NABAVNA_CIJENA + pn Then

                        ' PNP_Iznos and PNP_osnovica are never assigned on this path, so they add
                        ' 0 to the PNP table under this row's PNP rate.
                        PDV_Iznos = 0
                        PDV_osnovica = 0
                    Else
                        ' Only rows that actually have a margin add their full sale value to the
                        ' margin-scheme total.
                        Me.BL_PP_MARZA_TOTAL_IZNOS += (BA_MPC_WITH_DISCOUNT * BA_COUNT)

                        ' Under the margin scheme, VAT is taken out of the margin only. Example:
                        ' price 150, purchase 100, PN 0, count 1, rate 25 gives margin 50.00, VAT
                        ' 10.00 and base 40.00; the base itself is not rounded.
                        PDV_Iznos = RoundDecimal((RoundDecimal(BA_COUNT * (BA_MPC_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA - pn), 2) * PDV_value) / (PDV_value + 100), 2)
                        PDV_osnovica = BA_COUNT * (BA_MPC_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA - pn) - PDV_Iznos

                    End If
                End If
            Else
                ' Outside types 7 and 8, BA_STAVKA_VP is treated as net, and VAT and PNP are added
                ' on top of it rather than taken out. For example, 100 at 25% gives 25.
                If BA_PP_MARZA_NABAVNA_CIJENA = 0 Then

                    PDV_osnovica = mod_Global.GetValue(inRow, "BA_STAVKA_VP")
                    PNP_osnovica = mod_Global.GetValue(inRow, "BA_STAVKA_VP")
                    PDV_Iznos = (mod_Global.GetValue(inRow, "TAX_VALUE") * PDV_osnovica) / 100
                    PNP_Iznos = (mod_Global.GetValue(inRow, "TAX_PNP_VALUE") * PNP_osnovica) / 100
                Else
                    ' Example: price 200 with a discount of 10 gives 180 per unit, which is then
                    ' compared with the purchase price.
                    Dim BA_PRICE_WITH_DISCOUNT As Double = BA_PRICE * (1 - (BA_DISCOUNT) / 100)
                    PDV_osnovica = mod_Global.GetValue(inRow, "BA_STAVKA_VP")
                    PNP_osnovica = mod_Global.GetValue(inRow, "BA_STAVKA_VP")
                    If BA_PRICE_WITH_DISCOUNT < BA_PP_MARZA_NABAVNA_CIJENA Then

                        ' The PNP base set just above stays at BA_STAVKA_VP while PNP_Iznos stays
                        ' 0, so the PNP table still gets this row's base.
                        PDV_Iznos = 0
                        PDV_osnovica = 0
                    Else
                        ' The margin total here is rebuilt as gross: discounted price plus VAT on
                        ' it plus PN, times count.
                        Me.BL_PP_MARZA_TOTAL_IZNOS += ((BA_PRICE_WITH_DISCOUNT + ((BA_PRICE_WITH_DISCOUNT * mod_Global.GetValue(inRow, "TAX_VALUE")) / 100) + pn) * BA_COUNT)

                        ' Example: (180 - 100) * 2 = 160 base, and at 25% that is 40 VAT.
                        PDV_osnovica = (BA_PRICE_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA) * BA_COUNT
                        PDV_Iznos = ((mod_Global.GetValue(inRow, "TAX_VALUE") * PDV_osnovica) / 100)
                    End If
                End If

            End If

            ' Item rows use the bill's own exchange rate, while advance rows above use the rate
            ' stored on the advance row.
            BL_EUR_TECAJ = Me.BL_EUR_TECAJ
            If (BL_EUR_TECAJ = 0) Then
                PDV_osnovica_EUR = 0
            Else : PDV_osnovica_EUR = PDV_osnovica / BL_EUR_TECAJ
            End If
        End If

        'PDV foreach
        Dim PDV_rows_count As Integer = Me.PDV_DTable.Rows.Count
        isAdded = False
        ' This is a linear search with exact Double equality on the rate. The first matching row
        ' takes the amounts, so each rate should appear only once in the table.
        For i = 0 To PDV_rows_count - 1
            If GetValue(Me.PDV_DTable.Rows(i), "PDV_postotak") = PDV_value Then
                isAdded = True
                Me.PDV_DTable.Rows(i)("PDV_iznos") = GetValue(Me.PDV_DTable.Rows(i), "PDV_iznos") + PDV_Iznos
                Me.PDV_DTable.Rows(i)("PDV_osnovica") = GetValue(Me.PDV_DTable.Rows(i), "PDV_osnovica") + PDV_osnovica
                Me.PDV_DTable.Rows(i)("PDV_osnovica_EUR") = GetValue(Me.PDV_DTable.Rows(i), "PDV_osnovica_EUR") + PDV_osnovica_EUR
                Exit For
            End If
        Next
        'AKO ULAZI U FOREACH DOLJE NE MOZE
        If Not isAdded Then
            ' Rows.Add with no values appends a new row, which becomes this rate's group for the
            ' calls that follow.
            Dim NewRow As DataRow = Me.PDV_DTable.Rows.Add
            NewRow("PDV_postotak") = PDV_value
            NewRow("PDV_osnovica") = PDV_osnovica
            NewRow("PDV_iznos") = PDV_Iznos
            NewRow("PDV_osnovica_EUR") = PDV_osnovica_EUR
        End If
        'PNP FOREACH

        PDV_rows_count = Me.PNP_DTable.Rows.Count
        isAdded = False
        ' Advance rows reach this loop with PNP rate, base and amount all 0, so they add only to a
        ' zero-rate PNP group, creating that group if it does not exist yet.
        For i = 0 To PDV_rows_count - 1
            If GetValue(Me.PNP_DTable.Rows(i), "PNP_postotak") = PNP_value Then
                isAdded = True
                Me.PNP_DTable.Rows(i)("PNP_iznos") = GetValue(Me.PNP_DTable.Rows(i), "PNP_iznos") + PNP_Iznos
                Me.PNP_DTable.Rows(i)("PNP_osnovica") = GetValue(Me.PNP_DTable.Rows(i), "PNP_osnovica") + PNP_osnovica
                Exit For
            End If
        Next
        If Not isAdded Then
            Dim NewRow As DataRow = Me.PNP_DTable.Rows.Add
            NewRow("PNP_postotak") = PNP_value
            NewRow("PNP_osnovica") = PNP_osnovica
            NewRow("PNP_iznos") = PNP_Iznos
        End If

    End Sub
    ''' <summary>
    ''' Collects the bases of zero-rate items into OSLOBODJENJA_DTable, one row per tax description.
    ''' It repeats the base calculation of PDV_PNP_DT_AddOrUpdate_Item but leaves the margin totals
    ''' alone. Any exception is swallowed, so a failing row is silently left out of the table.
    ''' </summary>
    Private Sub OSLOBOĐENJE_AddOrUpdate_Item(inRow As DataRow, Optional IS_AVANS_ITEM As Boolean = False)
        Try


            Dim isAdded As Boolean = False
            Dim i As Integer
            Dim PDV_value, PDV_Iznos, PDV_osnovica As Double
            Dim PNP_value, PNP_osnovica As Double

            Dim OSL_Osnovica As String = ""

            If IS_AVANS_ITEM = True Then

                PDV_value = mod_Global.GetValue(inRow, "TAX_VALUE")
                Dim BAV_PRICE As Double = -mod_Global.GetValue(inRow, "BAV_PRICE")
                PDV_Iznos = System.Math.Round(BAV_PRICE * PDV_value / (PDV_value + 100), 2)
                PDV_osnovica = BAV_PRICE - PDV_Iznos
            Else
                PDV_value = mod_Global.GetValue(inRow, "TAX_VALUE")
                PNP_value = mod_Global.GetValue(inRow, "TAX_PNP_VALUE")
                ' TAX_OPIS is the grouping key for the exemption table.
                OSL_Osnovica = mod_Global.GetStringValue(inRow, "TAX_OPIS")

                Dim BA_PP_MARZA_NABAVNA_CIJENA As Double = mod_Global.GetValue(inRow, "BA_PP_MARZA_NABAVNA_CIJENA")
                Dim BA_COUNT As Double = mod_Global.GetValue(inRow, "BA_COUNT")


                Dim BA_PN As Double = mod_Global.GetValue(inRow, "BA_PN")
                Dim BA_MPC_WITH_DISCOUNT As Double = mod_Global.GetValue(inRow, "BA_MPC_WITH_DISCOUNT")
                Dim BA_PRICE As Double = mod_Global.GetValue(inRow, "BA_PRICE")
                Dim BA_DISCOUNT As Double = mod_Global.GetValue(inRow, "BA_DISCOUNT")

                'MarzaMalo PP Skalkulacija ili PP Skladiste
                If Me.BILL_TYPE_ID = 7 Or Me.BILL_TYPE_ID = 8 Then


                    If (BA_PP_MARZA_NABAVNA_CIJENA = 0) Then

                        PDV_Iznos = RoundDecimal((RoundDecimal(BA_COUNT * (BA_MPC_WITH_DISCOUNT - BA_PN), 2) * PDV_value) / (PDV_value + PNP_value + 100), 2)

                        Dim _PNP_iznos As Double = RoundDecimal((RoundDecimal(BA_COUNT * (BA_MPC_WITH_DISCOUNT - BA_PN), 2) * PNP_value) / (PDV_value + PNP_value + 100), 2)

                        PDV_osnovica = RoundDecimal(BA_COUNT * (BA_MPC_WITH_DISCOUNT - BA_PN), 2) - PDV_Iznos - _PNP_iznos
                        PNP_osnovica = PDV_osnovica
                    Else

                        If BA_MPC_WITH_DISCOUNT < BA_PP_MARZA_NABAVNA_CIJENA + BA_PN Then

                            PDV_Iznos = 0
                            PDV_osnovica = 0
                        Else
                            PDV_Iznos = RoundDecimal((RoundDecimal(BA_COUNT * (BA_MPC_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA - BA_PN), 2) * PDV_value) / (PDV_value + 100), 2)


                            PDV_osnovica = BA_COUNT * (BA_MPC_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA - BA_PN) - PDV_Iznos

                        End If

                    End If
                Else


                    ' Only the base is used below, so VAT is not worked out on this path.
                    If BA_PP_MARZA_NABAVNA_CIJENA = 0 Then
                        PDV_osnovica = mod_Global.GetValue(inRow, "BA_STAVKA_VP")
                    Else
                        Dim BA_PRICE_WITH_DISCOUNT As Double = BA_PRICE * (1 - (BA_DISCOUNT) / 100)
                        PDV_osnovica = mod_Global.GetValue(inRow, "BA_STAVKA_VP")

                        If BA_PRICE_WITH_DISCOUNT < BA_PP_MARZA_NABAVNA_CIJENA Then

                            PDV_Iznos = 0
                            PDV_osnovica = 0
                        Else
                            PDV_osnovica = (BA_PRICE_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA) * BA_COUNT
                            PDV_Iznos = ((mod_Global.GetValue(inRow, "TAX_VALUE") * PDV_osnovica) / 100)
                        End If

                    End If
                End If
            End If

            ' Rows taxed at a positive rate are skipped, so only zero-rate rows, or negative rates
            ' if any exist, reach the exemption table.
            If PDV_value > 0 Then Return
            'OSLOBOĐENJE FOREACH
            Dim OSL_rows_count As Integer = Me.OSLOBODJENJA_DTable.Rows.Count
            isAdded = False
            For i = 0 To OSL_rows_count - 1
                ' The match is an exact string comparison; the assignment on the next line writes
                ' the same description back unchanged.
                If GetValue(Me.OSLOBODJENJA_DTable.Rows(i), "OSL_desc") = OSL_Osnovica Then
                    isAdded = True
                    Me.OSLOBODJENJA_DTable.Rows(i)("OSL_desc") = OSL_Osnovica
                    Me.OSLOBODJENJA_DTable.Rows(i)("OSL_osnovica") = GetValue(Me.OSLOBODJENJA_DTable.Rows(i), "OSL_osnovica") + PDV_osnovica
                    Exit For
                End If
            Next
            If Not isAdded Then
                Dim NewRow As DataRow = Me.OSLOBODJENJA_DTable.Rows.Add

                NewRow("OSL_desc") = OSL_Osnovica
                NewRow("OSL_osnovica") = PDV_osnovica

                ' The three flag columns are copied only when a group is created, so later rows
                ' with the same description do not change them.
                NewRow("TAX_IS_OSLOBODJENJE") = GetValue(inRow, "TAX_IS_OSLOBODJENJE")
                NewRow("TAX_IS_PROLAZNA_STAVKA") = GetValue(inRow, "TAX_IS_PROLAZNA_STAVKA")
                NewRow("TAX_NE_PODLJEZE_PDV") = GetValue(inRow, "TAX_NE_PODLJEZE_PDV")
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same per-rate accumulation as PDV_PNP_DT_AddOrUpdate_Item, but it reads the edit grid's
    ''' columns and records no EUR base. The same reset-before-first-row rule applies to the tables
    ''' and margin totals.
    ''' </summary>
    Private Sub PDV_PNP_DT_AddOrUpdate_Item_EDIT_MODE(inRow As DataRow, Optional IS_AVANS_ITEM As Boolean = False)
        Dim isAdded As Boolean = False
        Dim i As Integer
        'pdv value i vrijednost osnovice
        Dim PDV_value, PDV_Iznos, PDV_osnovica As Double
        Dim PNP_value, PNP_Iznos, PNP_osnovica As Double
        If IS_AVANS_ITEM = True Then
            PDV_value = mod_Global.GetValue(inRow, "TAX_VALUE")
            Dim BAV_PRICE As Double = -mod_Global.GetValue(inRow, "BAV_PRICE")
            PDV_Iznos = System.Math.Round(BAV_PRICE * PDV_value / (PDV_value + 100), 2)
            PDV_osnovica = BAV_PRICE - PDV_Iznos
        Else

            ' PDV and PNP are the grid's rate columns, the counterparts of TAX_VALUE and
            ' TAX_PNP_VALUE.
            PDV_value = mod_Global.GetValue(inRow, "PDV")
            PNP_value = mod_Global.GetValue(inRow, "PNP")
            Dim BA_PP_MARZA_NABAVNA_CIJENA As Double = mod_Global.GetValue(inRow, "PP_MARZA_NABAVNA_CIJENA")
            Dim QUANTITY As Double = mod_Global.GetValue(inRow, "QUANTITY")

            Me.BL_PP_MARZA_TOTAL_NABAVA += (BA_PP_MARZA_NABAVNA_CIJENA * QUANTITY)
            ' This is only ever set to True here; RekapitulacijaPoreza_EDIT_MODE clears it before
            ' the rows, so a bill with no margin rows ends with False.
            If BA_PP_MARZA_NABAVNA_CIJENA <> 0 Then Me.BL_IS_PP_MARZA = True

            Dim pn As Double = mod_Global.GetValue(inRow, "ART_PN")
            Dim BA_MPC_WITH_DISCOUNT As Double = mod_Global.GetValue(inRow, "MPC_RABAT")
            Dim BA_PRICE As Double = mod_Global.GetValue(inRow, "PRICE")
            Dim BA_DISCOUNT As Double = mod_Global.GetValue(inRow, "RABAT")

            'MarzaMalo PP Skalkulacija ili PP Skladiste
            If Me.BILL_TYPE_ID = 7 Or Me.BILL_TYPE_ID = 8 Then

                If (BA_PP_MARZA_NABAVNA_CIJENA = 0) Then

                    PDV_Iznos = RoundDecimal((RoundDecimal(QUANTITY * (BA_MPC_WITH_DISCOUNT - pn), 2) * PDV_value) / (PDV_value + PNP_value + 100), 2)
                    PNP_Iznos = RoundDecimal((RoundDecimal(QUANTITY * (BA_MPC_WITH_DISCOUNT - pn), 2) * PNP_value) / (PDV_value + PNP_value + 100), 2)
                    PDV_osnovica = RoundDecimal(QUANTITY * (BA_MPC_WITH_DISCOUNT - pn), 2) - PDV_Iznos - PNP_Iznos
                    PNP_osnovica = PDV_osnovica
                Else

                    If BA_MPC_WITH_DISCOUNT < BA_PP_MARZA_NABAVNA_CIJENA + pn Then

                        PDV_Iznos = 0
                        PDV_osnovica = 0
                    Else
                        Me.BL_PP_MARZA_TOTAL_IZNOS += (BA_MPC_WITH_DISCOUNT * QUANTITY)

                        PDV_Iznos = RoundDecimal((RoundDecimal(QUANTITY * (BA_MPC_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA - pn), 2) * PDV_value) / (PDV_value + 100), 2)
                        PDV_osnovica = QUANTITY * (BA_MPC_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA - pn) - PDV_Iznos

                    End If
                End If
            Else
                If BA_PP_MARZA_NABAVNA_CIJENA = 0 Then
                    ' TOTAL here plays the role of BA_STAVKA_VP: the net amount that the
                    ' percentage is applied to.
                    PDV_osnovica = mod_Global.GetValue(inRow, "TOTAL")
                    PNP_osnovica = mod_Global.GetValue(inRow, "TOTAL")
                    PDV_Iznos = (PDV_value * PDV_osnovica) / 100
                    PNP_Iznos = (PNP_value * PNP_osnovica) / 100
                Else
                    Dim BA_PRICE_WITH_DISCOUNT As Double = BA_PRICE * (1 - (BA_DISCOUNT) / 100)
                    PDV_osnovica = mod_Global.GetValue(inRow, "TOTAL")
                    PNP_osnovica = mod_Global.GetValue(inRow, "TOTAL")

                    If BA_PRICE_WITH_DISCOUNT < BA_PP_MARZA_NABAVNA_CIJENA Then

                        PDV_Iznos = 0
                        PDV_osnovica = 0
                    Else

                        Me.BL_PP_MARZA_TOTAL_IZNOS += ((BA_PRICE_WITH_DISCOUNT + ((BA_PRICE_WITH_DISCOUNT * mod_Global.GetValue(inRow, "TAX_VALUE")) / 100) + pn) * QUANTITY)

                        PDV_osnovica = (BA_PRICE_WITH_DISCOUNT - BA_PP_MARZA_NABAVNA_CIJENA) * QUANTITY
                        PDV_Iznos = (PDV_value * PDV_osnovica) / 100
                    End If
                End If
            End If

        End If

        'PDV foreach
        Dim PDV_rows_count As Integer = Me.PDV_DTable.Rows.Count
        isAdded = False
        ' Matching works as in the non-edit method, on exact rate equality; PDV_osnovica_EUR is
        ' not touched in edit mode.
        For i = 0 To PDV_rows_count - 1
            If GetValue(Me.PDV_DTable.Rows(i), "PDV_postotak") = PDV_value Then
                isAdded = True
                Me.PDV_DTable.Rows(i)("PDV_iznos") = GetValue(Me.PDV_DTable.Rows(i), "PDV_iznos") + PDV_Iznos
                Me.PDV_DTable.Rows(i)("PDV_osnovica") = GetValue(Me.PDV_DTable.Rows(i), "PDV_osnovica") + PDV_osnovica
                Exit For
            End If
        Next
        'AKO ULAZI U FOREACH DOLJE NE MOZE
        If Not isAdded Then
            Dim NewRow As DataRow = Me.PDV_DTable.Rows.Add
            NewRow("PDV_postotak") = PDV_value
            NewRow("PDV_osnovica") = PDV_osnovica
            NewRow("PDV_iznos") = PDV_Iznos

        End If
        'PNP FOREACH
        PDV_rows_count = Me.PNP_DTable.Rows.Count
        isAdded = False
        For i = 0 To PDV_rows_count - 1
            If GetValue(Me.PNP_DTable.Rows(i), "PNP_postotak") = PNP_value Then
                isAdded = True
                Me.PNP_DTable.Rows(i)("PNP_iznos") = GetValue(Me.PNP_DTable.Rows(i), "PNP_iznos") + PNP_Iznos
                Me.PNP_DTable.Rows(i)("PNP_osnovica") = GetValue(Me.PNP_DTable.Rows(i), "PNP_osnovica") + PNP_osnovica
                Exit For
            End If
        Next
        If Not isAdded Then
            Dim NewRow As DataRow = Me.PNP_DTable.Rows.Add
            NewRow("PNP_postotak") = PNP_value
            NewRow("PNP_osnovica") = PNP_osnovica
            NewRow("PNP_iznos") = PNP_Iznos

        End If

    End Sub
    ''' <summary>
    ''' Saves the bill, then runs the follow-up steps in order: refresh, warehouse auto-transfer,
    ''' loyalty registration. Loyalty registration depends on the ID set by the save.
    ''' </summary>
    Public Sub Insert()
        Dim FinData As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

        Try
            ' When cash bills are set to close automatically through a cash register but no local
            ' one is chosen, the user is offered the setup dialog. Whichever answer is given, the
            ' insert then goes ahead.
            If (mod_Global.G_Postavke_DB.FIN_AUTO_BLAGAJNA And G_Postavke_LOCAL.BLAGAJNA_ID = 0) Then

                Select Case System.Windows.Forms.MessageBox.Show("Postavljena je opcija za automatsko zatvaranje gotovinskih računa kroz blagajnu, a nije postavljena predefinirana blagajna." & vbCrLf & "Želite li postaviti blagajnu prije unosa računa?", "Upit", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                    Case System.Windows.Forms.DialogResult.Yes
                        Dim frm_ADMIN_LOCAL_BLAGAJNA As frm_ADMIN_LOCAL_BLAGAJNA = New frm_ADMIN_LOCAL_BLAGAJNA
                        frm_ADMIN_LOCAL_BLAGAJNA.ShowDialog()
                        frm_ADMIN_LOCAL_BLAGAJNA.Dispose()
                End Select
            End If

            ' BILL_Insert writes the bill and returns the new ID, which the later steps read
            ' through Me.ID.
            ID = FinData.BILL_Insert(Me)
            Refresh()
            AutoTransferProlazno()
            Loyaltytransfer()
        Catch ex As Exception
            ' Any failure, including the dialog, is passed to the caller as a new exception
            ' carrying the original message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Set on the worker thread by AutoTransfer and read only after Join, so the caller's thread
    ''' can show the message.
    ''' </summary>
    Private m_AutoTransferError As String = ""
    Public Sub AutoTransferProlazno()
        Try
            ' Insert waits for this to finish before it goes on. A thread created this way is a foreground
            ' thread, so the process stays alive until the transfer ends. A failed transfer's message is
            ' shown here, on the caller's thread.
            m_AutoTransferError = ""
            Dim myThread As System.Threading.Thread = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf AutoTransfer))
            myThread.Start()
            myThread.Join()
            If m_AutoTransferError <> "" Then MessageBox.Show(m_AutoTransferError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves stock from the bill's warehouse to the default goods warehouse when the bill's
    ''' warehouse is set up for auto-transfer. It runs on a worker thread, so errors are stored in
    ''' m_AutoTransferError instead of being shown.
    ''' </summary>
    Public Sub AutoTransfer()

        Dim StockData As DAL_DB_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString)
        Try
            ' Bills with no warehouse have nothing to move.
            If Me.SKLADISTE_ID = 0 Then Exit Sub

            ' Loaded here, not through the loading dialog that IsSkladisteAutotransfer_BySklad_ID opens: a form on this worker thread breaks Mono's WinForms.
            If G_SKLADISTA Is Nothing Then G_SKLADISTA = StockData.MAT_SKLADISTE_GetAll()
            If Not IsSkladisteAutotransfer_BySklad_ID(Me.SKLADISTE_ID) Then Exit Sub
            ' The settings are loaded lazily and only once per process, because G_RM_POSTAVKE is
            ' kept after the first load.
            If G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()
            If G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO = 0 Then Exit Sub
            ' The transfer is skipped when no target warehouse is configured or when the target is
            ' the source itself.
            If G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO = Me.SKLADISTE_ID Then Exit Sub

            ' The source is the bill's warehouse and the target is the configured default,
            ' followed by a refresh so the bill reflects the moved stock.
            StockData.RM_AUTO_TRANSFER(Me.SKLADISTE_ID, G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO)
            Refresh()

        Catch ex As Exception
            m_AutoTransferError = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Registers the saved bill in the loyalty module, but only when loyalty is turned on. Failures
    ''' are ignored, so the insert still succeeds.
    ''' </summary>
    Public Sub Loyaltytransfer()
        Try
            If mod_Global.G_Postavke_DB.MEM_HAVE_LOYALTY = False Then Exit Sub
            Dim RMData As DAL_DB_CLANARINE = New DAL_DB_CLANARINE(G_ConString)
            ' Me.ID must already hold the ID from BILL_Insert, which is why Insert calls this
            ' last.
            RMData.LOYALTY_BILL_REGISTER(Me.ID)
        Catch ex As Exception

        End Try
    End Sub
End Class

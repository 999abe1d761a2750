' Sends a bill notice by SMS and rebuilds the bill's tax recap tables. SEND_SMS fills the
' configured template's placeholders from the bill's contact or company, the business premises and
' global settings, then sends the text and one mobile number through the service's SMS insert
' call. IsOslobodjeno scans article rows for zero-rate taxes still at their original ID, and
' throws if rates changed while BS_ID is 2 or 3. The two recap methods recreate PDV_DTable and
' PNP_DTable from scratch, feed every row to per-row add-or-update helpers, add a single advance
' row for bill type 2 or 5 with no item rows, and then prune zero rows.
Imports DRATATO
Imports DRATATO.DB
Imports DRATATO.Extensions
Imports DRATATO.org.telravo.www

Partial Public Class FIN_Bill

    ''' <summary>
    ''' Returns True only when the send call reports 777. Every other outcome returns False: a
    ''' missing password, template, partner or mobile number, result codes 1 or 2, any other code,
    ''' or an exception. Each failure except an unlisted code shows a message box.
    ''' </summary>
    Public Function SEND_SMS() As Boolean
        Dim res As Boolean = False
        Dim num As String
        Dim bName As String
        Dim t As TelravoLic
        Dim r As Struct_Result
        Try

            Dim var_SMS_TEMPLATE As String
            var_SMS_TEMPLATE = G_Postavke_DB.SMS_RACUN
            ' The password is checked before the template, so an empty password is reported even
            ' when the template is also empty.
            If G_Postavke_DB.SMS_PASSWORD = "" Then
                MessageBox.Show("Nije postavljena šifra SMS-a", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If var_SMS_TEMPLATE <> "" Then
                Dim cP As BASE_Contact
                Dim bCompany As BASE_Company
                ' The bill needs at least one of the two partner keys. CONTACT_ID counts as unset
                ' when it equals Nothing, and COMPANY_ID counts as unset when it is 0.
                If CONTACT_ID.Equals(Nothing) And COMPANY_ID = 0 Then
                    MessageBox.Show("Za račun nije postavljen ni firma ni kontakt!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                Dim dtTELEFONI As Hashtable = Nothing
                'KONTAKT JE NA ZAGLAVLJU
                If CONTACT_ID.Equals(Nothing) = False Then
                    cP = New BASE_Contact(CONTACT_ID)
                    bName = cP.FIRST_NAME & " " & cP.FamilyName
                    ' The number is taken from the table's keys, not its values. An empty table is
                    ' set to Nothing so the company branch below can still supply a number.
                    dtTELEFONI = cP.GetContact_MobilePhone(False, True)
                    If dtTELEFONI.Count = 0 Then
                        dtTELEFONI = Nothing
                    Else

                        num = dtTELEFONI.Keys(0)
                    End If

                    Dim find As String
                    find = "[PARTNER]"
                    If var_SMS_TEMPLATE.Contains(find) Then
                        ' An empty first name leaves [PARTNER] in place, so the company branch can
                        ' still fill it with the company name.
                        If cP.FIRST_NAME <> "" Then
                            var_SMS_TEMPLATE = var_SMS_TEMPLATE.Replace(find, cP.FIRST_NAME)
                        End If
                    End If
                End If
                'FIRMA JE NA ZAGLAVLJU
                If COMPANY_ID <> 0 And dtTELEFONI Is Nothing Then
                    bCompany = New BASE_Company(COMPANY_ID, "")
                    bName = bCompany.CompanyName
                    dtTELEFONI = bCompany.GetCompany_MobilePhone(False, True)

                    ' Here an empty phone list fails at once. The contact branch instead falls
                    ' through to this company lookup.
                    If dtTELEFONI.Count = 0 Then
                        MessageBox.Show("Za firmu nije vezan nijedan validni broj mobitela!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    num = dtTELEFONI.Keys(0)

                    Dim find As String
                    find = "[PARTNER]"
                    If var_SMS_TEMPLATE.Contains(find) Then
                        var_SMS_TEMPLATE = var_SMS_TEMPLATE.Replace(find, bCompany.CompanyName)
                    End If

                End If
                ' This is reached with num still unset when the contact has no mobile number and
                ' COMPANY_ID is 0.
                If num Is Nothing Then
                    MessageBox.Show("Za partnera nije vezan nijedan validni broj mobitela!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If


                ' The premises object is loaded lazily by whichever of [FIRMA_M], [ADRESA_M] or
                ' [TELEFON_M] appears first, then shared by the others, so it is read at most
                ' once.
                Dim objPosProstor As FIS_PoslovniProstor = Nothing

                Dim find_STR As String
                Dim repl_STR As String

                find_STR = "[FIRMA_M]"
                If var_SMS_TEMPLATE.Contains(find_STR) Then
                    ' "Not ID <= 0" means the premises are loaded only for a positive
                    ' SMS_POSL_PROSTOR_ID. Otherwise the company-level value is used.
                    If Not G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID <= 0 And objPosProstor Is Nothing Then
                        objPosProstor = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If
                    If objPosProstor Is Nothing Then
                        repl_STR = G_Postavke_DB.COMPANY.CompanyName
                    Else
                        ' An empty premises name falls back to the company name, so the
                        ' placeholder is never replaced by blank premises data.
                        If objPosProstor.NAZIV_POSLOVNOG_PROSTORA <> "" Then
                            repl_STR = objPosProstor.NAZIV_POSLOVNOG_PROSTORA
                        Else
                            repl_STR = G_Postavke_DB.COMPANY.CompanyName
                        End If
                    End If
                    var_SMS_TEMPLATE = var_SMS_TEMPLATE.Replace(find_STR, repl_STR)
                End If

                find_STR = "[ADRESA_M]"
                If var_SMS_TEMPLATE.Contains(find_STR) Then
                    If Not G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID <= 0 And objPosProstor Is Nothing Then
                        objPosProstor = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If
                    If objPosProstor Is Nothing Then
                        repl_STR = G_Postavke_DB.COMPANY.ADDRES_STREET
                    Else
                        If objPosProstor.v_adresa_ulica <> "" Then
                            repl_STR = objPosProstor.v_adresa_ulica
                        Else
                            repl_STR = G_Postavke_DB.COMPANY.ADDRES_STREET
                        End If
                    End If
                    var_SMS_TEMPLATE = var_SMS_TEMPLATE.Replace(find_STR, repl_STR)
                End If

                find_STR = "[TELEFON_M]"
                If var_SMS_TEMPLATE.Contains(find_STR) Then
                    If Not G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID <= 0 And objPosProstor Is Nothing Then
                        objPosProstor = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If
                    ' Unlike the other two, the phone always comes from the company settings, even
                    ' when premises were loaded.
                    repl_STR = G_Postavke_DB.COMPANY.PHONE
                    var_SMS_TEMPLATE = var_SMS_TEMPLATE.Replace(find_STR, repl_STR)
                End If

                find_STR = "[DATUM]"
                If var_SMS_TEMPLATE.Contains(find_STR) Then
                    repl_STR = DateToString(Me.DATE_DOCUMENT, False)
                    var_SMS_TEMPLATE = var_SMS_TEMPLATE.Replace(find_STR, repl_STR)
                End If

                find_STR = "[BILL_NUMBER]"
                If var_SMS_TEMPLATE.Contains(find_STR) Then
                    repl_STR = BROJRACUNA
                    var_SMS_TEMPLATE = var_SMS_TEMPLATE.Replace(find_STR, repl_STR)
                End If

                find_STR = "[EMAIL]"
                If var_SMS_TEMPLATE.Contains(find_STR) Then
                    ' GetBillMail supplies the address. The replacement happens only if the
                    ' template contains [EMAIL].
                    repl_STR = GetBillMail()
                    var_SMS_TEMPLATE = var_SMS_TEMPLATE.Replace(find_STR, repl_STR)
                End If

            Else
                MessageBox.Show("Nije postavljen predložak SMS-a", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            t = New TelravoLic()
            r = New Struct_Result()


            ' bName is set by whichever partner branch supplied the number. The suffix marks the
            ' message as a bill notice.
            bName = bName.Trim() & " - RAČUN"


            ' A fresh GUID is passed on every call, so repeated sends of the same bill ID carry
            ' different identifiers.
            r = t.Telravo_SMS_Insert(G_Postavke_DB.COMPANY.OIB,
                                    G_Postavke_DB.SMS_PASSWORD,
                                    var_licence_structure.serial_number,
                                    num,
                                    var_SMS_TEMPLATE,
                                    5,
                                    ID,
                                    Guid.NewGuid.ToString,
                                    G_Postavke_LOCAL.SMS_POSL_PROSTOR,
                                    bName)

            Dim sw As String
            sw = r.INFO_VALID.ToString


            ' Only 1, 2 and 777 are handled. Any other code leaves res False with no message.
            If r.INFO_VALID = 1 Then
                MessageBox.Show("Nepoznati korisnik!!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                res = False
            ElseIf r.INFO_VALID = 2 Then
                res = False
                MessageBox.Show("Nepoznata greška!!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ElseIf r.INFO_VALID = 777 Then
                res = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return res
    End Function
    ''' <summary>
    ''' Returns True if any article row has a zero tax value and an unchanged tax ID. For example,
    ''' one row with TAX_VALUE 0 and BA_TAX_ID equal to TAX_ID_ORIG gives True, even if other rows
    ''' are taxed.
    ''' </summary>
    Public Function IsOslobodjeno() As Boolean
        Dim b As Boolean = False
        Dim bNotAll As Boolean = False
        Try

            Dim tax_value As Double
            Dim tax_id As Integer
            Dim tax_id_orig As Integer

            ' An exception while reading rows ends the scan, keeping the flags set so far. The
            ' BS_ID check below still runs.
            For i As Integer = 0 To m_dtArticals.Rows.Count - 1
                tax_value = mod_Global.GetValue(m_dtArticals.Rows(i), "TAX_VALUE")
                tax_id = mod_Global.GetValue(m_dtArticals.Rows(i), "BA_TAX_ID")
                tax_id_orig = mod_Global.GetValue(m_dtArticals.Rows(i), "TAX_ID_ORIG")

                If tax_value = 0 Then
                    If tax_id = tax_id_orig Then
                        b = True
                    End If
                End If
                ' A single row whose tax ID differs from its original is enough to set the flag,
                ' whatever its rate.
                If tax_id <> tax_id_orig Then
                    bNotAll = True
                End If
            Next

        Catch ex As Exception

        End Try
        If bNotAll Then
            ' A changed rate only blocks BS_ID 2 or 3. Other values return normally.
            If BS_ID = 2 Or BS_ID = 3 Then
                Throw New Exception("Došlo je do promjene stope artikala te je potrebno odabrati odgovarajuću vrstu računa!")
            End If
        End If
        Return b
    End Function

    ''' <summary>
    ''' Funkcija za rekapitulaciju poreza preko: PDV_DTable | PNP_DTable | OSLOBODJENJA_DTable
    ''' </summary>
    Public Sub RekapitulacijaPoreza_RecalculateAll(Optional bIncludeAvansTax As Boolean = True)
        Try

            ' All three tables are replaced rather than cleared, so each call starts from empty
            ' totals. The EUR base column exists only in this version of the PDV table.
            PDV_DTable = New DataTable

            PDV_DTable.Columns.Add("PDV_postotak", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_iznos", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_osnovica", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_osnovica_EUR", Type.GetType("System.Double"))


            PNP_DTable = New DataTable

            PNP_DTable.Columns.Add("PNP_postotak", Type.GetType("System.Double"))
            PNP_DTable.Columns.Add("PNP_iznos", Type.GetType("System.Double"))
            PNP_DTable.Columns.Add("PNP_osnovica", Type.GetType("System.Double"))

            OSLOBODJENJA_DTable = New DataTable

            OSLOBODJENJA_DTable.Columns.Add("OSL_osnovica", Type.GetType("System.Double"))
            OSLOBODJENJA_DTable.Columns.Add("OSL_desc", Type.GetType("System.String"))
            OSLOBODJENJA_DTable.Columns.Add("TAX_IS_OSLOBODJENJE", Type.GetType("System.Boolean"))
            OSLOBODJENJA_DTable.Columns.Add("TAX_IS_PROLAZNA_STAVKA", Type.GetType("System.Boolean"))
            OSLOBODJENJA_DTable.Columns.Add("TAX_IS_PDV_TARIFA", Type.GetType("System.Boolean"))


            Dim i As Integer
            Dim l As Integer
            l = m_dtArticals.Rows.Count

            ' These totals are zeroed before the loop, because the article loop below only adds to
            ' PN_IZNOS.
            PN_IZNOS = 0
            BL_PP_MARZA_TOTAL_IZNOS = 0
            BL_PP_MARZA_TOTAL_NABAVA = 0

            For i = 0 To l - 1
                ' PN_IZNOS accumulates BA_PN times BA_COUNT. For example, rows of 0.5 × 4 and 1 ×
                ' 2 give 4.
                PN_IZNOS += GetValue(m_dtArticals.Rows(i), "BA_PN") * GetValue(m_dtArticals.Rows(i), "BA_COUNT")
                ' The False flag marks article rows and the True flag marks advance rows, for the
                ' same helpers.
                PDV_PNP_DT_AddOrUpdate_Item(m_dtArticals.Rows(i), False)
                OSLOBOĐENJE_AddOrUpdate_Item(m_dtArticals.Rows(i), False)
            Next

            ' Callers can pass False to leave advance rows out of the recap entirely.
            If bIncludeAvansTax = True Then
                If dtAVANSI IsNot Nothing Then
                    For i = 0 To dtAVANSI.Rows.Count - 1
                        PDV_PNP_DT_AddOrUpdate_Item(dtAVANSI.Rows(i), True)
                        OSLOBOĐENJE_AddOrUpdate_Item(dtAVANSI.Rows(i), True)
                    Next
                End If

            End If


            ' With no article rows, a bill of type 2 or 5 gets a single PDV row built from the
            ' header amounts instead of from items.
            If (BILL_TYPE_ID = 2 Or BILL_TYPE_ID = 5) And l = 0 Then

                'formirana pozicija AVANSA ili potraživanja
                Dim bl_tax_value As Double
                Dim bl_iznos As Double
                Dim bl_iznos_PDV As Double
                bl_tax_value = GetTaxValueByID(TAX_ID_AVANS)
                bl_iznos = AVANS
                bl_iznos_PDV = PDV
                ' The header AVANS includes tax, so the tax is subtracted to get the base. For
                ' example, AVANS 125 and PDV 25 give a base of 100.
                bl_iznos = bl_iznos - bl_iznos_PDV

                Dim dr As DataRow

                dr = PDV_DTable.Rows.Add()

                dr("PDV_postotak") = bl_tax_value
                dr("PDV_osnovica") = bl_iznos
                dr("PDV_iznos") = bl_iznos_PDV

                ' A zero rate stores 0 to avoid dividing by zero. Otherwise, with rate 2, a base
                ' of 100 gives 50.
                If BL_EUR_TECAJ = 0 Then
                    dr("PDV_osnovica_EUR") = 0
                Else
                    dr("PDV_osnovica_EUR") = bl_iznos / BL_EUR_TECAJ
                End If


                'AKO JE OSLOBODJENJE
                If bl_tax_value = 0 Then
                    Dim t As BASE_TAX
                    t = GetTaxByID(TAX_ID_AVANS)
                    dr = OSLOBODJENJA_DTable.Rows.Add()
                    dr("OSL_desc") = t.TAX_OPIS
                    dr("OSL_osnovica") = bl_iznos
                    dr("TAX_IS_OSLOBODJENJE") = t.TAX_IS_OSLOBODJENJE
                    dr("TAX_IS_PROLAZNA_STAVKA") = t.TAX_IS_PROLAZNA_STAVKA
                    dr("TAX_IS_PDV_TARIFA") = t.TAX_IS_PDV_TARIFA
                End If
            End If


            Dim b As Boolean = True

            b = True
            ' Deleting a freshly added row removes it from the collection and shifts the indexes,
            ' so the scan restarts after each delete until no zero-rate PNP row remains.
            While b
                b = False
                For i = 0 To PNP_DTable.Rows.Count - 1
                    If GetValue(PNP_DTable.Rows(i), "PNP_postotak") = 0 Then
                        PNP_DTable.Rows(i).Delete()
                        b = True
                        Exit For
                    End If
                Next
            End While

        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' This version builds from the edit grid rather than saved articles, and skips rows flagged
    ''' DELETED. It also recomputes POPUST and BL_IS_PP_MARZA. It leaves OSLOBODJENJA_DTable as it
    ''' was, except in the empty advance case.
    ''' </summary>
    Public Sub RekapitulacijaPoreza_EDIT_MODE(Optional bIncludeAvansTax As Boolean = True)
        Try

            PDV_DTable = New DataTable

            PDV_DTable.Columns.Add("PDV_postotak", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_iznos", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_osnovica", Type.GetType("System.Double"))

            PNP_DTable = New DataTable

            PNP_DTable.Columns.Add("PNP_postotak", Type.GetType("System.Double"))
            PNP_DTable.Columns.Add("PNP_iznos", Type.GetType("System.Double"))
            PNP_DTable.Columns.Add("PNP_osnovica", Type.GetType("System.Double"))

            Dim i As Integer
            Dim l As Integer
            l = dtImput.Rows.Count

            PN_IZNOS = 0
            ' POPUST and the margin flag are reset so that they reflect only the current
            ' non-deleted rows.
            POPUST = 0
            BL_IS_PP_MARZA = False
            BL_PP_MARZA_TOTAL_IZNOS = 0
            BL_PP_MARZA_TOTAL_NABAVA = 0

            For i = 0 To l - 1
                If Not GetValue(dtImput.Rows(i), "DELETED") Then
                    PN_IZNOS += GetValue(dtImput.Rows(i), "ART_PN") * GetValue(dtImput.Rows(i), "QUANTITY")
                    ' For types 7 and 8 the discount is quantity times (MPC − MPC_RABAT). For
                    ' example, 2 × (10 − 8.5) gives 3.
                    If BILL_TYPE_ID = 7 Or BILL_TYPE_ID = 8 Then
                        POPUST += RoundDecimal(CDbl(GetValue(dtImput.Rows(i), "QUANTITY") * (GetValue(dtImput.Rows(i), "MPC") - GetValue(dtImput.Rows(i), "MPC_RABAT"))), 2)
                    Else
                        ' Otherwise the discount is the gross line amount minus the rounded
                        ' discounted amount. For example, quantity 3, price 10 and RABAT 15 give
                        ' 30 − 25.5 = 4.5.
                        POPUST += RoundDecimal(CDbl(GetValue(dtImput.Rows(i), "QUANTITY") * GetValue(dtImput.Rows(i), "PRICE") - RoundDecimal(CDbl(GetValue(dtImput.Rows(i), "QUANTITY") * GetValue(dtImput.Rows(i), "PRICE") * (1 - (GetValue(dtImput.Rows(i), "RABAT") / 100))), 2)), 2)
                    End If

                    If CBool(GetValue(dtImput.Rows(i), "HAVE_PP_MARZA")) Then
                        ' This flag is cleared before the loop and set here for any remaining
                        ' margin item.
                        BL_IS_PP_MARZA = True
                    End If

                    PDV_PNP_DT_AddOrUpdate_Item_EDIT_MODE(dtImput.Rows(i), False)
                End If
            Next

            If bIncludeAvansTax = True Then
                If dtAVANSI IsNot Nothing Then
                    For i = 0 To dtAVANSI.Rows.Count - 1
                        ' Advance rows are not filtered on DELETED here.
                        PDV_PNP_DT_AddOrUpdate_Item_EDIT_MODE(dtAVANSI.Rows(i), True)
                    Next
                End If
            End If

            If (BILL_TYPE_ID = 2 Or BILL_TYPE_ID = 5) And l = 0 Then
                'formirana pozicija AVANSA ili potraživanja

                Dim bl_tax_value As Double
                Dim bl_iznos As Double
                Dim bl_iznos_PDV As Double
                bl_tax_value = GetTaxValueByID(TAX_ID_AVANS)
                ' This is the same base derivation as in RekapitulacijaPoreza_RecalculateAll, but
                ' no EUR base is stored, because this table has no such column.
                bl_iznos = AVANS
                bl_iznos_PDV = PDV
                bl_iznos = bl_iznos - bl_iznos_PDV

                Dim dr As DataRow

                dr = PDV_DTable.Rows.Add()

                dr("PDV_postotak") = bl_tax_value
                dr("PDV_osnovica") = bl_iznos
                dr("PDV_iznos") = bl_iznos_PDV

                'AKO JE OSLOBODJENJE
                If bl_tax_value = 0 Then
                    Dim t As BASE_TAX
                    t = GetTaxByID(TAX_ID_AVANS)
                    ' OSLOBODJENJA_DTable is emptied here, keeping its columns, so this row is the
                    ' only exemption row.
                    OSLOBODJENJA_DTable = OSLOBODJENJA_DTable.Clone()
                    dr = OSLOBODJENJA_DTable.Rows.Add()
                    dr("OSL_desc") = t.TAX_OPIS
                    dr("OSL_osnovica") = bl_iznos
                    dr("TAX_IS_OSLOBODJENJE") = t.TAX_IS_OSLOBODJENJE
                    dr("TAX_IS_PROLAZNA_STAVKA") = t.TAX_IS_PROLAZNA_STAVKA
                    dr("TAX_IS_PDV_TARIFA") = t.TAX_IS_PDV_TARIFA
                End If
            End If

            Dim b As Boolean = True

            b = True
            While b
                b = False
                ' This version also drops PDV rows whose base is 0, restarting the scan after each
                ' delete for the same index reason as the PNP loop below.
                For i = 0 To PDV_DTable.Rows.Count - 1
                    If GetValue(PDV_DTable.Rows(i), "PDV_osnovica") = 0 Then
                        PDV_DTable.Rows(i).Delete()
                        b = True
                        Exit For
                    End If
                Next
            End While

            b = True
            While b
                b = False
                For i = 0 To PNP_DTable.Rows.Count - 1
                    If GetValue(PNP_DTable.Rows(i), "PNP_postotak") = 0 Then
                        PNP_DTable.Rows(i).Delete()
                        b = True
                        Exit For
                    End If
                Next
            End While
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class

' Draws receipts onto a single PrintPageEventArgs page: a card-terminal transaction slip, a
' service-order intake slip, a cash in/out voucher, a QR image, and a shared shop header. Each
' slip routine takes the page arguments and a data object, and returns at once when the object is
' Nothing. Otherwise it loads the fiscal configuration if needed and emits lines through the
' WIN_DRIVER_PRINT_* helpers, so the call order is the top-to-bottom order on paper. The service
' and voucher slips first call WIN_PRINT_HEADER and stop when it returns False, while the card
' slip prints merchant lines taken from the transaction itself. G_Postavke_DB supplies the
' currency label and switches on a second amount converted by a fixed divisor.
Imports System.Drawing.Printing
Imports System.Text

Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_CONST
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language

Partial Public Class cls_prt_pos_printer
    
    ''' <summary>
    ''' Prints the card payment slip from a terminal transaction without the shared header; the
    ''' merchant name and addresses come from the transaction object. An exception anywhere, such as
    ''' a non-numeric count or amount, jumps to the Catch, so the slip stops partway and
    ''' PRINT_INTERFACE_CLOSE is called.
    ''' </summary>
    Sub WIN_PRINT__TRANSACTION_MONRY_SLIP(ByVal e As PrintPageEventArgs, ByVal in_OBJ As cls_MONRI_Transaction)
        Try
            Dim myObj As cls_MONRI_Transaction = in_OBJ
            If myObj Is Nothing Then Exit Sub
            ' Loaded before use because the helpers and header code read varConfig_FISKALIZACIJA;
            ' the same lazy check appears in each slip routine.
            If varConfig_FISKALIZACIJA Is Nothing Then Call Init_Config_Fiskalizacija()

            ' The instalment count drives both the sale label and the extra instalment line below.
            ' A value of 0 or 1 counts as a single payment, since both tests use brojRata > 1.
            Dim brojRata As Integer = CInt(myObj.TM_NUMBER_OF_INSTALMENTS)

            WIN_DRIVER_PRINT_BOLD_1_Centered(e, myObj.TM_M_NAME)
            WIN_DRIVER_PRINT_NORMAL_MULTILINE_CENTER(e, myObj.TM_M_ADDRESS)
            WIN_DRIVER_PRINT_NORMAL_MULTILINE_CENTER(e, myObj.TM_M_TITLE)
            WIN_DRIVER_PRINT_NORMAL_MULTILINE_CENTER(e, myObj.TM_M_ADDRESS_2)
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            WIN_DRIVER_PRINT_NORMAL(e, "Terminal: " & myObj.TM_TERMINAL_ID)
            WIN_DRIVER_PRINT_NORMAL(e, "TID: " & myObj.TM_TID)
            WIN_DRIVER_PRINT_NORMAL(e, "MID: " & myObj.TM_M_ID)
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            WIN_DRIVER_PRINT_NORMAL(e, myObj.TM_CARD_NAME)
            ' Only the exact string "1" marks contactless, giving an account line ending in "
            ' CL"; any other value, including empty, gets "  C".
            If myObj.TM_IS_CONTACTLES = "1" Then
                WIN_DRIVER_PRINT_NORMAL(e, myObj.TM_ACCOUNT_NUM & "  CL")
            Else
                WIN_DRIVER_PRINT_NORMAL(e, myObj.TM_ACCOUNT_NUM & "  C")
            End If
            WIN_DRIVER_PRINT_NORMAL(e, "AID: " & myObj.TM_AID_EMV_APLICATION_ID)
            WIN_DRIVER_PRINT_NORMAL(e, "APN: " & myObj.TM_EMV_APPLICATION_NAME)
            ' The issuer merchant ID and the blank line before it are skipped when the field is
            ' empty.
            If Not myObj.TM_CARD_ISSUER_MERCHAT_ID = "" Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_Centered(e, myObj.TM_CARD_ISSUER_MERCHAT_ID)
            End If
            Dim imeStavke As String = ""
            ' Type 6 wins over instalments. For example, type 6 with 3 instalments still prints
            ' the storno label, and type 1 with 3 instalments prints the instalment label. CDbl
            ' throws on a non-numeric type.
            If CDbl(myObj.TM_TRANSACTION_TYPE) = 6 Then imeStavke = "S T O R N O" Else If brojRata > 1 Then imeStavke = "PRODAJA NA RATE" Else imeStavke = "PRODAJA"

            If myObj.TM_IS_CONTACTLES = "1" Then
                WIN_DRIVER_PRINT_BOLD_1(e, imeStavke & " BESKONTAKTNO")
                ' The resource image is disposed by Using as soon as it has been drawn.
                Using IMA_DR As Image = My.Resources.CONTACTLESS

                    Call WIN_DRIVER_PRINT_IMAGE(e, IMA_DR, 40, 100, 35)
                End Using

            Else
                WIN_DRIVER_PRINT_BOLD_1(e, imeStavke)
            End If
            
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL(e, "BR.PROMETA: " & myObj.TM_BATCH_NUMBER)
            WIN_DRIVER_PRINT_NORMAL(e, "BR.POTVRDE: " & myObj.TM_INV_NUMBER)
            WIN_DRIVER_PRINT_NORMAL(e, "DATUM/VRIJEME: " & myObj.TM_TRANSACTION_DATE & " " & myObj.TM_TRANSACTION_TIME)
            WIN_DRIVER_PRINT_NORMAL(e, "RRN: " & myObj.TM_AUTORIZATION_SEQ)
            WIN_DRIVER_PRINT_NORMAL(e, "BR.ODOBRENJA: " & myObj.TM_APPROVAL_CODE)

            ' Shown only for more than one instalment, matching the label chosen above.
            If brojRata > 1 Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL(e, "BROJ RATA: " & myObj.TM_NUMBER_OF_INSTALMENTS)
            End If

            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            ' TM_AMOUNT holds minor units. For example, "1234567" becomes 12345.67 and, with the
            ' "####,##0.00" pattern, prints as 12,345.67 under a culture with comma grouping.
            Dim otstampaniIznos As Double = CDbl(myObj.TM_AMOUNT)
            otstampaniIznos = otstampaniIznos / 100
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Iznos " & G_Postavke_DB.VALUTA & ": ", otstampaniIznos.ToString("####,##0.00"))
            ' When enabled, the same amount is divided by CONVERSION_FIX_VALUE for the second
            ' currency. For example, 100.00 with a divisor of 2 gives 50 before DoubleToString
            ' formats it.
            If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Iznos " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString(otstampaniIznos / G_Postavke_DB.CONVERSION_FIX_VALUE))
                WIN_DRIVER_PRINT_NORMAL(e, "")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
            End If
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            ' Only status "1" or "2" prints a centred result word; any other status leaves the
            ' line out.
            If myObj.TM_TRANSACTION_STATUS = "1" Then WIN_DRIVER_PRINT_BOLD_1_Centered(e, "ODOBRENO") Else If myObj.TM_TRANSACTION_STATUS = "2" Then WIN_DRIVER_PRINT_BOLD_1_Centered(e, "ODBIJENO")
            If myObj.TM_PRINT_AUTH_RESULT = "1" Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_Centered(e, myObj.TM_PRINT_AUTH_RESULT_STRING)
            End If
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            ' Method "1" reserves blank lines and a signature rule for handwriting; "2" or "3"
            ' prints the PIN notice instead; any other value prints neither.
            If myObj.TM_VERIFICATION_METHOD = "1" Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL(e, "_______________ ")
                WIN_DRIVER_PRINT_NORMAL(e, "(Potpis)")
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "AUTORIZIRANO POTPISOM")
            Else
                If (myObj.TM_VERIFICATION_METHOD = "2" Or myObj.TM_VERIFICATION_METHOD = "3") Then WIN_DRIVER_PRINT_NORMAL_Centered(e, "AUTORIZIRANO PIN-om")
            End If

            ' Currency-conversion details are printed only when TM_IS_DCC is "1". The amount, rate
            ' and reference are printed exactly as stored, without number formatting.
            If myObj.TM_IS_DCC = "1" Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Iznos: " & myObj.TM_DCC_AMOUNT & " " & myObj.TM_DCC_CURRENCY_LABEL & _
                                                    " ( " & myObj.TM_DCC_CURRENCY_CODE & ")")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Tečaj: " & myObj.TM_DCC_EXCHANGE_RATE & _
                                                    " Ref.br.:" & myObj.TM_DCC_TRANSACTION_REFERENCE_NUMBER)
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            End If
            WIN_DRIVER_PRINT_NORMAL_MULTILINE_CENTER(e, "TERETITE MOJ RAČUN ZA NAVEDENI IZNOS")
            WIN_DRIVER_PRINT_NORMAL_MULTILINE_CENTER(e, "MOLIMO ZADRŽITE ZA OSOBNU EVIDENCIJU")

            ' EMV data is printed only for EMV transactions; the authorization code line after it
            ' is always printed.
            If myObj.TM_IS_EMV_TRANSACTION = "1" Then
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, myObj.TM_EMV_CRIPTO_DATA & ":    " & myObj.TM_EMV_APLICATION_DATA)
            End If
            WIN_DRIVER_PRINT_NORMAL(e, "(RC: " & myObj.TM_AUTORIZATION_CODE & ")")
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
        Catch ex As Exception
            Call PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the intake slip for a service order. It returns without printing anything when the
    ''' header configuration is blank.
    ''' </summary>
    Sub WIN_PRINT__SERVISNA_PRIMKA(ByVal e As PrintPageEventArgs, ByVal in_OBJ As SER_Nalog)
        Try
            Dim myObj As SER_Nalog = in_OBJ
            If myObj Is Nothing Then Exit Sub
            If varConfig_FISKALIZACIJA Is Nothing Then Call Init_Config_Fiskalizacija()
            ' WIN_PRINT_HEADER returns False only when no header text is configured, after showing
            ' a message box, so the slip body is skipped.
            If WIN_PRINT_HEADER(e) = False Then Exit Sub

            Dim NAZIV_BROJ_NALOGA As String = "Nalog: " & myObj.BROJNALOGA
            WIN_DRIVER_PRINT_BOLD_2(e, NAZIV_BROJ_NALOGA)
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Datum prijema: " & DateToString(myObj.DATE_PRIJEM, True))
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            ' A company line needs a positive COMPANY_ID; the contact line needs a non-empty name.
            ' Either, both or neither may appear.
            If myObj.COMPANY_ID > 0 Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Firma: " & myObj.COMPANY_NAME)
            If myObj.CONTACT_NAME <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Osoba: " & myObj.CONTACT_NAME)
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Predmet naloga: " & myObj.PROIZVOD_OPREMA)
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            ' Optional fields are printed only when non-blank after Trim, each prefixed by a label
            ' from SetControlStatic. A Nothing value here would throw into the Catch.
            If myObj.PROIZVOD_MODEL.Trim <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Model", "SER_PREDMET_MODEL", True) & " " & myObj.PROIZVOD_MODEL)
            If myObj.PROIZVOD_SERIJSKI_BROJ.Trim <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Serijski broj", "SER_SERIJSKI_BROJ", True) & " " & myObj.PROIZVOD_SERIJSKI_BROJ)
            If myObj.PRILOZI.Trim <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, SetControlStatic("Prilozi", "SER_PRILOZI", True) & " " & myObj.PRILOZI)

            ' The description and note each start their text on a new line under the label via
            ' vbCrLf.
            If myObj.OPIS_KVARA.Trim <> "" Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Opis: " & vbCrLf & myObj.OPIS_KVARA)
            End If
            If myObj.NAPOMENA.Trim <> "" Then
                WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Napomena: " & vbCrLf & myObj.NAPOMENA)
            End If
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Hvala na povjerenju!")
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)

        Catch ex As Exception
            Call PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints a cash voucher for a financial transaction. IS_UPLATA selects between the two title
    ''' words, and the body follows the shared header.
    ''' </summary>
    Sub WIN_PRINT__TRANSACTION(ByVal e As PrintPageEventArgs, ByVal in_OBJ As FIN_Transaction)
        Try
            Dim myObj As FIN_Transaction = in_OBJ
            If myObj Is Nothing Then Exit Sub
            If varConfig_FISKALIZACIJA Is Nothing Then Call Init_Config_Fiskalizacija()
            If WIN_PRINT_HEADER(e) = False Then Exit Sub

            Dim imeTR As String

            If myObj.IS_UPLATA Then
                imeTR = "UPLATNICA"
            Else
                imeTR = "ISPLATNICA"
            End If
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, imeTR)

            Dim NAZIV_BROJ_NALOGA As String = "Broj: " & myObj.TR_LABEL
            WIN_DRIVER_PRINT_BOLD_2_Centered(e, NAZIV_BROJ_NALOGA)
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL(e, "Blagajna: " & myObj.BLAGAJNA.ToString)
            ' DATE_VALUTA is converted to a string and back with CDate before formatting. A value
            ' CDate cannot parse throws and ends the voucher in the Catch.
            WIN_DRIVER_PRINT_NORMAL(e, "Nadnevak: " & DateToString(CDate(myObj.DATE_VALUTA.ToString), True))

            If myObj.COMPANY_ID > 0 Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Firma: " & myObj.COMPANY_NAME)
            If myObj.CONTACT_NAME <> "" Then WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Osoba: " & myObj.CONTACT_NAME)

            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)
            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "Svrha: " & vbCrLf & myObj.OPIS_TRANSAKCIJE)
            WIN_DRIVER_PRINT_NORMAL_ENTER(e)
            ' IZNOS is used directly, not divided by 100 as in the card slip, so it is already in
            ' major units.
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, "Iznos " & G_Postavke_DB.VALUTA & ":", myObj.IZNOS.ToString("####,##0.00"))
            WIN_DRIVER_PRINT_NORMAL_FULLLINE(e)

            If G_Postavke_DB.CONVERSION_SHOW_INFO Then
                ' The conversion block mirrors the card slip but takes its label from
                ' SetControlStatic and the amount from IZNOS.
                WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(e, SetControlStatic("Iznos", "POS_PRINT_UKUPNO", False) & " " & G_Postavke_DB.CONVERSION_VALUTA & ":", DoubleToString(myObj.IZNOS / G_Postavke_DB.CONVERSION_FIX_VALUE))
                WIN_DRIVER_PRINT_NORMAL(e, "")
                WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, G_Postavke_DB.CONVERSION_FIX_DESCRIPTION)
            End If

            WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, "OVO NIJE FISKALIZIRANI RAČUN!")

            ' The footer line is added only when SET_SHOW_FOOTER_IK is on.
            If mod_Global.G_Postavke_DB.SET_SHOW_FOOTER_IK Then
                WIN_DRIVER_PRINT_NORMAL_Centered(e, "www.softwarevendor.example")
            End If

        Catch ex As Exception
            Call PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Draws the given image as a square, using QR_CODE_POS_WIDTH for both width and height. It
    ''' prints nothing for Nothing, and any drawing exception is ignored without closing the print
    ''' interface.
    ''' </summary>
    Sub WIN_PRINT_QR_CODE(ByRef e As PrintPageEventArgs, ByVal oImg As Image)

        Try
            If Not oImg Is Nothing Then
                WIN_DRIVER_PRINT_IMAGE(e, oImg, 2, mod_Global.G_Postavke_DB.QR_CODE_POS_WIDTH, mod_Global.G_Postavke_DB.QR_CODE_POS_WIDTH)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prints the configured shop header, with an optional logo, and reports whether header text
    ''' exists. The result starts as True and changes only on a blank header, so an exception later
    ''' in drawing still returns True.
    ''' </summary>
    Function WIN_PRINT_HEADER(ByRef e As PrintPageEventArgs) As Boolean
        Dim nekaj As Boolean = True
        Try

            ' A Nothing or whitespace-only header is refused before anything is drawn, so the logo
            ' is never printed alone.
            If varConfig_FISKALIZACIJA.MP_POS_HEADER Is Nothing OrElse varConfig_FISKALIZACIJA.MP_POS_HEADER.Trim = "" Then
                nekaj = False
                System.Windows.Forms.MessageBox.Show("Nije postavljeo zaglavlje ispisa za pos!")
                Exit Try
            End If

            ' The logo is skipped when no image bytes are stored or FIN_PRINT_LOGO is off.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                'NOP
            Else
                ' Both configured logo sizes must be positive. For example, PIC_X 200 with PIC_Y 0
                ' prints no logo.
                If varConfig_FISKALIZACIJA.MP_POS_PIC_X > 0 And varConfig_FISKALIZACIJA.MP_POS_PIC_Y > 0 Then

                    Dim myLogo As Image = Nothing
                    ' Byte2Image fills myLogo through its argument from the stored bytes, and the
                    ' result is then drawn at the configured size.
                    Call Byte2Image(myLogo, G_Postavke_DB.COMPANY_LOGO)
                    Call WIN_DRIVER_PRINT_IMAGE(e, myLogo, 0, varConfig_FISKALIZACIJA.MP_POS_PIC_X, varConfig_FISKALIZACIJA.MP_POS_PIC_Y)

                    Dim blob2 As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                End If

            End If

            ' Two settings give four layouts: centred or left-aligned, each with or without a bold
            ' first line. Both branches split the header the same way.
            If varConfig_FISKALIZACIJA.MP_POS_HEADER_CENTER Then
                If varConfig_FISKALIZACIJA.MP_POS_HEADER_BOLD_FIRST_LINE Then
                    Dim prva As String
                    Dim zadnji As String
                    ' The first line ends at the first CrLf. For example, "SHOP" & vbCrLf &
                    ' "Street 1" gives tmpP 4 and prva "SHOP". Substring(5) starts at the line
                    ' feed, which Trim then removes, leaving "Street 1".
                    Dim tmpP As Integer = varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(vbCrLf)
                    ' Requiring tmpP > 0 means a header that starts with CrLf, or has none, is
                    ' printed whole as the bold line with nothing after it.
                    If tmpP > 0 Then
                        prva = varConfig_FISKALIZACIJA.MP_POS_HEADER.Substring(0, tmpP)
                        zadnji = varConfig_FISKALIZACIJA.MP_POS_HEADER.Substring(tmpP + 1)
                        zadnji = zadnji.Trim()
                    Else
                        prva = varConfig_FISKALIZACIJA.MP_POS_HEADER
                        zadnji = ""
                    End If

                    WIN_DRIVER_PRINT_BOLD_2_Centered(e, prva)
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE_CENTER(e, zadnji)
                    WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                Else
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE_CENTER(e, varConfig_FISKALIZACIJA.MP_POS_HEADER)
                    WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                End If

            Else
                If varConfig_FISKALIZACIJA.MP_POS_HEADER_BOLD_FIRST_LINE Then
                    Dim prva As String
                    Dim zadnji As String
                    ' Same split as the centred branch; only the print helpers differ.
                    Dim tmpP As Integer = varConfig_FISKALIZACIJA.MP_POS_HEADER.IndexOf(vbCrLf)
                    If tmpP > 0 Then
                        prva = varConfig_FISKALIZACIJA.MP_POS_HEADER.Substring(0, tmpP)
                        zadnji = varConfig_FISKALIZACIJA.MP_POS_HEADER.Substring(tmpP + 1)
                        zadnji = zadnji.Trim()
                    Else
                        prva = varConfig_FISKALIZACIJA.MP_POS_HEADER
                        zadnji = ""
                    End If

                    WIN_DRIVER_PRINT_BOLD_2(e, prva)
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, zadnji)
                    WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                Else
                    WIN_DRIVER_PRINT_NORMAL_MULTILINE(e, varConfig_FISKALIZACIJA.MP_POS_HEADER)
                    WIN_DRIVER_PRINT_NORMAL_ENTER(e)
                End If
            End If

        Catch ex As Exception
        End Try
        ' Callers treat False as a signal to abandon the slip.
        Return nekaj
    End Function

End Class

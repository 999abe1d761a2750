' Helpers for the billing screens. One function checks whether a bill may be closed under
' fiscalisation, returning "" or a refusal message. Others turn numbers and dates into text for a
' web service and parse that text back. GetArtical resolves an article from the shared G_Articles
' table by ID, code or barcode, including barcodes that carry a weight. NewBill chooses between
' the VP and MP bill forms and then updates the seller order it came from. G_Articles is loaded on
' first use by whichever lookup runs first, and later calls reuse that table.
Imports While_Basic.modDataConvert
Imports System.Reflection
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DRATATO
Imports BarcodeControl
Imports System.Globalization

Partial Public Module mod_Functions
    ''' <summary>
    ''' Returns "" when the bill may be closed, otherwise the refusal message; checks run in order
    ''' and the first failure wins.
    ''' </summary>
    Public Function IsAlowedToCloseBill(inBill As FIN_Bill) As String
        Try
            ' The certificate is loaded here on first use, because its v_ERROR_Msg is read below.
            If G_CERTIFIKAT Is Nothing Then Init_Config_GetCertificate()

            'Provjera da li je uredno zatvoren poslovn prostor i naplatni ureaj za slanje fiskala            
            If inBill.BILL_TYPE_ID = 7 Or inBill.BILL_TYPE_ID = 8 Or inBill.BILL_TYPE_ID = 11 Or (inBill.BILL_TYPE_ID = 2 Or inBill.BILL_TYPE_ID = 5) And Not G_LicenceStruct.IS_Prodaja_Registered Then


                ' And binds tighter than Or here, so types 7, 8 and 11 always take this MP branch,
                ' while types 2 and 5 take it only when IS_Prodaja_Registered is false. The
                ' certificate error counts only when fiscalisation is on and the payment type
                ' needs it.
                If G_Postavke_DB.FIN_FISKAL_ACTIVE And inBill.PAYMENT_TYPE_NEED_FISKAL Then
                    If G_CERTIFIKAT.v_ERROR_Msg <> "" Then Return modPUB_CloseBill_ERR_EMPTY_CERTIFIKAT
                End If

                ' An ID of 0 means no MP business premises is set, so the premises fields below
                ' would be meaningless.
                If G_POSLOVNI_PROSTOR_MP.ID = 0 Then Return modPUB_CloseBill_ERR_EMPTY_POSLOVNI_PROSTOR_NO_FISKAL

                If G_POSLOVNI_PROSTOR_MP.v_oib_obveznika <> G_Postavke_DB.COMPANY.OIB Then Return modPUB_CloseBill_ERR_WRONG_COMPANY_OIB

                ' An empty OZNAKA on the payment device is treated as no device configured.
                If G_NAPLATNI_UREDJAJ_MP.OZNAKA = "" Then Return modPUB_CloseBill_ERR_EMPTY_NAPLATNI_UREDAJ

                ' A premises marked "Z" is closed, so no bill may be closed against it.
                If G_POSLOVNI_PROSTOR_MP.v_zatvaranje_prostora = "Z" Then
                    'MP, F2, F3
                    Return modPUB_CloseBill_ERR_POSLOVNI_PROSTORZATVOREN
                End If
            Else
                ' VP branch: the same certificate rule as in the MP branch.
                If G_Postavke_DB.FIN_FISKAL_ACTIVE And inBill.PAYMENT_TYPE_NEED_FISKAL Then
                    If G_CERTIFIKAT.v_ERROR_Msg <> "" Then Return modPUB_CloseBill_ERR_EMPTY_CERTIFIKAT
                End If

                ' Unlike the MP branch, the OIB comparison runs before the ID check, so an unset
                ' VP premises whose OIB differs gets the wrong-OIB message instead.
                If G_POSLOVNI_PROSTOR_VP.v_oib_obveznika <> G_Postavke_DB.COMPANY.OIB Then Return modPUB_CloseBill_ERR_WRONG_COMPANY_OIB
                If G_POSLOVNI_PROSTOR_VP.ID = 0 Then Return modPUB_CloseBill_ERR_EMPTY_POSLOVNI_PROSTOR_NO_FISKAL
                If G_NAPLATNI_UREDJAJ_VP.OZNAKA = "" Then Return modPUB_CloseBill_ERR_EMPTY_NAPLATNI_UREDAJ
                If G_POSLOVNI_PROSTOR_VP.v_zatvaranje_prostora = "Z" Then
                    'MP, F2, F3
                    Return modPUB_CloseBill_ERR_POSLOVNI_PROSTORZATVOREN
                End If
            End If


            ' The user who factured the bill must have an OIB on record, looked up by that user's
            ' ID.
            If GetUser_OIB_ByID(inBill.USR_ID_FACTURED) = "" Then Return modPUB_CloseBill_ERR_EMPTY_OIB_KONOBARA

            ' With fiscalisation on, any advance row blocks closing; Nothing or an empty table passes.
            If G_Postavke_DB.FIN_FISKAL_ACTIVE AndAlso inBill.dtAVANSI IsNot Nothing Then
                If inBill.dtAVANSI.Rows.Count > 0 Then
                    Return "Nije dozvoljeno storniranje avansa kroz završni račun kod fiskalizacije FI i F2!" & vbNewLine &
                        "Potrebno je prethodno stornirati avans!"
                End If
            End If

            ' Callers treat an empty string as permission to close.
            Return ""
        Catch ex As Exception
            ' An exception also produces a non-empty result, so any failure during the checks
            ' refuses the close.
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Rounds to two decimals and formats with "." and no grouping, e.g. 1234.5 gives "1234.50". On
    ''' error it logs and returns "".
    ''' </summary>
    Public Function Get_String_Double_WebService(inVal As Double) As String
        Try
            Dim dRes As String = ""

            ' Adding 0.000001 away from zero before Math.Round pushes values that sit just below a
            ' midpoint over it. For example, 1.005 is stored slightly under 1.005, and with the
            ' nudge it rounds to 1.01.
            If inVal > 0 Then
                inVal = Math.Round(inVal + 0.000001, 2)
            Else
                inVal = Math.Round(inVal - 0.000001, 2)
            End If


            ' A fixed culture with explicit separators keeps the output independent of the
            ' machine's regional settings, such as a comma decimal separator.
            Dim newCulture As New CultureInfo("en-US", False)
            Dim nfi As NumberFormatInfo
            nfi = newCulture.NumberFormat
            nfi.NumberDecimalSeparator = "."
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 2

            dRes = inVal.ToString("0.00", nfi)

            Return dRes
        Catch ex As Exception
            mod_Log.ErrorFileWrite(3399023200 & vbCrLf & ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds a dd.MM.yyyy string with zero-padded day and month; for example, day 5 and month 3
    ''' give "05.03.". It returns "" after logging if anything throws.
    ''' </summary>
    Public Function Get_String_Date_ForService(inObj As Date) As String
        Try
            Dim sDay = inObj.Day.ToString
            Dim sMonth = inObj.Month.ToString
            Dim sYear = inObj.Year.ToString

            If sDay.Length = 1 Then sDay = "0" + sDay
            If sMonth.Length = 1 Then sMonth = "0" + sMonth
            ' Only single-digit years are padded, so a year from 10 to 999 keeps its natural
            ' length.
            If sYear.Length = 1 Then sYear = "0" + sYear

            Return sDay + "." + sMonth + "." + sYear
        Catch ex As Exception
            mod_Log.ErrorFileWrite(3399023201 & vbCrLf & ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same day/month/year text as Get_String_Date_ForService, followed by "T" and zero-padded
    ''' 24-hour time HH:mm:ss. Get_Date_FromWebServiceString reads this format back.
    ''' </summary>
    Public Function Get_String_DateTime_ForService(inObj As Date) As String

        Try
            Dim sDay = inObj.Day.ToString
            Dim sMonth = inObj.Month.ToString
            Dim sYear = inObj.Year.ToString

            Dim sHour = inObj.Hour.ToString
            Dim sMinut = inObj.Minute.ToString
            Dim sSecond = inObj.Second.ToString

            If sDay.Length = 1 Then sDay = "0" + sDay
            If sMonth.Length = 1 Then sMonth = "0" + sMonth
            If sYear.Length = 1 Then sYear = "0" + sYear

            If sHour.Length = 1 Then sHour = "0" + sHour
            If sMinut.Length = 1 Then sMinut = "0" + sMinut
            If sSecond.Length = 1 Then sSecond = "0" + sSecond

            Return sDay + "." + sMonth + "." + sYear + "T" + sHour + ":" + sMinut + ":" + sSecond
        Catch ex As Exception
            mod_Log.ErrorFileWrite(3399023202 & vbCrLf & ex.ToString)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns the matching FIN_Artical, or Nothing if there is no match, the barcode matches
    ''' several rows, or an error occurs. dCount is ByRef and is set only when the barcode matches
    ''' the weight template.
    ''' </summary>
    Public Function GetArtical(iID As Integer, sSIFRA As String, sBAR_KOD As String, iSkladisteID As Integer, Optional bWITHOUT_USLUGA As Boolean = False, Optional ByRef dCount As Double = 1) As FIN_Artical
        Dim oA As FIN_Artical = Nothing
        Try
            Dim row As DataRow
            ' G_Articles is filled once from the database and reused by later lookups.
            If G_Articles Is Nothing Then
                Dim DAL As New DAL_DB_FINANCE(G_ConString)
                G_Articles = DAL.FIN_ARTIKLI_GetAll
            End If


            Dim Row_res As DataRow = Nothing


            ' The weight template is applied only when it has the same length as the barcode. In
            ' it, S marks the article part, N the whole quantity and D the decimal quantity, and
            ' the characters before the first S form the prefix.
            Dim template = G_Postavke_LOCAL.FIN_BARCODE_WEIGT_TEMPLATE
            If sBAR_KOD <> "" Then
                Try
                    If template <> "" Then
                        If template.Length = sBAR_KOD.Length Then

                            Dim iIndex_S = template.IndexOf("S")
                            Dim iIndex_S_Lenght As Integer
                            Dim BarCode_Pref = template.Substring(0, iIndex_S)


                            ' Worked example: template "20SSSSNNDDD" and barcode "20123405250"
                            ' give prefix "20", article part "1234", N part "05" and D part "250".
                            ' The result is dCount = 5 + 250/1000 = 5.25 and a lookup barcode of
                            ' "201234".
                            If sBAR_KOD.StartsWith(BarCode_Pref) Then
                                iIndex_S = template.IndexOf("S")
                                iIndex_S_Lenght = template.LastIndexOf("S")
                                Dim sArticalBarCode = sBAR_KOD.Substring(iIndex_S, iIndex_S_Lenght - iIndex_S + 1)
                                ' The -1 checks send the flow to back with the original barcode. A
                                ' template without N leaves dCount untouched. A template without D
                                ' leaves dCount holding the N value and the barcode still
                                ' unshortened.
                                If iIndex_S = -1 Then GoTo back

                                'ziramo da nema N
                                iIndex_S = template.IndexOf("N")
                                iIndex_S_Lenght = template.LastIndexOf("N")
                                If iIndex_S = -1 Then GoTo back

                                ' The substring is converted implicitly to Double, so leading
                                ' zeros in the N part are harmless.
                                dCount = sBAR_KOD.Substring(iIndex_S, iIndex_S_Lenght - iIndex_S + 1)

                                iIndex_S = template.IndexOf("D")
                                iIndex_S_Lenght = template.LastIndexOf("D")
                                If iIndex_S = -1 Then GoTo back

                                ' The divisor is "1" followed by one zero per D digit, so three D
                                ' digits divide by 1000.
                                dCount = dCount + sBAR_KOD.Substring(iIndex_S, iIndex_S_Lenght - iIndex_S + 1) / ("1".PadRight(iIndex_S_Lenght - iIndex_S + 2, "0"))

                                sBAR_KOD = BarCode_Pref + sArticalBarCode

                                Dim Data_res As New DataView(G_Articles)
                                If bWITHOUT_USLUGA Then
                                    Data_res.RowFilter = "ART_BAR_KOD='" + sBAR_KOD + "' and ART_ACTIVE=1 AND NOT ART_IS_USLUGA=1"
                                Else
                                    Data_res.RowFilter = "ART_BAR_KOD='" + sBAR_KOD + "' and ART_ACTIVE=1"
                                End If

                                ' Only a single active match fixes iID and clears the barcode.
                                ' Otherwise the shortened barcode carries on to the lookup below.
                                If Data_res.Count = 1 Then
                                    sBAR_KOD = ""
                                    iID = GetValue(Data_res.Item(0).Row, "ART_ID")
                                End If


                            End If

                        End If
                    End If
                Catch
                End Try
            End If
back:
            ' When warehouse stock display is on, this branch runs whatever the source index is.
            ' The article is always rebuilt by ID, with the warehouse when stock is shown.
            If G_Postavke_LOCAL.FIN_ARTICAL_DETAIL_SOURCE_INDEX = 0 Or G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then

                ' A positive ID is used directly, without checking ART_ACTIVE or bWITHOUT_USLUGA.
                If iID > 0 Then
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                        oA = New FIN_Artical(iID, iSkladisteID)
                    Else
                        oA = New FIN_Artical(iID)
                    End If

                Else
                    ' A barcode lookup accepts only active rows. Zero or several matches leave
                    ' Row_res Nothing.
                    If sBAR_KOD <> "" Then
                        Dim Data_res As New DataView(G_Articles)
                        If bWITHOUT_USLUGA Then
                            Data_res.RowFilter = "ART_BAR_KOD='" + sBAR_KOD + "' and ART_ACTIVE=1 AND NOT ART_IS_USLUGA=1"
                        Else
                            Data_res.RowFilter = "ART_BAR_KOD='" + sBAR_KOD + "' and ART_ACTIVE=1"
                        End If


                        If Data_res.Count = 1 Then
                            Row_res = Data_res.Item(0).Row
                        ElseIf Data_res.Count > 1 Then
                            'Nudit izbor artikla za više duplikata istog barkoda
                            Row_res = Nothing
                        End If
                    Else
                        ' In this loop sBAR_KOD is empty and iID is not positive, so only a
                        ' negative ID or sSIFRA can match, and ART_ACTIVE is not checked.
                        For Each row In G_Articles.Rows
                            If iID <> 0 Then
                                If iID = GetValue(row, "ART_ID") Then
                                    If bWITHOUT_USLUGA Then
                                        ' The first matching row ends the search. If it is a
                                        ' service and services are excluded, the loop exits with
                                        ' no result rather than looking further.
                                        If GetValue(row, "ART_IS_USLUGA") Then Exit For
                                    End If
                                    Row_res = row
                                    Exit For
                                End If
                            Else
                                If sSIFRA <> "" Then
                                    If sSIFRA = GetValue(row, "ART_SIFRA") Then
                                        If bWITHOUT_USLUGA Then
                                            If GetValue(row, "ART_IS_USLUGA") Then Exit For
                                        End If
                                        Row_res = row
                                        Exit For
                                    End If
                                ElseIf sBAR_KOD <> "" Then
                                    If sBAR_KOD = GetValue(row, "ART_BAR_KOD") Then
                                        If bWITHOUT_USLUGA Then
                                            If GetValue(row, "ART_IS_USLUGA") Then Exit For
                                        End If
                                        Row_res = row
                                        Exit For
                                    End If
                                End If
                            End If

                        Next
                    End If
                    If Row_res IsNot Nothing Then
                        oA = New FIN_Artical(Row_res)
                        If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then

                            ' The cached row supplies only the ArticleID. The article is then
                            ' rebuilt by ID so that this path returns the same kind of object as
                            ' the positive-ID path.
                            oA = New FIN_Artical(oA.ArticleID, iSkladisteID)

                        Else
                            oA = New FIN_Artical(oA.ArticleID)
                        End If
                    End If
                End If

            ElseIf G_Postavke_LOCAL.FIN_ARTICAL_DETAIL_SOURCE_INDEX = 1 Then

                ' Source index 1 uses the same matching rules, but the FIN_Artical is built
                ' straight from the cached row, with no warehouse and no reload by ID.
                If sBAR_KOD <> "" Then
                    Dim Data_res As New DataView(G_Articles)
                    If bWITHOUT_USLUGA Then
                        Data_res.RowFilter = "ART_BAR_KOD='" + sBAR_KOD + "' and ART_ACTIVE=1 AND NOT ART_IS_USLUGA=1"
                    Else
                        Data_res.RowFilter = "ART_BAR_KOD='" + sBAR_KOD + "' and ART_ACTIVE=1"
                    End If

                    If Data_res.Count = 1 Then
                        Row_res = Data_res.Item(0).Row
                    ElseIf Data_res.Count > 1 Then
                        'Nudit izbor artikla za više duplikata istog barkoda
                        Row_res = Nothing
                    End If

                Else
                    For Each row In G_Articles.Rows
                        ' Unlike the first branch, a positive iID is also matched by scanning rows
                        ' here.
                        If iID <> 0 Then
                            If iID = GetValue(row, "ART_ID") Then
                                If bWITHOUT_USLUGA Then
                                    If GetValue(row, "ART_IS_USLUGA") Then Exit For
                                End If
                                Row_res = row
                                Exit For
                            End If
                        Else
                            If sSIFRA <> "" Then
                                If sSIFRA = GetValue(row, "ART_SIFRA") Then
                                    If bWITHOUT_USLUGA Then
                                        If GetValue(row, "ART_IS_USLUGA") Then Exit For
                                    End If
                                    Row_res = row
                                    Exit For
                                End If
                            ElseIf sBAR_KOD <> "" Then
                                If sBAR_KOD = GetValue(row, "ART_BAR_KOD") Then
                                    If bWITHOUT_USLUGA Then
                                        If GetValue(row, "ART_IS_USLUGA") Then Exit For
                                    End If
                                    Row_res = row
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                End If
                If Row_res IsNot Nothing Then oA = New FIN_Artical(Row_res)




            End If
        Catch ex As Exception
            ' dCount may already hold a parsed weight when this error path returns Nothing.
            mod_Log.ErrorFileWrite(3399023203 & vbCrLf & ex.ToString)
            Return Nothing
        End Try
        Return oA
    End Function

    ''' <summary>
    ''' Parses the dd.MM.yyyyTHH:mm:ss text made by Get_String_DateTime_ForService. Missing parts or
    ''' non-numeric parts throw, and the function then logs and returns Nothing, which is
    ''' Date.MinValue.
    ''' </summary>
    Public Function Get_Date_FromWebServiceString(inObj As String) As Date
        Try
            Dim arrDateTime = inObj.Split("T")
            Dim dateStr = arrDateTime(0)
            Dim timeStr = arrDateTime(1)

            Dim arrDate = dateStr.Split(".")
            Dim arrTime = timeStr.Split(":")

            Dim dRes As New Date(CInt(arrDate(2)), CInt(arrDate(1)), CInt(arrDate(0)), CInt(arrTime(0)), CInt(arrTime(1)), CInt(arrTime(2)))
            Return dRes
        Catch ex As Exception
            mod_Log.ErrorFileWrite(3399023203 & vbCrLf & ex.ToString)

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Opens the bill form that fits the licence and source document, and returns True once the
    ''' form reports a saved bill. BILL_ID keeps the caller's value when no bill is saved, so
    ''' callers should pass 0.
    ''' </summary>
    Public Function NewBill(oOffer As FIN_Offer, oSO As FIN_SellerOrder, oSN As SER_Nalog,
                            Optional isVeleprodaja As Boolean = False, Optional dt_imput As DataTable = Nothing,
                            Optional oRezervacija As REZ_ResoutceRezervacija = Nothing,
                            Optional oClanskaIskaznica As MEM_MembershipCard = Nothing,
                            Optional oFilter As BASE_FILTER = Nothing,
                            Optional oOtpremnica As RM_Document = Nothing,
                            Optional ByRef BILL_ID As Integer = 0) As Boolean
        Dim bCREATED As Boolean = False
        Try
            Dim iMode As Integer = 0 '1. VP 2. MP

            ' With neither the Prodaja nor the Maloprodaja licence registered, no form opens and
            ' the result is False.
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' iMode 1 opens a VP form and iMode 2 an MP form. With exactly one licence registered,
            ' that licence decides the mode.
            If G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                iMode = 1
            ElseIf Not G_LicenceStruct.IS_Prodaja_Registered And G_LicenceStruct.IS_Maloprodaja_Registered Then
                iMode = 2
            Else
                'Obje su licencirane, trevea se provjeriti koja
                If oOffer IsNot Nothing Then
                    If oOffer.COMPANY_ID > 0 Then iMode = 1

                    If oOffer.MV_TYPE_ID = 3 Then iMode = 2
                End If

                If oSO IsNot Nothing Then
                    If oSO.COMPANY_ID > 0 Then iMode = 1
                End If

                If oRezervacija IsNot Nothing Then
                    If oRezervacija.COMPANY_ID > 0 Then iMode = 1
                End If

                If oSN IsNot Nothing Then
                    ' A service order follows the type of the configured service warehouse. Any
                    ' type other than 1 or 2 leaves the mode as it was.
                    If G_Postavke_DB.SER_SKLADISTE_ID > 0 Then
                        Dim iTyp = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
                        If iTyp = 2 Then
                            iMode = 2
                        ElseIf iTyp = 1 Then
                            iMode = 1
                        End If
                    End If

                End If


                ' If no source decides the mode, the isVeleprodaja argument picks it.
                If iMode = 0 Then
                    If isVeleprodaja Then
                        iMode = 1
                    Else
                        iMode = 2
                    End If
                End If
            End If

            If iMode = 1 Then
                ' The delivery-note variant of the VP form is used only when the setting is on and
                ' no input table is given. oOtpremnica and dt_imput are not passed to it.
                If G_Postavke_DB.FIN_HAVE_RACUN_OTPREMNICA And dt_imput Is Nothing Then
                    Dim ofVPBS As New frm_FIN_Bill_VP_Otpremnica_BS
                    If oSO IsNot Nothing Then
                        ofVPBS.LoadSellerOrderArticles(oSO)
                    ElseIf oOffer IsNot Nothing Then
                        ofVPBS.LoadOfferArticles(oOffer)
                    ElseIf oSN IsNot Nothing Then
                        ofVPBS.LoadServisniNalogArticles(oSN)
                    ElseIf oRezervacija IsNot Nothing Then
                        ofVPBS.LoadRezervacijaArticles(oRezervacija)
                    ElseIf oClanskaIskaznica IsNot Nothing Then
                        ofVPBS.LoadClanskaIskaznica(oClanskaIskaznica)
                    Else
                        ofVPBS.SetMode(3, oFilter)
                    End If
                    ofVPBS.ShowDialog()
                    If ofVPBS.ISChanged Then
                        BILL_ID = ofVPBS.m_Bill.ID
                        bCREATED = True
                    End If
                    ofVPBS.Dispose()
                Else
                    ' The plain VP form checks its sources in a different order from the
                    ' delivery-note variant: offer, then service order, then seller order.
                    Dim ofVP As New frm_FIN_Bill_VP
                    If oOffer IsNot Nothing Then
                        ofVP.LoadOfferArticles(oOffer)
                    ElseIf oSN IsNot Nothing Then
                        ofVP.LoadServisniNalogArticles(oSN)
                    ElseIf oSO IsNot Nothing Then
                        ofVP.LoadSellerOrderArticles(oSO)
                    ElseIf oRezervacija IsNot Nothing Then
                        ofVP.LoadRezervacijaArticles(oRezervacija)
                        ofVP.SetMode(3, oFilter)
                    ElseIf oClanskaIskaznica IsNot Nothing Then
                        ofVP.LoadClanskaIskaznica(oClanskaIskaznica)
                    Else
                        ofVP.SetMode(3, oFilter)
                    End If

                    ' A delivery note or an input table is loaded in addition to whichever source
                    ' was loaded above.
                    If oOtpremnica IsNot Nothing Then
                        ofVP.LoadOtpremnicaArticles(oOtpremnica)
                    ElseIf dt_imput IsNot Nothing Then
                        ofVP.LoadNotFacturedArticles(dt_imput)
                    End If

                    ofVP.ShowDialog()
                    If ofVP.ISChanged Then
                        BILL_ID = ofVP.m_Bill.ID
                        bCREATED = True
                    End If
                    ofVP.Dispose()
                End If

            Else
                ' The MP form receives neither oOtpremnica nor dt_imput.
                Dim ofMP As New frm_FIN_Bill_MP
                If oSO IsNot Nothing Then
                    ofMP.LoadSellerOrderArticles(oSO)
                ElseIf oOffer IsNot Nothing Then
                    ofMP.LoadOfferArticles(oOffer)
                ElseIf oSN IsNot Nothing Then
                    ofMP.LoadServisniNalogArticles(oSN)
                ElseIf oRezervacija IsNot Nothing Then
                    ofMP.LoadRezervacijaArticles(oRezervacija)
                ElseIf oClanskaIskaznica IsNot Nothing Then
                    ofMP.LoadClanskaIskaznica(oClanskaIskaznica)
                Else
                    ofMP.SetMode(3, oFilter)
                End If
                ofMP.ShowDialog()
                If ofMP.ISChanged Then
                    BILL_ID = ofMP.m_Bill.ID
                    bCREATED = ofMP.ISChanged
                End If
                ofMP.Dispose()
            End If

            ' The seller order is changed only after a bill ID came back, either from the form or
            ' from the caller.
            If oSO IsNot Nothing And BILL_ID <> 0 Then
                'Promjena statusa na osnovu parametar 
                If G_Postavke_LOCAL.SO_STATUS_ID_AFTER_BILL > 0 Then
                    ' A failed status update is shown to the user but does not stop the recipe
                    ' update or change the result.
                    Try
                        oSO.STATUS_ID = G_Postavke_LOCAL.SO_STATUS_ID_AFTER_BILL
                        oSO.UpdateStatus()
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If

                If oSO.RECEPT_ID > 0 Then
                    oSO.SetRecept_BillData()
                End If

            End If


        Catch ex As Exception
            ' An exception here is logged and shown to the user, and bCREATED keeps whatever value
            ' it had when the exception was thrown.
            mod_Log.ErrorFileWrite(ex.ToString)
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Any exception above is logged and shown, and the result reflects only a form that
        ' already reported a saved bill.
        Return bCREATED
    End Function

    ''' <summary>
    ''' Replaces date tokens with unpadded numbers; for example, "dd/MM/yy" with day 7 and month 11
    ''' gives "7/11/" followed by the full year. Errors return the partly replaced text.
    ''' </summary>
    Public Function SetDateFormatIfExists(sImput As String, _date As Date) As String
        Dim sRes As String = sImput
        Try
            sRes = sRes.Replace("MM", _date.Month.ToString)
            ' YYYY must be replaced before YY; the other order would turn YYYY into the year
            ' written twice. YY and yy also receive the four-digit year.
            sRes = sRes.Replace("YYYY", _date.Year.ToString)
            sRes = sRes.Replace("YY", _date.Year.ToString)
            sRes = sRes.Replace("yyyy", _date.Year.ToString)
            sRes = sRes.Replace("yy", _date.Year.ToString)
            sRes = sRes.Replace("dd", _date.Day.ToString)
        Catch ex As Exception
        End Try
        Return sRes
    End Function


    ''' <summary>
    ''' Returns False when the payment type cannot be loaded.
    ''' </summary>
    Public Function PaymentTypeNeedToFiskal(PaymentType_id As Integer) As Boolean
        Dim bRes As Boolean = False
        Try
            Dim oPT As New BASE_PaymentType(PaymentType_id)
            bRes = oPT.PAY_IS_FISKAL

        Catch ex As Exception
        End Try
        Return bRes
    End Function

    ''' <summary>
    ''' Returns the first row whose barcode matches exactly, without the active or service filters
    ''' that GetArtical applies. Returns Nothing if there is no match or on error.
    ''' </summary>
    Public Function GetArticleRowByBarCode(in_code As String) As DataRow
        Try
            Dim i As Integer
            Dim _count As Integer
            If G_Articles Is Nothing Then
                Dim oDB As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDB.FIN_ARTIKLI_GetAll
            End If

            _count = G_Articles.Rows.Count
            For i = 0 To _count - 1
                If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") = in_code Then Return G_Articles.Rows(i)
            Next
        Catch ex As Exception
            Return Nothing
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Nothing when no membership type has the ID, or when the table cannot be read.
    ''' </summary>
    Public Function GetMembershipTypeByID_ID(iID As Integer) As MEM_ClanarinaTip
        Dim oT As MEM_ClanarinaTip = Nothing
        Try

            ' When the table is not cached yet, a frm_BASE_DB_Get dialog runs action 413, and an
            ' error message is shown if it fails. If G_MEMBERSHIPS_TYPES is still Nothing
            ' afterwards, the loop throws and the empty Catch returns Nothing.
            If G_MEMBERSHIPS_TYPES Is Nothing Then
                Dim ofrm_DB_Get = New frm_BASE_DB_Get

                ofrm_DB_Get.SetAction(413, Nothing)
                ofrm_DB_Get.ShowDialog()
                If Not ofrm_DB_Get.isOK Then MessageBox.Show(ofrm_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ofrm_DB_Get.Dispose()

            End If

            For i = 0 To G_MEMBERSHIPS_TYPES.Rows.Count - 1
                ' The first row with a matching MTY_ID is used.
                If GetValue(G_MEMBERSHIPS_TYPES.Rows(i), "MTY_ID") = iID Then
                    oT = New MEM_ClanarinaTip(G_MEMBERSHIPS_TYPES.Rows(i))
                    Exit For
                End If
            Next
        Catch
        End Try
        Return oT
    End Function

End Module

' Holds one resource reservation as public fields, filled either from a row via SetRow or by
' loading the record by ID in Refresh through DAL_DB_REZERVACIJA. Insert and Update write through
' the same data layer and then call Refresh, so joined display values such as status, resource and
' user names match what was stored; UpdateStatus and Delete do not reload. The remaining helpers
' build outgoing messages from the loaded fields, choosing the contact when CONTACT_ID is set and
' the company otherwise. SEND_SMS chains GetSMS_TXT and GetMobile into one Telravo web service
' call. GetDocumentPath maps ID to a per-reservation folder under the configured base path.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Licenca
Imports DRATATO.mod_IO_Files
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.org.telravo.www

Public Class REZ_ResoutceRezervacija
    ''' <summary>
    ''' Primary key of the reservation; Refresh, Delete and GetDocumentPath all work from it, and
    ''' Insert overwrites it with the key the data layer returns.
    ''' </summary>
    Public ID As Integer
    Public KOR_ID As Integer
    Public COMPANY_ID As Integer
    Public COMPANY As String
    Public CONTACT As String
    ''' <summary>
    ''' Guid.Empty here means no contact person is linked; GetPartnerMail, GetMobile and GetSMS_TXT
    ''' then fall back to, or work only with, the company data.
    ''' </summary>
    Public CONTACT_ID As Guid
    Public DATUM_START As DateTime
    Public DATUM_STOP As DateTime
    Public NASLOV As String
    Public LOKACIJA As String
    Public OPIS As String
    Public IS_ALL_DAY_EVENT As Boolean
    Public IS_REMINDER As Boolean
    Public DATUM_PODSJETNIK As DateTime
    Public DATUM_IZMJENJEN As DateTime
    Public DATUM_KREIRAN As DateTime
    Public KOR_ID_KREIRAO As Integer
    Public KORISNIK_KREIRAO As String
    Public KOR_ID_DODJELJEN As Integer
    Public KORISNIK_DODJELJEN As String
    Public RESOURCE_NAZIV As String
    Public RESOURCE_ID As Integer
    Public AKCIJA As String
    Public KorisnikPromjenio As String
    Public KORESPODENCIJA As String
    Public KORESPODENCIJA_ID As Guid
    Public STATUS_NAZIV As String
    Public STATUS_ID As Integer
    ''' <summary>
    ''' Raw colour value from RRS_HEADER_COLOR; -1 is treated as no colour, and in that case SetRow
    ''' leaves STATUS_COLOR unchanged.
    ''' </summary>
    Public STATUS_COLOR_INT As Integer
    Public STATUS_COLOR As Color
    Public BROJ_ODRASLIH As Integer
    Public BROJ_DJECE As Integer
    Public NP_ID As Integer
    Public NP_NAZIV As String
    Public CIJENA_MP As Double
    Public KARTICA_BROJ As String
    Public KARTICA_KONTROLNI_BROJ As String
    Public KARTICA_VALJANOST As DateTime

    ''' <summary>
    ''' Reservation header table as returned by Refresh; it is only replaced when the first result
    ''' table has at least one row.
    ''' </summary>
    Public DT_ZAGLAVLJE As DataTable
    Public DT_ARTIKLI As DataTable
    Public DT_IMPUTS As DataTable
    Public DT_GUESTS As DataTable
    Public dtDocumentCounts As DataTable

    Public NALOG_ID As Integer
    Public NALOG_LABEL As String

    Public BILL_ID As Integer
    Public BILL_LABEL As String

    Public UPIT_LABEL As String
    Public UPIT_ID As Guid

    Public MEM_ID As Integer
    Public MEM_IDENTIFICATION As String

    ''' <summary>
    ''' Ordinary public field filled by SetRow from the RR_RADNISATI_ID column.
    ''' </summary>
    Public RR_RADNISATI_ID As Integer

    ''' <summary>
    ''' Carries a type code together with both an integer and a Guid identifier; the constructor
    ''' only copies the three values.
    ''' </summary>
    Public Structure ReservationInfo
        Public TIP_ID As Integer
        Public ID_INT As Integer
        Public ID_GUID As Guid

        Public Sub New(iTipID As Integer, iID As Integer, gID As Guid)
            TIP_ID = iTipID
            ID_INT = iID
            ID_GUID = gID
        End Sub
    End Structure

    ''' <summary>
    ''' ID must be assigned before Refresh because Refresh loads the record by ID; if no result
    ''' table comes back, the constructor throws.
    ''' </summary>
    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub

    ''' <summary>
    ''' Leaves every field at its default, ready to be filled by the caller and passed to Insert.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(oRow As DataRow)
        SetRow(oRow)
    End Sub

    Public Sub New(oRow As UltraGridRow)
        SetRow(oRow)
    End Sub

    ''' <summary>
    ''' oRow is untyped, so the same mapping serves both DataRow and UltraGridRow, with each lookup
    ''' going through mod_Global.GetValue or GetStringValue and an implicit conversion to the
    ''' field's type. RR_ columns belong to the reservation itself; the others are joined names and
    ''' labels for the user, status, resource, payment, order, bill, member and inquiry.
    ''' </summary>
    Public Sub SetRow(oRow)
        Try
            ID = mod_Global.GetValue(oRow, "RR_ID")
            KOR_ID = mod_Global.GetValue(oRow, "RR_KOR_ID")
            COMPANY_ID = mod_Global.GetValue(oRow, "RR_COMPANY_ID")
            COMPANY = mod_Global.GetStringValue(oRow, "CompanyName")
            LOKACIJA = mod_Global.GetValue(oRow, "RR_LOKACIJA")
            NASLOV = mod_Global.GetValue(oRow, "RR_NASLOV")
            OPIS = mod_Global.GetValue(oRow, "RR_OPIS")
            DATUM_START = mod_Global.GetValue(oRow, "RR_DATUM_START")
            DATUM_STOP = mod_Global.GetValue(oRow, "RR_DATUM_STOP")
            IS_ALL_DAY_EVENT = mod_Global.GetValue(oRow, "RR_IS_ALL_DAY_EVENT")
            IS_REMINDER = mod_Global.GetValue(oRow, "RR_IS_REMINDER")
            DATUM_PODSJETNIK = mod_Global.GetValue(oRow, "RR_DATUM_PODSJETNIK")
            DATUM_IZMJENJEN = mod_Global.GetValue(oRow, "RR_DATUM_IZMJENJEN")
            DATUM_KREIRAN = mod_Global.GetValue(oRow, "RR_DATUM_KREIRAN")
            KOR_ID_KREIRAO = mod_Global.GetValue(oRow, "RR_KOR_ID_KREIRAO")
            KORISNIK_KREIRAO = mod_Global.GetValue(oRow, "KORISNIK_KREIRAO")
            CONTACT = mod_Global.GetStringValue(oRow, "Kontakt")
            CONTACT_ID = mod_Global.GetValue(oRow, "RR_CONTACT_ID")
            KOR_ID_DODJELJEN = mod_Global.GetValue(oRow, "RR_KOR_ID_DODJELJEN")
            KORISNIK_DODJELJEN = mod_Global.GetValue(oRow, "KORISNIK_DODJELJEN")
            KORESPODENCIJA_ID = mod_Global.GetValue(oRow, "RR_NOTE_ID")
            KORESPODENCIJA = mod_Global.GetValue(oRow, "NOT_SUBJECT")
            AKCIJA = mod_Global.GetValue(oRow, "RR_ACTIVITY")
            KorisnikPromjenio = mod_Global.GetValue(oRow, "KorisnikPromjenio")
            RESOURCE_NAZIV = mod_Global.GetValue(oRow, "RES_NAZIV")
            RESOURCE_ID = mod_Global.GetValue(oRow, "RR_RES_ID")
            STATUS_NAZIV = mod_Global.GetValue(oRow, "RRS_NAME")
            STATUS_ID = mod_Global.GetValue(oRow, "RR_RS_ID")
            STATUS_COLOR_INT = mod_Global.GetValue(oRow, "RRS_HEADER_COLOR")
            BROJ_ODRASLIH = mod_Global.GetValue(oRow, "RR_BROJ_ODRASLIH")
            BROJ_DJECE = mod_Global.GetValue(oRow, "RR_BROJ_DJECE")
            NP_ID = mod_Global.GetValue(oRow, "RR_NP_ID")
            NP_NAZIV = mod_Global.GetValue(oRow, "PAY_NAME")

            CIJENA_MP = mod_Global.GetValue(oRow, "RR_CIJENA_MP")
            KARTICA_BROJ = mod_Global.GetValue(oRow, "RR_KARTICA_BROJ")
            KARTICA_KONTROLNI_BROJ = mod_Global.GetValue(oRow, "RR_KARTICA_KONTROLNI_BROJ")
            KARTICA_VALJANOST = mod_Global.GetValue(oRow, "RR_KARTICA_VALJANOST")

            NALOG_ID = mod_Global.GetValue(oRow, "SN_ID")
            NALOG_LABEL = mod_Global.GetValue(oRow, "SN_LABEL")

            BILL_ID = mod_Global.GetValue(oRow, "BL_ID")
            BILL_LABEL = mod_Global.GetValue(oRow, "BL_LABEL")

            MEM_ID = mod_Global.GetValue(oRow, "MEM_ID")
            MEM_IDENTIFICATION = mod_Global.GetValue(oRow, "MEM_IDENTIFICATION")

            UPIT_ID = mod_Global.GetValue(oRow, "RR_UPIT_ID")
            UPIT_LABEL = mod_Global.GetValue(oRow, "NOT_LABEL")

            RR_RADNISATI_ID = mod_Global.GetValue(oRow, "RR_RADNISATI_ID")

            ' Color.FromArgb reads the integer as 32-bit ARGB; for example -65536 is 0xFFFF0000,
            ' which gives alpha 255, red 255, green 0 and blue 0, an opaque red.
            If STATUS_COLOR_INT <> -1 Then
                STATUS_COLOR = Color.FromArgb(STATUS_COLOR_INT)
            End If
        Catch ex As Exception
            ' The rethrown exception carries the original message and the original exception's
            ' inner exception, but not the original exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns TELRAVO_PATH\RESERVATIONS\&lt;ID&gt;; for example, a base of D:\Docs and ID 42 give
    ''' D:\Docs\RESERVATIONS\42. It returns "" when the base setting is blank or the base folder is
    ''' missing. The base folder is never created, only the reservation subfolder.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim sDocPath As String = ""
        Try
            ' An all-whitespace setting counts as blank, so sDocPath stays "" and the function
            ' returns "".
            If G_Postavke_DB.TELRAVO_PATH.Trim <> "" Then
                sDocPath = G_Postavke_DB.TELRAVO_PATH.Trim
            End If

            If sDocPath <> "" Then

                If Not DirectoryExists(sDocPath) Then
                    Return ""
                Else
                    ' Both spellings of the base path end up with one separator; for example
                    ' D:\Docs\ with ID 42 also gives D:\Docs\RESERVATIONS\42.
                    If Not sDocPath.EndsWith("\") Then
                        sDocPath += "\RESERVATIONS\"
                    Else : sDocPath += "RESERVATIONS\"
                    End If

                    sDocPath += Me.ID.ToString

                    'ako nema foldera, treba ga kreirati
                    If Not DirectoryExists(sDocPath) Then
                        Dim struct = CreateDirectory(sDocPath)
                        ' CreateDirectory reports failure through an iCodeID of -1 rather than by
                        ' throwing, and in that case no path is returned.
                        If struct.iCodeID = -1 Then
                            Return ""
                        End If
                    End If

                    Return sDocPath

                End If

            End If
        Catch ex As Exception
            ' On an exception the message is shown, and the path as built up to that point is
            ' returned.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return sDocPath
    End Function

    Public Function GetReservationData() As String
        Dim sSMS_Text As String = ""
        Try
            ' Builds a bilingual text with one CRLF-separated line each for arrival, departure and
            ' room; if anything throws, the lines gathered so far are returned.
            sSMS_Text = "Dolazak | Arrival: " & Mod_Main.DateToString(DATUM_START, False)
            sSMS_Text += vbCrLf & "Odlazak | Departure: " & Mod_Main.DateToString(DATUM_STOP, False)

            Dim iBrojNocenja As Integer = (DATUM_STOP - DATUM_START).Days

            sSMS_Text += vbCrLf & "Soba | Room: " & RESOURCE_NAZIV
        Catch ex As Exception
        End Try

        Return sSMS_Text
    End Function

    ''' <summary>
    ''' Search order is contact Email, then contact EmailAlternative, then company EMAIL. A contact
    ''' with neither address still falls through to the company, and "" is returned when nothing is
    ''' found or an exception is swallowed.
    ''' </summary>
    Public Function GetPartnerMail() As String
        Dim sMail As String = ""
        Try
            If CONTACT_ID.Equals(Guid.Empty) = False Then
                Dim oC As New BASE_Contact(CONTACT_ID)
                If oC.Email <> "" Then
                    Return oC.Email
                ElseIf oC.EmailAlternative <> "" Then
                    Return oC.EmailAlternative
                End If
            End If

            If COMPANY_ID <> 0 Then
                Dim oC As New BASE_Company(COMPANY_ID, "")
                If oC.EMAIL <> "" Then
                    Return oC.EMAIL
                End If
            End If
        Catch ex As Exception

        End Try
        Return sMail
    End Function

    Public Sub Insert()

        Dim odb As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            ' The data layer returns the new key, and Refresh then reloads the stored row so that
            ' joined names and the status colour are filled in.
            ID = odb.RESOURCES_REZERVACIJE_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim odb As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            odb.RESOURCES_REZERVACIJE_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Does not reload, so STATUS_NAZIV and STATUS_COLOR keep their old values until Refresh is
    ''' called.
    ''' </summary>
    Public Sub UpdateStatus()
        Dim odb As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            odb.RESOURCES_REZERVACIJE_UpdateStatus(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()

        Dim odb As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            ' Deletes by ID only; the object's fields are left as they were.
            odb.RESOURCES_REZERVACIJE_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike GetPartnerMail, there is no fallback: with a contact linked, only the contact's
    ''' numbers are searched, never the company's. Both flags are passed through unchanged to the
    ''' lookup.
    ''' </summary>
    Public Function GetMobile(Optional bWithCountryPrefix As Boolean = False, Optional bOnlyCroatian As Boolean = True) As String
        Try
            Dim sBrojZaVratiti As String
            If CONTACT_ID.Equals(Guid.Empty) Then
                'dohvatiti broj mobitela od firme

                Dim o As New BASE_Company(COMPANY_ID, "")
                Dim hb_MobilePhones = o.GetCompany_MobilePhone(bWithCountryPrefix, bOnlyCroatian)
                ' When no number is found, the user sees an error box and gets "", which the
                ' caller has to treat as no number.
                If hb_MobilePhones.Count = 0 Then
                    MessageBox.Show("Za firmu nije vezan nijedan validni broj mobitela!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return ""
                Else
                    ' Takes the first key of the returned collection as the number to use.
                    sBrojZaVratiti = hb_MobilePhones.Keys.Cast(Of Object)().ElementAt(0)
                End If
            Else
                'dohvatiti broj mobitela od kontakta
                Dim oC As New BASE_Contact(CONTACT_ID)
                Dim hb_MobilePhones = oC.GetContact_MobilePhone(bWithCountryPrefix, bOnlyCroatian)
                If hb_MobilePhones.Count = 0 Then
                    MessageBox.Show("Za kontakt nije vezan nijedan validni broj mobitela!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return ""
                Else
                    sBrojZaVratiti = hb_MobilePhones.Keys.Cast(Of Object)().ElementAt(0)
                End If
            End If
            Return sBrojZaVratiti
        Catch ex As Exception
            ' After the exception message the function reaches its end without a Return, so the
            ' caller receives Nothing.
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    Public Function GetSMS_TXT() As String
        Try
            Dim oPp As FIS_PoslovniProstor
            ' The template comes from the database settings; String.Replace is case-sensitive, so
            ' a macro only matches when it is written exactly in upper case with its brackets.
            Dim sSMS_TXT As String = G_Postavke_DB.SMS_REZERVACIJA
            ' For a company-only reservation only [PARTNER] is filled, with the company name; all
            ' other macros stay in the text as written.
            If CONTACT_ID.Equals(Guid.Empty) Then

                Dim sPartner As String = COMPANY
                Dim sMacro As String = "[PARTNER]"
                If sSMS_TXT.Contains(sMacro) Then
                    sSMS_TXT = sSMS_TXT.Replace(sMacro, sPartner)
                End If
            Else
                Dim sPartner As String = CONTACT

                'partner
                Dim sMacro As String = "[PARTNER]"
                Dim sZamjena As String
                If sSMS_TXT.Contains(sMacro) Then
                    sSMS_TXT = sSMS_TXT.Replace(sMacro, CONTACT)
                End If

                sMacro = "[FIRMA_M]"
                If sSMS_TXT.Contains(sMacro) Then
                    ' oPp is created lazily at most once, the first time one of the three premises
                    ' macros appears, and it is then reused by the other two; when
                    ' SMS_POSL_PROSTOR_ID is 0 or less, the company settings are used instead.
                    If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And oPp Is Nothing Then
                        oPp = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If

                    If oPp Is Nothing Then
                        sZamjena = G_Postavke_DB.COMPANY.CompanyName
                    Else
                        ' An empty premises name falls back to the company name, so the macro
                        ' never remains in the text.
                        If oPp.NAZIV_POSLOVNOG_PROSTORA <> "" Then
                            sZamjena = oPp.NAZIV_POSLOVNOG_PROSTORA
                        Else
                            sZamjena = G_Postavke_DB.COMPANY.CompanyName
                        End If
                    End If

                    sSMS_TXT = sSMS_TXT.Replace(sMacro, sZamjena)
                End If

                sMacro = "[ADRESA_M]"
                If sSMS_TXT.Contains(sMacro) Then
                    If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And oPp Is Nothing Then
                        oPp = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If

                    If oPp Is Nothing Then
                        sZamjena = G_Postavke_DB.COMPANY.ADDRES_STREET
                    Else
                        If oPp.v_adresa_ulica <> "" Then
                            sZamjena = oPp.v_adresa_ulica
                        Else
                            sZamjena = G_Postavke_DB.COMPANY.ADDRES_STREET
                        End If
                    End If

                    sSMS_TXT = sSMS_TXT.Replace(sMacro, sZamjena)
                End If

                sMacro = "[TELEFON_M]"
                If sSMS_TXT.Contains(sMacro) Then
                    If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And oPp Is Nothing Then
                        oPp = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If

                    ' This macro always takes the company phone, whatever premises is configured.
                    sZamjena = G_Postavke_DB.COMPANY.PHONE

                    sSMS_TXT = sSMS_TXT.Replace(sMacro, sZamjena)
                End If

                sMacro = "[DATUM_VRIJEME]"
                If sSMS_TXT.Contains(sMacro) Then
                    ' Fills day.month.year. followed by 24-hour time; for example a start at half
                    ' past two in the afternoon ends in 14:30.
                    sZamjena = DATUM_START.ToString("dd.MM.yyyy. HH:mm")

                    sSMS_TXT = sSMS_TXT.Replace(sMacro, sZamjena)
                End If

                sMacro = "[DATUM]"
                If sSMS_TXT.Contains(sMacro) Then
                    sZamjena = Mod_Main.DateToString(DATUM_START, False)

                    sSMS_TXT = sSMS_TXT.Replace(sMacro, sZamjena)
                End If

                sMacro = "[VRIJEME]"
                If sSMS_TXT.Contains(sMacro) Then
                    ' Only the start time is used, and the stop date never appears in the SMS
                    ' text.
                    sZamjena = DATUM_START.ToString("HH:mm")

                    sSMS_TXT = sSMS_TXT.Replace(sMacro, sZamjena)
                End If


            End If
            Return sSMS_TXT
        Catch ex As Exception

        End Try
    End Function

    Public Function SEND_SMS() As Boolean
        Dim bSend As Boolean = False
        Dim sMobile As String
        Dim sText As String = GetSMS_TXT()

        ' When the text is empty, nothing is sent and False is returned without any message.
        If sText <> "" Then
            Dim sPosiljatelj As String
            Try
                Dim oSMS As New org.telravo.www.TelravoLic
                Dim [oR] As New Struct_Result

                ' The password check comes before the phone lookup, so a missing password stops
                ' the send before any contact or company is loaded.
                If G_Postavke_DB.SMS_PASSWORD = "" Then
                    MessageBox.Show("Nije postavljena šifra SMS-a", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                sMobile = GetMobile()

                sPosiljatelj = Trim(sPosiljatelj) & " - REZERVACIJA"

                ' A new Guid string is generated on every call, so each attempt goes to the
                ' service as a separate request, tagged with this reservation's ID.
                [oR] = oSMS.Telravo_SMS_Insert(G_Postavke_DB.COMPANY.OIB, G_Postavke_DB.SMS_PASSWORD, var_licence_structure.serial_number, sMobile, sText, 1, Me.ID, Guid.NewGuid.ToString, G_Postavke_LOCAL.SMS_POSL_PROSTOR, sPosiljatelj)

                Dim sMsg As String = [oR].INFO_VALID.ToString
                ' Only a result of 777 marks the SMS as sent; 1 and 2 show a message and return
                ' False, and any other value returns False with no message.
                If [oR].INFO_VALID = 1 Then
                    'Nepoznati korisnik!!
                    MessageBox.Show("Nepoznati korisnik!!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    bSend = False
                ElseIf [oR].INFO_VALID = 2 Then
                    'vratio je "2" neka druga greška (detalji nepoznati)
                    bSend = False
                    MessageBox.Show("Nepoznata greška!!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf [oR].INFO_VALID = 777 Then
                    bSend = True
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        Return bSend
    End Function

    ''' <summary>
    ''' Result tables are read by position: 0 is the header, 1 the items and 2 the guests. An empty
    ''' header table leaves all fields unchanged without an error.
    ''' </summary>
    Public Sub Refresh()
        Dim odb As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            Dim ds = odb.RESOURCES_REZERVACIJE_GetByID(ID)
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    DT_ZAGLAVLJE = ds.Tables(0)
                    SetRow(ds.Tables(0).Rows(0))
                End If
                If ds.Tables.Count > 1 Then
                    DT_ARTIKLI = ds.Tables(1)
                End If
                If ds.Tables.Count > 2 Then
                    'OVO SE ZVALO DT_IMPUTS SAD SAM PRIREDIO DA VALJA SVUGDJE
                    DT_GUESTS = ds.Tables(2)
                End If
            Else
                ' Raised only when the data layer returns no tables at all.
                Throw New Exception("Ne postoji!!")
            End If
        Catch ex As Exception
            ' The full exception, including its stack trace, is written to the error log before
            ' the message is rethrown to the caller.
            mod_Log.ErrorFileWrite(ex.ToString)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

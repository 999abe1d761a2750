' Helpers for turning caught exceptions into user messages, and for converting dates, numbers and
' database values between forms. Callers pass a caught exception's message to
' SHOW_EXCEPTION_MESSAGE. It translates the message through GetErrorMessage, which matches
' database constraint names and connection failures to Croatian texts, and shows the result in an
' error box. The date functions share one convention: Date's year-1 default stands for "no date".
' DateFromString returns it for unreadable text, and DateToString prints it as empty. The
' functions keep no shared state and need no call order, apart from SHOW_EXCEPTION_MESSAGE always
' going through GetErrorMessage.
Imports System.Globalization

''' <summary>
''' Messages, dates and small helpers that every module calls as Mod_Main.X. SHOW_EXCEPTION_MESSAGE,
''' GetErrorMessage, the date helpers and Check_DBNULL came here from MERLIN's mod_Functions, which
''' now uses them from here. ShowPrecaci is in Mod_Main.Precaci.vb.
''' </summary>
Partial Public Module Mod_Main
    'Message box
    Public Sub SHOW_EXCEPTION_MESSAGE(ByVal sMessage As String)
        ' Shows the translated text from GetErrorMessage, or nothing when the translation is
        ' blank.
        Try
            Dim sMessageToShow As String = ""
            ' A Nothing message makes GetErrorMessage throw, and the Catch below then shows that
            ' exception's own text instead of a translation.
            sMessageToShow = GetErrorMessage(sMessage)
            ' Only a blank translation is suppressed. The "Object reference" branch of
            ' GetErrorMessage returns "", so null-reference failures reported through here show no
            ' box at all.
            If Not sMessageToShow.Trim = "" Then
                MessageBox.Show(sMessageToShow, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' This text is not passed through GetErrorMessage again, so it is shown untranslated.
            ' Examples are the null-reference text for a Nothing input, or the Substring failure
            ' from the FK_ fallback.
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a raw exception message to a user-facing text by substring search. The first matching
    ''' branch wins, so a more specific constraint name must stay above any name it contains.
    ''' Unmatched messages are returned unchanged, and a Nothing input throws.
    ''' </summary>
    Public Function GetErrorMessage(ByVal sInputErr As String) As String
        ' Matching is case-sensitive substring search, so "Transport" with a capital letter would
        ' not match this branch. Connection failures are tested first, so they win over any
        ' constraint name appearing in the same text.
        If sInputErr.IndexOf("transport") > -1 Or sInputErr.IndexOf("establishing a connection") > -1 Then
            Return "Nedostupna veza na bazu podataka!"
        ElseIf sInputErr.IndexOf("Invalid credentials") > -1 Then
            Return "Nevaljale postavke Gmail računa!"
        ElseIf sInputErr.IndexOf("Object reference not set to an instance of an object") > -1 Then
            ' Returning "" rather than the raw text is what tells SHOW_EXCEPTION_MESSAGE to stay
            ' silent.
            Return ""
        ElseIf sInputErr.LastIndexOf("UNIQUE_USER_NAME") > 0 Then
            Return "Korisnik pod istim korisničkim imenom već postoju u sustavu!"
        ElseIf sInputErr.LastIndexOf("FK_PROMJENE_CIJENA_STAVKE_SKL_DOK_STAVKE") > 0 Then
            Return "Dokument je vezan za dokument zapisnika o promjeni cijena!"
        ElseIf sInputErr.LastIndexOf("FK_RESOURCES_REZERVACIJE_RESOURCES") > 0 Then
            Return "Nije dozvoljeno brisanje resursa jer je za resurs napravljena rezervacija!"
        ElseIf sInputErr.LastIndexOf("UC_RESOURCE_NAME") > 0 Then
            Return "Već postoji resurs pod odabranim nazivom!"
        ElseIf sInputErr.LastIndexOf("UC_RT_NAZIV") > 0 Then
            Return "Već postoji tip resursa pod odabranim nazivom!"
        ElseIf sInputErr.LastIndexOf("FK_RESOURCES_RESOURCE_TYPES") > 0 Then
            Return "Odabrani tip resursa je vezan za resurs!"
        ElseIf sInputErr.LastIndexOf("UC_NU_PP_NAME") > 0 Then
            Return "U poslovnom prostoru već postoji naplatni uređaj s istom oznakom!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_NAPLATNI_UREDJAJI") > 0 Then
            Return "Nije dozvoljeno brisanje naplatnog uređaja jer su na istom već izdani računi!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_SKLADISTA") > 0 Then
            Return "Nije dozvoljeno brisanje skladišta jer su na istom već izdani računi!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_NAPLATNI_UREDJAJI") > 0 Then
            Return "Nije dozvoljeno brisanje naplatnog uređaja jer su na istom već izdani računi!"
        ElseIf sInputErr.LastIndexOf("FK_NAPLATNI_UREDJAJI_POSLOVNI_PROSTOR") > 0 Then
            Return "Nije dozvoljeno brisanje poslovnog prostora za kojeg su vezani naplatni uređaji!"
        ElseIf sInputErr.LastIndexOf("FK_HISTOTY_POSLOVNI_PROSTOR_POSLOVNI_PROSTOR") > 0 Then
            Return "Nije dozvoljeno brisanje prethodno prijavljenog poslovnog prostora!"
        ElseIf sInputErr.IndexOf("FK_SKL_DOK_ZAGLAVLJE_SERVISNI_NALOZI") > -1 Then
            Return "Brisanje NIJE moguće jer je prodajni nalog povezan sa skladišnim dokumentom!"
        ElseIf sInputErr.IndexOf("FK_SKL_DOK_ZAGLAVLJE_SKLADISTA") > -1 Then
            Return "Brisanje NIJE moguće jer su za odabrano skladište vezani skladišni dokumenti!"
        ElseIf sInputErr.IndexOf("FK_SKL_DOK_ZAGLAVLJE_SKLADISTA2") > -1 Then
            Return "Brisanje NIJE moguće jer su za odabrano skladište vezani skladišni dokumenti!"
        ElseIf sInputErr.LastIndexOf("UC_SERVISNINALOZI_VRSTA_NAME") > 0 Then
            Return "Već postoji vrsta s istim nazivom!"
        ElseIf sInputErr.LastIndexOf("UC_SERVISNINALOZI_STATUS_NAME") > 0 Then
            Return "Već postoji status s istim nazivom!"
        ElseIf sInputErr.IndexOf("FK_SERVISNI_NALOZI_CONTACTS") > -1 Then
            Return "Brisanje NIJE moguće jer je kontakt pridodjeljen servisnom nalogu!"
        ElseIf sInputErr.IndexOf("FK_SERVISNI_NALOZI_SERVISNINALOZI_STATUS") > -1 Then
            Return "Brisanje NIJE moguće jer je status pridodijeljen servisnom nalogu!"
        ElseIf sInputErr.IndexOf("FK_SERVISNI_NALOZI_SERVISNINALOZI_VRSTA") > -1 Then
            Return "Brisanje NIJE moguće jer je vrsta pridodijeljena servisnom nalogu!"
        ElseIf sInputErr.IndexOf("FK_SERVISNI_NALOZI_USERS") > -1 Then
            Return "Brisanje NIJE moguće jer je kontakt pridodijeljen servisnom nalogu!"
        ElseIf sInputErr.IndexOf("FK_SERVISNINALOZI_ARTICALS_ARTIKLI") > -1 Then
            Return "Brisanje NIJE moguće jer je artikal pridodijeljen servisnom nalogu!"
        ElseIf sInputErr.IndexOf("FK_SERVISNINALOZI_ARTICALS_TAXES") > -1 Then
            Return "Brisanje NIJE moguće jer je porez pridodijeljen servisnom nalogu!"
        ElseIf sInputErr.IndexOf("FK_BILLS_SERVISNI_NALOZI") > -1 Then
            Return "Brisanje NIJE moguće jer je račun pridodijeljen servisnom nalogu!"
        ElseIf sInputErr.IndexOf("FK_OFFERS_SERVISNI_NALOZI") > -1 Then
            Return "Brisanje NIJE moguće jer je ponuda pridodijeljena servisnom nalogu!"
        ElseIf sInputErr.IndexOf("idx_VZ_REGISTRACIJA_notnull") > -1 Then
            Return "Vozilo s danom registracijom već je uneseno!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGN_USERS_CAMPAIGNS") > -1 Then
            Return "Brisanje NIJE moguće jer je kampanja ima dodijeljene korisnike za administraciju!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGN_USERS_USERS") > -1 Then
            Return "Brisanje NIJE moguće jer je korisnik među korisnicma za administraciju kampanje!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGNS_CAMPAIGNS") > -1 Then
            Return "Brisanje NIJE moguće jer je status dodijeljen kampanji!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGNS_USERS") > -1 Then
            Return "Brisanje NIJE moguće jer je korisnik odgovorni korisnik kampanje!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGNS_CONTACTS_CAMPAIGN_STATUSES") > -1 Then
            Return "Brisanje NIJE moguće jer je status dodijeljen kontaktima kampanje!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGNS_CONTACTS_CAMPAIGNS") > -1 Then
            Return "Brisanje NIJE moguće jer su kampanji dodijeljeni kontakti kampanje!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGNS_CONTACTS_COMPANY") > -1 Then
            Return "Brisanje NIJE moguće jer je firma dodijeljena kao kontakt kampanje!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGNS_CONTACTS_CONTACTS") > -1 Then
            Return "Brisanje NIJE moguće jer je kontakt dodijeljen kao kontakt kampanje!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_TASK_EXPENSES_PAYMENT_TYPES") > -1 Then
            Return "Brisanje NIJE moguće jer su je način plaćanja vezan za projektni rashod!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_TASK_INCOME_PAYMENT_TYPES") > -1 Then
            Return "Brisanje NIJE moguće jer su je način plaćanja vezan za projektni prihod!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_PHASES_PROJECTS") > -1 Then
            Return "Brisanje NIJE moguće jer su za projekt vezane faze projekta!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_TASK_USERS_PROJECT_TASKS") > -1 Then
            Return "Brisanje NIJE moguće jer su nzadatku pridodijeljeni ljutski resursi!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_JOURNAL_PROJECT_TASKS") > -1 Then
            Return "Brisanje NIJE moguće jer je zadatak vezan za dnevnik rada!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_JOURNAL_USERS") > -1 Then
            Return "Brisanje NIJE moguće jer je korisnik vezan za dnevnik rada!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_TASKS_PROJECT_PHASES") > -1 Then
            Return "Brisanje NIJE moguće jer je faza dodijeljena projektnom zadatku!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_TASKS_PROJECTS") > -1 Then
            Return "Brisanje NIJE moguće jer su projektu dodijeljeni zadaci!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_TASKS_USERS") > -1 Then
            Return "Brisanje NIJE moguće jer je korisnik postavljen za odgovornog korisnika za projektni zadatak!"
        ElseIf sInputErr.IndexOf("FK_PROJECTS_COMPANY") > -1 Then
            Return "Brisanje NIJE moguće jer je firma kostavljena kao naručitelj projekta!"
        ElseIf sInputErr.IndexOf("FK_PROJECTS_USERS") > -1 Then
            Return "Brisanje NIJE moguće jer je korisnik postavljen za odgovornog korisnika projekta!"
        ElseIf sInputErr.IndexOf("FK_DRZAVE_VALUTE") > -1 Then
            Return "Brisanje NIJE moguće jer je valuta pridjeljena državi!"
        ElseIf sInputErr.IndexOf("FK_PUTNI_NALOG_AKONTACIJE_PUTNI_NALOZI") > -1 Then
            Return "Brisanje NIJE moguće jer su putnom nalogu dodijeljene akontacije!"
        ElseIf sInputErr.IndexOf("FK_PUTNI_NALOG_TROSKOVI_PUTNI_NALOZI") > -1 Then
            Return "Brisanje NIJE moguće jer su za putnom nalogu dodijeljeni troškovi!"
        ElseIf sInputErr.LastIndexOf("FK_PUTNI_NALOZI_COMPANY") > 0 Then
            Return "Brisanje NIJE moguće jer je firma vezana za putni nalog / lokov ožnju!"
        ElseIf sInputErr.LastIndexOf("FK_BILL_A[FK_PUTNI_NALOZI_CONTACTS]RTICALS_ARTIKLI") > 0 Then
            Return "Brisanje NIJE moguće jer je kontakt osoba vezana za putni nalog / loko vožnju!"
        ElseIf sInputErr.LastIndexOf("FK_PUTNI_NALOZI_RESOURCES") > 0 Then
            Return "Brisanje NIJE moguće jer je vozilo vezano za putni nalog / loko vožnju!"
        ElseIf sInputErr.LastIndexOf("FK_PUTNI_NALOZI_USERS") > 0 Then
            Return "Brisanje NIJE moguće jer je korisnik vezan za putni nalog / loko vožnju!"
        ElseIf sInputErr.LastIndexOf("UC_SO_LABEL") > 0 Then
            Return "Već postoji prodajni nalog s istim brojem!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_OFFER") > 0 Then
            Return "Brisanje NIJE moguće jer je ponuda vezana za račun!"
        ElseIf sInputErr.LastIndexOf("FK_SELLER_ORDERS_OFFERS") > 0 Then
            Return "Brisanje NIJE moguće jer je ponuda vezana za prodajni nalog!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_TAXES") > 0 Then
            Return "Brisanje NIJE moguće jer je porez vezan za avans!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_USERS1") > 0 Then
            Return "Brisanje NIJE moguće jer je korisnik fakturirao račun!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_USERS") > 0 Then
            Return "Brisanje NIJE moguće jer je korisnik kreator računa!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_CONTACTS") > 0 Then
            Return "Brisanje NIJE moguće jer je kontakt vezana uz račun!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_SELLER_ORDERS") > 0 Then
            Return "Brisanje NIJE moguće jer je za prodajni nalog vezan račun!"
        ElseIf sInputErr.LastIndexOf("FK_BILLS_COMPANY") > 0 Then
            Return "Brisanje NIJE moguće jer je firma vezana uz račun !"
        ElseIf sInputErr.LastIndexOf("FK_ZATVARANJA_TRANSACTIONS") > 0 Then
            Return "Brisanje NIJE moguće jer su za transakciju vezana zatvaranja!"
        ElseIf sInputErr.LastIndexOf("FK_ZATVARANJA_BILLS1") > 0 Then
            Return "Brisanje NIJE moguće jer su za račun vezana plaćanja!"
        ElseIf sInputErr.LastIndexOf("FK_ZATVARANJA_BILLS") > 0 Then
            Return "Brisanje NIJE moguće jer su za račun vezana plaćanja!"
        ElseIf sInputErr.LastIndexOf("FK_ZATVARANJA_BILLS1") > 0 Then
            Return "Brisanje NIJE moguće jer su za račun vezana plaćanja!"
        ElseIf sInputErr.LastIndexOf("FK_SELLERORDER_ARTICALS_ARTIKLI") > 0 Then
            Return "Brisanje NIJE moguće jer se artikal nalazi u prodajnom nalogu!"
        ElseIf sInputErr.LastIndexOf("UC_NAME") > 0 Then
            Return "Već postoji artikal s istim nazivom!"
        ElseIf sInputErr.LastIndexOf("UC_SIFRA") > 0 Then
            Return "Već postoji artikal s istom šifrom!"
        ElseIf sInputErr.LastIndexOf("idx_ART_BAR_KOD_notnull") > 0 Then
            Return "Već postoji artikal s istim barkodom!"
        ElseIf sInputErr.LastIndexOf("FK_BILL_ARTICALS_ARTIKLI") > 0 Then
            Return "Brisanje NIJE moguće jer se artikal nalazi u računu!"
        ElseIf sInputErr.LastIndexOf("FK_SELLERORDER_ARTICALS_ARTIKLI") > 0 Then
            Return "Brisanje NIJE moguće jer se artikal nalazi u prodajnom nalogu!"
        ElseIf sInputErr.LastIndexOf("FK_ARTIKLI_ARTIKAL_GRUPE") > 0 Then
            Return "Brisanje NIJE moguće jer je grupa pridodijeljena artiklu!"
        ElseIf sInputErr.LastIndexOf("FK_USERS_ORGANISATION_UNITS") > 0 Then
            Return "Brisanje NIJE moguće jer je organizacijska jedinica pridodijeljena korisniku!"
        ElseIf sInputErr.LastIndexOf("FK_USERS_OCUPATIONS") > 0 Then
            Return "Brisanje NIJE moguće jer je zanimanje pridodijeljeno korisniku!"
        ElseIf sInputErr.LastIndexOf("UC_OCP_NAME") > 0 Then
            Return "Već postoji ZANIMANJE s istim nazivom!"
        ElseIf sInputErr.LastIndexOf("UC_OU_NAME") > 0 Then
            Return "Već postoji organizacijska jedinica s istim nazivom!"
        ElseIf sInputErr.LastIndexOf("UQ__BUSINESS_NAME") > 0 Then
            Return "Već postoji grupa s istim nazivom!"
        ElseIf sInputErr.LastIndexOf("FK_COMPANY_BUSSINES_BUSSINESS") > 0 Then
            Return "Brisanje NIJE moguće jer je firma pridodijeljena grupi!"
        ElseIf sInputErr.LastIndexOf("UC_PAY_NAME") > 0 Then
            Return "Već postoji način plaćanja s istim nazivom!"
        ElseIf sInputErr.LastIndexOf("FK_ZADACI_NOTES") > 0 Then
            Return "Brisanje NIJE moguće jer je koresponencija vezana za zadatak!"
        ElseIf sInputErr.LastIndexOf("FK_ZADACI_USERS") > 0 Then
            Return "Brisanje NIJE moguće jer je korisnik vezan za zadatak!"
        ElseIf sInputErr.LastIndexOf("FK_ZADACI_NOTES") > 0 Then
            Return "Brisanje NIJE moguće jer je koresponencija vezana za zadatak!"
        ElseIf sInputErr.LastIndexOf("FK_NOTES_USERS") > 0 Then
            Return "Brisanje NIJE moguće jer je za korisnik vezan za koresponenciju!"
        ElseIf sInputErr.LastIndexOf("FK_NOTES_COMPANY") > 0 Then
            Return "Brisanje NIJE moguće jer je za firmu vezana koresponencija!"
        ElseIf sInputErr.LastIndexOf("FK_NOTES_CONTACT") > 0 Then
            Return "Brisanje NIJE moguće jer je za kontakt vezana koresponencija!"
        ElseIf sInputErr.LastIndexOf("FK_CONTACT_BUSSINES_CONTACTS") > 0 Then
            Return "Brisanje NIJE moguće jer je kontakt pridodijeljen grupi!"
        ElseIf sInputErr.LastIndexOf("UC_COMPANY_NAME") > 0 Then
            Return "Već postoji firma s istim imenom!"
        ElseIf sInputErr.IndexOf("FK_BILLS_SELLER_ORDERS") > -1 Then
            Return "Brisanje NIJE moguće jer su za prodajnoi nalog vezani računi!"
        ElseIf sInputErr.IndexOf("FK_SELLER_ORDERS_SELLERORDER_STATUSES") > -1 Then
            Return "Brisanje NIJE moguće jer je status pridjeljen prodajnom nalogu!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_TASKS_PROJECTS") > -1 Then
            Return "Brisanje NIJE moguće jer je postoji zadatak pridjeljen projektu!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_TASKS_PROJECT_PHASES") > -1 Then
            Return "Brisanje NIJE moguće jer je postoji zadatak pridjeljen fazi!"
        ElseIf sInputErr.IndexOf("FK_PROJECT_PHASES_PROJECTS") > -1 Then
            Return "Brisanje NIJE moguće jer je postoje faze vezane za projekt!"
        ElseIf sInputErr.IndexOf("uq_name_familyname") > -1 Then
            Return "Kontakt pod istim imenom i prezimenom već postojiu bazi!"
        ElseIf sInputErr.IndexOf("FK_CONTACTS_USERS_CONTACTS") > -1 Then
            Return "Kontakt je pridjeljen jednom od korisnika!"
        ElseIf sInputErr.IndexOf("FK_CONTACTS_USERS_USERS") > -1 Then
            Return "Zbog konzistentnosti baze nije dozvoljeno brisanje korisnika!" & vbCrLf & "Postoje kontakti koji su vezani za korisnika!"
        ElseIf sInputErr.ToString.IndexOf("FK_ACCOUNTS_TEAMS") > -1 Then
            Return "Zbog konzistentnosti baze nije dozvoljeno brisanje tima!" & vbCrLf & "Postoje računi koji su vezani za tim!"
        ElseIf sInputErr.LastIndexOf("UQ_artikal_sifra") > 0 Then
            Return "Već postoji artikal s danom šifrom!"
        ElseIf sInputErr.LastIndexOf("UQ__CAMPAIGNS__NAME") > 0 Then
            Return "Već postoji kampanja s danim imenom!"
        ElseIf sInputErr.IndexOf("FK_CAMPAIGNS_CONTACTS_CAMPAIGNS") > -1 Then
            Return "Brisanje NIJE moguće jer su kampanji pridodijeljene kontakt osobe!"
        ElseIf sInputErr.IndexOf("FK_CONTACTS_COMPANY") > -1 Then
            Return "Brisanje NIJE moguće jer je firmi pridodijeljena kontakt osoba!"
        ElseIf sInputErr.IndexOf("FK_COMPANY_COMPANY") > -1 Then
            Return "Brisanje NIJE moguće jer je firmi pridodijeljena podružnica!"
        ElseIf sInputErr.IndexOf("FK_ACCOUNTS_COMPANY") > -1 Then
            Return "Brisanje NIJE moguće jer je firmi pridodijeljen račun!"
        ElseIf sInputErr.IndexOf("FK_CONTACTS_COMPANY") > -1 Then
            Return "Brisanje NIJE moguće jer je firmi pridodijeljena kontakt osoba!"
        ElseIf sInputErr.LastIndexOf("UQ__COMPANY__MB") > 0 Then
            Return "Već postoji firma sa danim matičnim brojem!"
        ElseIf sInputErr.LastIndexOf("UQ__COMPANY__CompanyName") > 0 Then
            Return "Već postoji firma sa danim imenom!"
        ElseIf sInputErr.LastIndexOf("UQ__COMPANY__ACC") > 0 Then
            Return "Već postoji firma sa danim brojem računa!"
        ElseIf sInputErr.LastIndexOf("UQ__MATERIALS__SIFRA") > 0 Then
            Return "Već postoji materijal sa danom šifrom!"
        ElseIf sInputErr.LastIndexOf("UQ__MATERIALS__MATERIAL_NAME") > 0 Then
            Return "Već postoji materijal pod istim nazivom!"
        ElseIf sInputErr.IndexOf("FK_") > -1 Then
            ' The first "FK_" in the message is used, so if the text contains several, the
            ' earliest one is quoted.
            Dim iStart As Integer = sInputErr.IndexOf("FK_")
            Dim iEnd As Integer = sInputErr.IndexOf(" ", iStart)
            ' The name is taken from "FK_" up to the next space, minus its last two characters.
            ' For a message containing constraint "FK_A_B". The conflict..., the cut is FK_A_B".
            ' and dropping two characters leaves FK_A_B. If no space follows the name, iEnd is -1
            ' and Substring throws.
            Dim sFKGreska As String = sInputErr.Substring(iStart, (iEnd - iStart - 2))
            ' The result reads "Akcija NIJE moguća zbog narušavanja konzistentnosti baze (FK_A_B)
            ' !" for a constraint FK_A_B.
            Return "Akcija NIJE moguća zbog narušavanja konzistentnosti baze (" & sFKGreska & ") !"
        Else
            ' Unique-key or other names not listed above fall through here, and the user sees the
            ' server's raw text.
            Return sInputErr
        End If
    End Function
    ''' <summary>
    ''' Display form with dots, for example 5 March 2024 14:07 gives "05.03.2024", or "05.03.2024.
    ''' 14:07" with isLong.
    ''' </summary>
    Public Function DateToString(ByVal dateImput As DateTime, Optional ByVal isLong As Boolean = False) As String
        Try

            If System.DBNull.Value.Equals(dateImput) Then Return ""
            ' Year 1 is Date's default value, including what Get_Date_FromWebServiceString returns
            ' on failure. It prints as empty.
            If dateImput.Year = 1 Then Return ""
            ' No culture is passed, so the ":" in the long pattern becomes the current culture's
            ' time separator. The dots are copied literally.
            If isLong Then
                ' The long form keeps the dot after the year and uses 24-hour time.
                Return dateImput.ToString("dd.MM.yyyy. HH:mm")
            End If
            Return dateImput.ToString("dd.MM.yyyy")
        Catch ex As Exception
            ' A formatting failure gives Nothing rather than "", so callers must expect either.
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Midnight at the start of the same day. For example, 5 March 2024 14:07:31.5 gives 5 March
    ''' 2024 00:00:00, with fractions dropped and Kind set to Unspecified by the constructor.
    ''' </summary>
    Public Function DateToMinHour(ByVal dateImput As Date) As Date
        Dim vDate As Date = dateImput
        Try
            vDate = New Date(dateImput.Year, dateImput.Month, dateImput.Day, 0, 0, 0)
        Catch
            ' Nothing converts to Date's default value (year 1), which DateToString prints as
            ' empty.
            Return Nothing
        End Try
        Return vDate
    End Function
    ''' <summary>
    ''' The result has zero milliseconds, so a time inside the final second of the day compares
    ''' greater than it.
    ''' </summary>
    Public Function DateToMaxHour(ByVal dateImput As Date) As Date
        Dim vDate As Date = dateImput
        Try
            ' For example, 5 March 2024 08:00 gives 5 March 2024 23:59:59. With DateToMinHour it
            ' bounds a day from 00:00:00 to 23:59:59.
            vDate = New Date(dateImput.Year, dateImput.Month, dateImput.Day, 23, 59, 59)
        Catch
            ' As in DateToMinHour, Nothing here becomes the year-1 default date.
            Return Nothing
        End Try
        Return vDate
    End Function
    ''' <summary>
    ''' DBNull and "" both become Nothing. A Nothing input throws inside Equals and also returns
    ''' Nothing, while whitespace-only strings pass through unchanged.
    ''' </summary>
    Public Function Check_DBNULL(ByVal oImput As Object) As Object
        Try
            ' DBNull.Value is a single shared instance, so every DBNull value read from a data row
            ' matches here.
            If oImput.Equals(System.DBNull.Value) Then Return Nothing
            ' Only a String compares equal to "". Other values, such as 0 or False, use their own
            ' Equals, fail the test and are returned as they are.
            If oImput.Equals("") Then Return Nothing
            Return oImput
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' True when the text is empty (the address is optional) or every address in it, separated by
    ''' ";", has the form name@domain.tld.
    ''' </summary>
    Public Function EmailAddressCheck(ByVal sEmail As String) As Boolean
        ' Nothing and whitespace-only text count as no address and are accepted.
        If sEmail Is Nothing OrElse sEmail.Trim = "" Then Return True
        For Each sAddress As String In sEmail.Split(";"c)
            If Not System.Text.RegularExpressions.Regex.IsMatch(sAddress.Trim, "^[^@\s]+@[^@\s]+\.[^@\s]+$") Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' A date as SQL Server reads it in text: "2024-03-05", or "2024-03-05 14:07:31" with bWithTime.
    ''' </summary>
    Public Function DateToSQL_StringFormat(ByVal dDate As Date, ByVal bWithTime As Boolean) As String
        ' The invariant culture keeps the "-" and ":" separators and the Gregorian calendar
        ' whatever the user's regional settings are. HH gives 24-hour time, for example 14:07:31
        ' rather than 2:07:31.
        If bWithTime Then Return dDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Return dDate.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A date given as text by a web service ("2024-03-05", "2024-03-05T00:00:00" or "05.03.2024.");
    ''' empty or unreadable text gives Date.MinValue (which CheckDate sends as NULL).
    ''' </summary>
    Public Function DateFromString(ByVal sDate As String) As Date
        Dim d As Date
        ' Only Nothing and "" stop here. Whitespace-only text goes through the parses below and
        ' ends as Date.MinValue when all of them fail.
        If String.IsNullOrEmpty(sDate) Then Return Date.MinValue
        ' The invariant parse comes first, so ISO-style text such as "2024-03-05" or
        ' "2024-03-05T00:00:00" is read the same way on any machine.
        If Date.TryParse(sDate, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        ' Text the invariant parse rejects gets its trailing dot removed and is read as
        ' day.month.year. For example, "05.03.2024." becomes "05.03.2024", which gives 5 March
        ' 2024. Single-digit day and month ("5.3.2024") are accepted too.
        If Date.TryParseExact(sDate.Trim.TrimEnd("."c), "d.M.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        ' The last attempt uses the current culture, so its result for ambiguous text depends on
        ' the user's regional settings.
        If Date.TryParse(sDate, d) Then Return d
        ' Date.MinValue has year 1, which DateToString shows as empty.
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' A number from an editor's Value or a text in the current culture; Nothing, DBNull or text
    ''' that is not a number gives 0.
    ''' </summary>
    Public Function GetDouble(ByVal oValue As Object) As Double
        ' Both a missing value and a database null read as zero, so callers cannot tell them apart
        ' from a real 0.
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return 0
        Dim d As Double
        If TypeOf oValue Is String Then
            ' NumberStyles.Any also allows thousands separators, a currency symbol, parentheses
            ' and an exponent. Under a culture with a decimal comma, such as hr-HR, "1.234,5"
            ' gives 1234.5.
            If Double.TryParse(CStr(oValue), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
            Return 0
        End If
        Try
            ' Numeric editor values (Decimal, Integer and similar) convert directly, and Boolean
            ' True gives 1. A type with no conversion throws and is caught, giving 0.
            Return Convert.ToDouble(oValue)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>Opens a file, folder, web address or mailto: link with its default program.</summary>
    Public Sub ExecuteFile(ByVal sFile As String)
        ' Failures such as a missing file or no associated program are not caught here and reach
        ' the caller.
        Process.Start(sFile)
    End Sub

    ''' <summary>
    ''' A date in ISO 8601 form for web services: "2024-03-05T00:00:00" for the day alone, or with
    ''' its time of day when bWithTime is True ("2024-03-05T14:07:31").
    ''' </summary>
    Public Function Date_to_ISO_8601_string(ByVal dDate As Date, ByVal bWithTime As Boolean) As String
        ' Dropping the time part gives midnight. For example, 5 March 2024 14:07 becomes
        ' "2024-03-05T00:00:00".
        If Not bWithTime Then dDate = dDate.Date
        ' Uppercase T is not a format specifier and is copied literally (lowercase t would print
        ' the AM/PM designator). Fractions of a second are dropped, and no time-zone offset is
        ' written.
        Return dDate.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)
    End Function

End Module

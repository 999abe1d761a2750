''' <summary>
''' Holds the application's Croatian user-facing text as public String fields of one module.
''' Comments group the fields by the screen, dialog or printing routine they belong to. A VB
''' Module's members are shared and can be reached anywhere in the project without qualification, so
''' any form can read a field here instead of holding its own literal. The fields are variables, not
''' constants: they get their text when the module initializes, any code can assign new text later,
''' and every read after that sees the new value. None of the members holds logic or depends on
''' another, so no order of initialization or calls is needed.
''' </summary>
Module mod_Language
    ''' <summary>
    ''' Messages for the bill-entry screen. The first is a yes/no question before the whole article
    ''' list is cleared. The other three are errors, ending in an exclamation mark, for a bill with
    ''' no articles, a scanned barcode that matches no article, and an attempt to close a bill
    ''' without a payment method.
    ''' </summary>
    Public str_pageKonobarTouch_Msg_RemoveAllArticles As String = "Brisanje svih artikala iz liste?"
    Public str_pageKonobarTouch_Msg_NoArticles As String = "Račun nema ni jedan artikal u listi!"
    Public str_pageKonobarTouch_Msg_BarCodeNoArticles As String = "Ne postoji artikal sa skeniranim bar kodom!"
    Public str_pageKonobarTouch_Msg_NoPaymentType As String = "Nije dozvoljeno zaključivanje računa bez načina plaćanja!"

    '''''''frmMain
    Public str_frmMain_Caption As String = "PRODUX"
    ''' <summary>
    ''' Status texts for the main window: the fiscalization label, a demo marker, yes and no words,
    ''' the premises and payment-device captions, and a caption for the count of bills not yet
    ''' fiscalized. The yes/no pair here is its own pair of fields, even though other screens use
    ''' identical words, so rewording it leaves those screens unchanged.
    ''' </summary>
    Public frmMAIN_Fisk As String = "Fiskalizacija"
    Public frmMAIN_Demo As String = "DEMO"
    Public frmMAIN_DA As String = "DA"
    Public frmMAIN_NE As String = "NE"
    ''' <summary>
    ''' The two certificate strings are complete status lines, and each carries its own caption and
    ''' colon. The nearby fields are bare captions that end in a colon and come before a value.
    ''' </summary>
    Public frmMAIN_CERT_OK As String = "Certifikat: OK"
    Public frmMAIN_CERT_ERROR As String = "Certifikat: Greška"
    Public frmMAIN_POSL_PROSTOR As String = "Posl.prostor:"
    Public frmMAIN_NAP_UREDAJ As String = "Nap.uređaj:"
    ''' <summary>
    ''' Only the caption for the unfiscalized-bill count; the number itself is not part of this
    ''' text.
    ''' </summary>
    Public frmMAIN_UNFISKAL_COUNT As String = "Broj nefiskaliziranih računa:"
    Public frmMAIN_SLIJ As String = "Slij.:"

    '''''UC_Touch_Kon
    Public str_UC_Touch_Kon_FiskError_SYS_ERROR As String = "Sistemska greška!"
    ''' <summary>
    ''' Two separate fiscal failure texts: one for a general system error, and one for a reply from
    ''' the server that arrived successfully but carries an error. The third field is a caption for
    ''' the processing time.
    ''' </summary>
    Public str_UC_Touch_Kon_FiskError_SERVER_ERROR As String = "Rezultat zahtjeva za račun je uspješno primljen od strane servera ali sadrži grešku!"
    Public str_UC_Touch_Kon_FiskError_VijemeObrade As String = "Vrijeme obrade:"

    '''''modPUB_CLOSE BILL
    Public modPUB_CloseBill_ERR_EMPTY_POSLOVNI_PROSTOR As String = "Nije dozvoljeno zaključivanje računa. Poslovni prostor nije prijavljen u PRODUX sistemu."
    ''' <summary>
    ''' Together with the field just above, these are refusal messages for closing a bill. Each
    ''' names one unmet precondition: premises not registered, premises registered as closed, no
    ''' payment-device mark, an invalid certificate, no user OIB, no retail warehouse, no premises
    ''' defined, or a company OIB that differs from the premises OIB.
    ''' </summary>
    Public modPUB_CloseBill_ERR_POSLOVNI_PROSTORZATVOREN As String = "Nije dozvoljeno zaključivanje računa. Poslovni prostor je prijavljen kao zatvoren."
    Public modPUB_CloseBill_ERR_EMPTY_NAPLATNI_UREDAJ As String = "Nije dozvoljeno zaključivanje računa. Nije definirana oznaka naplatnog uređaja u PRODUX sistemu."
    ''' <summary>
    ''' This is the only message in the group that does not open with the sentence refusing the
    ''' closing. It reports an unavailable option instead, so it reads as a general certificate
    ''' block rather than a bill-closing refusal.
    ''' </summary>
    Public modPUB_CloseBill_ERR_EMPTY_CERTIFIKAT As String = "Nedostupna opcija! Certifikat u PRODUX sistemu nije valjan."
    Public modPUB_CloseBill_ERR_EMPTY_OIB_KONOBARA As String = "Nije dozvoljeno zaključivanje računa. Nije definiran OIB korisnika."
    Public modPUB_CloseBill_NO_SKLADISTE_DECLARED As String = "Nije dozvoljeno zaključivanje računa. Nije definirano maloprodajno skladište."
    Public modPUB_CloseBill_ERR_EMPTY_POSLOVNI_PROSTOR_NO_FISKAL As String = "Nije dozvoljeno zaključivanje računa. Nije definiran poslovni prostor u PRODUX sistemu."
    ''' <summary>
    ''' The wording is a single refusal sentence followed by its reason; OIB is kept as an acronym,
    ''' as everywhere else in this module.
    ''' </summary>
    Public modPUB_CloseBill_ERR_WRONG_COMPANY_OIB As String = "Nije dozvoljeno zaključivanje računa. OIB firme ne podudara se s OIB -om poslovnog prostora u PRODUX sistemu."

    'frmPodes_Certifikat
    Public str_Podes_Certifikat_Caption As String = "Detalji certifikata"
    ''' <summary>
    ''' Heading for the certificate details screen, plus a description saying every fiscalization
    ''' taxpayer needs a production application certificate to sign bill elements electronically and
    ''' to identify itself when exchanging data. The numbered captions below are bound by name at
    ''' compile time, so renumbering one means changing every reference to it.
    ''' </summary>
    Public str_Podes_Certifikat_LblMain As String = "CERTIFIKAT"
    Public str_Podes_Certifikat_Description As String = "Svi obveznici fiskalizacije dužni su radi provedbe fiskalizacije u prometu gotovinom nabaviti produkcijski aplikativni certifikat koji se u postupku fiskalizacije koristi za elektroničko potpisivanje elemenata računa te za identifikaciju obveznika fiskalizacije prilikom elektroničke razmjene podataka."
    ''' <summary>
    ''' Captions for issuer, issue date, expiry date, serial number, version, subject, an extra
    ''' description, a test-environment flag and the certificate password. Each ends in a colon,
    ''' ready for a value after it.
    ''' </summary>
    Public str_Podes_Certifikat_LblStat_1 As String = "Izdavatelj:"
    Public str_Podes_Certifikat_LblStat_2 As String = "Datum izdavanja:"
    Public str_Podes_Certifikat_LblStat_3 As String = "Datum isteka:"
    Public str_Podes_Certifikat_LblStat_4 As String = "Serijski broj:"
    Public str_Podes_Certifikat_LblStat_5 As String = "Verzija:"
    Public str_Podes_Certifikat_LblStat_6 As String = "Subjekt:"
    Public str_Podes_Certifikat_LblStat_7 As String = "Dodatan opis:"
    Public str_Podes_Certifikat_LblStat_9 As String = "Testno okruženje (za prezentaciju):"
    Public str_Podes_Certifikat_LblStat_10 As String = "Šifra certifikata:"
    ''' <summary>
    ''' Key hints follow the pattern "key - action". The button text below repeats the F8 action
    ''' word for word, but as a separate field, so both must be edited to stay alike.
    ''' </summary>
    Public str_Podes_Certifikat_Foptions_1 As String = "F8 - Šifra certifikata"
    Public str_Podes_Certifikat_Foptions_2 As String = "ESC - Izlaz"
    Public str_Podes_Certifikat_Btn_SIFRA_CERTIFIKATA As String = "Šifra certifikata"
    ''' <summary>
    ''' Texts for switching certificate use on or off when issuing bills, followed by the password
    ''' prompt. The on and off texts differ only in their first verb.
    ''' </summary>
    Public str_Podes_Certifikat_MsgBox_UKLJUCI_KORISTENJE_CERTIFIKATA As String = "Uključi korištenje certifikata za izdavanje računa."
    Public str_Podes_Certifikat_MsgBox_ISKLJUCI_KORISTENJE_CERTIFIKATA As String = "Isključi korištenje certifikata za izdavanje računa."
    Public str_Podes_Certifikat_Message_INSERT_PASSWORD As String = "Unesite šifru certifikata."

    'frmFisk_PoslProstor
    Public str_Fisk_PoslProstor_Caption As String = "Prijava poslovnog prostora"
    ''' <summary>
    ''' Headings for the premises registration screen, covering current and historical settings. The
    ''' description states that a taxpayer reports every premises where it issues bills subject to
    ''' fiscalization when it joins the system.
    ''' </summary>
    Public str_Fisk_PoslProstor_LblMain As String = "FISKALIZACIJA - PRIJAVA POSLOVNOG PROSTORA"
    Public str_Fisk_PoslProstor_LblMain_CurSettings As String = "TRENUTNE POSTAVKE POSLOVNOG PROSTORA"
    Public str_Fisk_PoslProstor_LblMain_HistSettings As String = "POVIJEST POSTAVKI POSLOVNOG PROSTORA"
    Public str_Fisk_PoslProstor_Description As String = "Obveznik fiskalizacije inicijalno dostavlja podatke o poslovnim prostorima prilikom uključivanja u sustav fiskalizacije za sve poslovne prostore u kojima izdaje račune, a koji podliježu fiskalizaciji."
    Public str_Fisk_PoslProstor_Gbox_Adresa As String = "Adresa"
    Public str_Fisk_PoslProstor_Gbox_OsnPodaci As String = "Osnovni podaci"
    ''' <summary>
    ''' The three button texts match, word for word, the actions in the F3, F5 and F8 hints just
    ''' below.
    ''' </summary>
    Public str_Fisk_PoslProstor_btn_DetaljiPrijave As String = "Detalji prijave prostora"
    Public str_Fisk_PoslProstor_btn_ZatvaranjeProstora As String = "Zatvaranje poslovnog prostora"
    Public str_Fisk_PoslProstor_btn_PrijavaProstora As String = "Prijava poslovnog prostora"
    ''' <summary>
    ''' Each hint line holds two hints separated by four spaces. The spacing is part of the string,
    ''' so editing it changes the gap shown on screen.
    ''' </summary>
    Public str_Fisk_PoslProstor_Foptions_1 As String = "F3 - Detalji prijave prostora    F5 - Prijava poslovnog prostora"
    Public str_Fisk_PoslProstor_Foptions_2 As String = "F8 - Zatvaranje poslovnog prostora    ESC - Izlaz"
    ''' <summary>
    ''' Captions for the address and the registration record: street, house number and its suffix,
    ''' postal code, settlement, municipality, premises mark, working hours, start date, two OIB
    ''' captions, message identifier, registration time and other types.
    ''' </summary>
    Public str_Fisk_PoslProstor_LblStat_1 As String = "Ulica:"
    Public str_Fisk_PoslProstor_LblStat_2 As String = "Kućni broj:"
    Public str_Fisk_PoslProstor_LblStat_3 As String = "Dodatak kućnom broju:"
    Public str_Fisk_PoslProstor_LblStat_4 As String = "Broj pošte:"
    Public str_Fisk_PoslProstor_LblStat_5 As String = "Naselje:"
    Public str_Fisk_PoslProstor_LblStat_6 As String = "Općina:"
    Public str_Fisk_PoslProstor_LblStat_11 As String = "Oznaka poslovnog prostora:"
    Public str_Fisk_PoslProstor_LblStat_12 As String = "Radno vrijeme:"
    Public str_Fisk_PoslProstor_LblStat_13 As String = "Datum početka primjene:"
    Public str_Fisk_PoslProstor_LblStat_14 As String = "OIB obveznika fiskalizacije:"
    Public str_Fisk_PoslProstor_LblStat_15 As String = "OIB BluePOS administratora:"
    Public str_Fisk_PoslProstor_LblStat_16 As String = "Identifikator poruke:"
    Public str_Fisk_PoslProstor_LblStat_17 As String = "Vrijeme prijave:"
    Public str_Fisk_PoslProstor_LblStat_18 As String = "Ostali tipovi:"
    ''' <summary>
    ''' Column headers for the history grid. They are shorter forms of the captions above, shrinking
    ''' to two letters for the house-number suffix and a single letter for the closing mark.
    ''' </summary>
    Public str_Fisk_PoslProstor_Head_VRIJEME_SLANJA As String = "D.slanja"
    Public str_Fisk_PoslProstor_Head_OIB As String = "OIB"
    Public str_Fisk_PoslProstor_Head_OZNAKA As String = "Oznaka"
    Public str_Fisk_PoslProstor_Head_ADR_ULICA As String = "Ulica"
    Public str_Fisk_PoslProstor_Head_ADR_KUCNI_BROJ As String = "Broj"
    Public str_Fisk_PoslProstor_Head_ADR_DOD_BROJU As String = "DB"
    Public str_Fisk_PoslProstor_Head_ADR_BR_POSTE As String = "Pošta"
    Public str_Fisk_PoslProstor_Head_ADR_NASELJE As String = "Naselje"
    Public str_Fisk_PoslProstor_Head_ADR_OPCINA As String = "Općina"
    Public str_Fisk_PoslProstor_Head_ADR_OSTALI_TIP As String = "Ostali tip"
    Public str_Fisk_PoslProstor_Head_RADNO_VRIJEME As String = "Radno vrijeme"
    Public str_Fisk_PoslProstor_Head_DATUM_POCETKA As String = "D.Početka"
    Public str_Fisk_PoslProstor_Head_OZNAKA_ZATVARANJA As String = "Z"
    ''' <summary>
    ''' Result messages: an error when details are asked for while no registration is in the list,
    ''' and success confirmations for the closing and registration procedures.
    ''' </summary>
    Public str_Fisk_PoslProstor_MsgBox_Error_DETALJI_PRIJAVE As String = "Nema ni jedne prijave poslovnog prostora u listi."
    Public str_Fisk_PoslProstor_MsgBox_ZATVARANJE_OK As String = "Postupak zatvaranja poslovnog prostora uspješno završen."
    Public str_Fisk_PoslProstor_MsgBox_PRIJAVA_OK As String = "Postupak prijave poslovnog prostora uspješno završen."

    'frmPoslProsItem
    Public str_PoslProsItem_Caption As String = "Detalji poslovnog prostora"
    ''' <summary>
    ''' Three headings for one dialog, one for each mode: viewing, registering and closing a
    ''' premises.
    ''' </summary>
    Public str_PoslProsItem_LblMain_PREGLED As String = "PREGLED POSLOVNOG PROSTORA"
    Public str_PoslProsItem_LblMain_INSERT As String = "PRIJAVA POSLOVNOG PROSTORA"
    Public str_PoslProsItem_LblMain_CLOSE As String = "ZATVARANJE POSLOVNOG PROSTORA"
    Public str_PoslProsItem_GBox_Adresa As String = "Adresa"
    Public str_PoslProsItem_GBox_OstaliTipovi As String = "Ostali tipovi poslovnog prostora"
    ''' <summary>
    ''' The same captions as on the premises screen, in separate fields with a different numbering.
    ''' Here street is number 2 and the premises mark is number 1, so matching captions across the
    ''' two screens by number gives the wrong text.
    ''' </summary>
    Public str_PoslProsItem_LblStat_1 As String = "Oznaka poslovnog prostora:"
    Public str_PoslProsItem_LblStat_2 As String = "Ulica:"
    Public str_PoslProsItem_LblStat_3 As String = "Kućni broj:"
    Public str_PoslProsItem_LblStat_4 As String = "Dodatak kućnom broju:"
    Public str_PoslProsItem_LblStat_5 As String = "Broj pošte:"
    Public str_PoslProsItem_LblStat_6 As String = "Naselje:"
    Public str_PoslProsItem_LblStat_7 As String = "Općina:"
    Public str_PoslProsItem_LblStat_8 As String = "Radno vrijeme:"
    Public str_PoslProsItem_LblStat_9 As String = "Datum početka primjene:"
    Public str_PoslProsItem_LblStat_10 As String = "OIB PRODUX Admin:"
    Public str_PoslProsItem_LblStat_11 As String = "OIB korisnika programa:"
    Public str_PoslProsItem_LblStat_12 As String = "UUID:"
    Public str_PoslProsItem_LblStat_13 As String = "Vrijeme zahtjeva:"
    Public str_PoslProsItem_LblStat_14 As String = "Oznaka zatvaranja:"
    ''' <summary>
    ''' A long notice saying free entry is meant only for premises without an address, such as
    ''' online or mobile shops, and must stay empty whenever an address exists. The uppercase words
    ''' are part of the string and show as emphasis on screen.
    ''' </summary>
    Public str_PoslProsItem_LblStat_15 As String = "Predviđen je slobodan unos za specifične slučajeve kada ne postoji adresa poslovnog prostora (Internet trgovina, pokretna trgovina i sl). U slučaju kada postoji adresa objekta, OVAJ PODATAK MORA BITI PRAZAN."
    Public str_PoslProsItem_LblStat_16 As String = "Tip poslovnog prostora:"
    ''' <summary>
    ''' Key-hint pairs for three states: editing (ENTER to continue, F9 to confirm, ESC to cancel),
    ''' read-only (ESC to exit), and the start-date field, which adds F4 to choose a date.
    ''' </summary>
    Public str_PoslProsItem_Foptions_Main_1 As String = "ENTER - Nastavak"
    Public str_PoslProsItem_Foptions_Main_2 As String = "F9 - Potvrdi akciju    ESC - Odustani"
    Public str_PoslProsItem_Foptions_ReadOnly_1 As String = ""
    Public str_PoslProsItem_Foptions_ReadOnly_2 As String = "ESC - Izlaz"
    Public str_PoslProsItem_Foptions_CalPocPrimjene_1 As String = "F4 - Odaberi datum    ENTER - Nastavak"
    Public str_PoslProsItem_Foptions_CalPocPrimjene_2 As String = "F9 - Potvrdi akciju    ESC - Odustani"
    ''' <summary>
    ''' Input prompts, one for each editable premises field. Each reads "enter the … of the
    ''' premises" and differs only in the field named.
    ''' </summary>
    Public frm_PoslProsItem_Keyboard_OZNAKA_POSL_PROSTORA As String = "Unesite oznaku poslovnog prostora"
    Public frm_PoslProsItem_Keyboard_ULICA As String = "Unesite ulicu poslovnog prostora"
    Public frm_PoslProsItem_Keyboard_KUCNI_BROJ As String = "Unesite kućni broj poslovnog prostora"
    Public frm_PoslProsItem_Keyboard_DOD_KUCNOM_BROJU As String = "Unesite dodatak kućnom broju poslovnog prostora"
    Public frm_PoslProsItem_Keyboard_BROJ_POSTE As String = "Unesite broj pošte poslovnog prostora"
    Public frm_PoslProsItem_Keyboard_NASELJE As String = "Unesite naselje poslovnog prostora"
    Public frm_PoslProsItem_Keyboard_OPCINA As String = "Unesite općinu poslovnog prostora"
    Public frm_PoslProsItem_Keyboard_OSTALI_TIPOVI As String = "Unesite tip (Ostali) poslovnog prostora"
    Public frm_PoslProsItem_Keyboard_RADNO_VRIJEME As String = "Unesite radno vrijeme poslovnog prostora"
    ''' <summary>
    ''' A confirmation before connecting to the tax authority server, then two titles that tell a
    ''' system error apart from a server error.
    ''' </summary>
    Public frm_PoslProsItem_MsgBox_ASK_ACTION As String = "Pokretanje postupka spajanja na server porezne uprave?"
    Public frm_PoslProsItem_MsgBox_SYS_ERROR As String = "Sistemska greška"
    Public frm_PoslProsItem_MsgBox_SERVER_ERROR As String = "Greška na serveru"

    'frmPodes_FiskSettings
    Public str_Podes_FiskSettings_Caption As String = "Postavke za fiskalizaciju"
    ''' <summary>
    ''' Heading for the fiscalization settings screen. The description defines fiscalization as
    ''' linking the cash register to the system that records and checks cash turnover.
    ''' </summary>
    Public str_Podes_FiskSettings_LblMain As String = "POSTAVKE ZA FISKALIZACIJU"
    Public str_Podes_FiskSettings_Description As String = "Fiskalizacija je postupak povezivanja blagajne na odgovarajući sustav u funkciju evidentiranja i kontrole gotovinskog prometa suglasno zakonu."
    Public str_Podes_FiskSettings_LblStat1 As String = "Korištenje fiskalizacije u radu blagajne:"
    ''' <summary>
    ''' Explains both modes. When fiscalization is off, the register does not connect and saves an
    ''' unsigned bill whose JIR must be fetched later. When it is on, every bill issued fetches its
    ''' JIR from the tax authority.
    ''' </summary>
    Public str_Podes_FiskSettings_LblFiskUseDesc As String = "Ukoliko je korištenje fiskalizacije isključeno, prilikom izdavanja računa blagajna se nece spajati na server porezne uprave već ce spremiti nepotpisani račun kojeg je potrebno naknadno potpisati (dohvatiti JIR broj). Ukoliko je ova opcija uključena, prilikom svakog izdavanja računa program će od porezne uprave dohvaćati JIR broj."
    ''' <summary>
    ''' F5 turns fiscalization on or off, F8 tests the web server and ENTER edits the selected item.
    ''' The three button texts below repeat these actions.
    ''' </summary>
    Public str_Podes_FiskSettings_Foptions_1 As String = "F5 - Uključi / Isključi fiskalizaciju    F8 - Test web poslužitelja"
    Public str_Podes_FiskSettings_Foptions_2 As String = "ENTER - Izmjena stavke    ESC - Izlaz"
    Public str_Podes_FiskSettings_Btn_IZMJENA As String = "Izmjena stavke"
    Public str_Podes_FiskSettings_Btn_TEST As String = "Test web poslužitelja"
    Public str_Podes_FiskSettings_Btn_TURN_ON_OFF As String = "Uključi / Isključi fiskalizaciju"
    Public str_Podes_FiskSettings_Btn_DA As String = "Da"
    Public str_Podes_FiskSettings_Btn_NE As String = "Ne"
    ''' <summary>
    ''' Setting captions, each an uppercase name followed by a parenthesized explanation: the web
    ''' service host, VAT status, and the sequence mark with its two codes (P numbers bills per
    ''' premises, N per payment device). The text of the payment-device caption states its own rule:
    ''' digits only, no leading zeros, unique within one premises. For example, "1" or "12" meets
    ''' the rule, while "01" does not.
    ''' </summary>
    Public str_Podes_FiskSettings_LblStat_HOST As String = "ADRESA POSLUŽITELJA WEB SERVISA (Adresa servera porezne uprave za pristupanje web servisu kod postupka fiskalizacije.)"
    Public str_Podes_FiskSettings_LblStat_U_SUSTAVU_PDV As String = "SUBJEKT U SUSTAVU PDV-A (Oznaka je li obveznik u sustavu PDV-a ili nije.)"
    Public str_Podes_FiskSettings_LblStat_OZNAKA_SLIJEDNOSTI As String = "OZNAKA SLIJEDNOSTI (Oznaka slijednosti brojeva računa tj. dodjeljuje li se broj računa centralno na razini poslovnog prostora ili pojedinačno na svakom naplatnom uređaju. (P) - na nivou poslovnog prostora, (N) - na nivou naplatnog uređaja.)"
    Public str_Podes_FiskSettings_LblStat_OZNAKA_NAPLATNOG_UREDAJA As String = "OZNAKA NAPLATNOG UREĐAJA (Jedinstveno označava naplatni uređaj i mora biti jedinstvena na razini jednog poslovnog prostora obveznika. Koristi se kao dio broja računa. Može sadržavati samo znamenke 0-9. Nisu dozvoljene vodeće nule.)"
    ''' <summary>
    ''' Warns that demo fiscalization is for presentations and staff training only, that bills
    ''' issued in this mode are not valid, and that it should be off in every other case. The
    ''' password texts further down cover switching this mode.
    ''' </summary>
    Public str_Podes_FiskSettings_LblStat_FISKALIZACIJA_DEMO As String = "KORIŠTENJE DEMO FISKALIZACIJE - Opcija koja se koristi samo u slučaju prezentacije programa i računi izdani na taj način nisu valjani već služe za prezentacijsku svrhu i obuku djelatnika. U svakom drugom slučaju ova opcija treba biti isključena."
    ''' <summary>
    ''' The on/off confirmations and the connection-test texts here hold the same wording as the
    ''' fiscalization info group, but in separate fields. A wording change has to be made in both
    ''' groups to keep them alike.
    ''' </summary>
    Public str_Podes_Fisk_MsgBox_AskUse_OFF As String = "Isključivanje opcije rada fiskalizacije?"
    Public str_Podes_Fisk_MsgBox_AskUse_ON As String = "Uključivanje opcije rada fiskalizacije?"
    Public str_Podes_Fisk_MsgBox_Ask_TEST As String = "Testiranje veze sa serverom za fiskalizaciju?"
    Public str_Podes_Fisk_MsgBox_TEST_OK As String = "Veza sa serverom za fiskalizaciju uspješna!"
    Public str_Podes_Fisk_MsgBox_TEST_NOT_OK As String = "Veza sa serverom za fiskalizaciju nije uspješna!"
    Public str_Podes_Fisk_MsgBox_DEMO_PASSWORD_WRONG As String = "Unesena lozinka nije ispravna. Pokušajte ponovno."
    Public str_Podes_FiskSettings_DemoPswd_Description As String = "Uključivanje / isključivanje demo načina rada zahtjeva autorizaciju."
    Public str_Podes_FiskSettings_MsgBox_ERROR As String = "Greška"
    ''' <summary>
    ''' An error title and a description for an error that is not usual in an ECHO request. ECHO is
    ''' the connection check, named in the progress message for that check.
    ''' </summary>
    Public str_Podes_FiskSettings_MsgBox_ERROR_DESC As String = "Greška koja nije uobičajena kod ECHO zahtjeva."


    'frmPodes_FiskInfo
    Public str_Podes_FiskInfo_Caption As String = "Fiskalizacija info"
    ''' <summary>
    ''' Heading for the fiscalization status screen, with one sentence for each state, on and off.
    ''' Its key hints split the same F5 and F8 actions as the settings screen across two lines.
    ''' </summary>
    Public str_Podes_FiskInfo_LblMain As String = "STATUS FISKALIZACIJE"
    Public str_Podes_FiskInfo_STARTED As String = "Fiskalizacija je uključena u PRODUX sistemu."
    Public str_Podes_FiskInfo_NOT_STARTED As String = "Fiskalizacija nije uključena u PRODUX sistemu."
    Public str_Podes_FiskInfo_Foptions_1 As String = "F5 - Uključi / Isključi fiskalizaciju"
    Public str_Podes_FiskInfo_Foptions_2 As String = "F8 - Test web poslužitelja    ESC - Izlaz"
    Public str_Podes_FiskInfo_Btn_TEST As String = "Test web poslužitelja"
    Public str_Podes_FiskInfo_Btn_TURN_ON_OFF As String = "Uključi / Isključi fiskalizaciju"
    Public str_Podes_FiskInfo_MsgBox_AskUse_OFF As String = "Isključivanje opcije rada fiskalizacije?"
    Public str_Podes_FiskInfo_MsgBox_AskUse_ON As String = "Uključivanje opcije rada fiskalizacije?"
    Public str_Podes_FiskInfo_MsgBox_Ask_TEST As String = "Testiranje veze sa serverom za fiskalizaciju?"
    Public str_Podes_FiskInfo_MsgBox_TEST_OK As String = "Veza sa serverom za fiskalizaciju uspješna!"
    Public str_Podes_FiskInfo_MsgBox_TEST_NOT_OK As String = "Veza sa serverom za fiskalizaciju nije uspješna!"
    Public str_Podes_FiskInfo_MsgBox_ERROR As String = "Greška"
    Public str_Podes_FiskInfo_MsgBox_ERROR_DESC As String = "Greška koja nije uobičajena kod ECHO zahtjeva."

    'frmFiskConError
    Public frmFiskConError_Caption As String = "Greška u spajanju na poreznu upravu"
    ''' <summary>
    ''' Describes the fallback after a failed connection to the tax authority: the bill is issued
    ''' without a JIR and must be signed later. If the internet stays unavailable, the user is told
    ''' to switch fiscalization off for a while. The ENTER hint and the button both continue by
    ''' printing that bill.
    ''' </summary>
    Public frmFiskConError_Description As String = "PRODUX je detektirao grešku prilikom spajanja na server porezne uprave. Izdani račun neće sadržavati JIR broj i potrebno ga je naknadno potpisati. Ukoliko je veza na internet trajno nedostupna, privremeno isključite opciju fiskalizacije."
    Public frmFiskConError_Fopt As String = "ENTER - Ispis računa bez JIR broja"
    Public frmFiskConError_Btn_CONTINUE As String = "Ispis računa bez JIR broja"

    'frmFiskPleasewait
    Public str_FiskPleaseWait_Caption As String = "Fiskalizacija"
    ''' <summary>
    ''' Texts for the progress dialog: a heading naming the national tax system, captions for the
    ''' counts of signed, processed and failed bills, and the cancel key and button.
    ''' </summary>
    Public str_FiskPleaseWait_DESCRIPTION As String = "SPAJANJE NA POREZNI SUSTAV RH"
    Public str_FiskPleaseWait_BR_POTPISANIH_RACUNA As String = "Broj potpisanih računa:"
    Public str_FiskPleaseWait_BR_OBRADENIH_RACUNA As String = "Broj obrađenih računa:"
    Public str_FiskPleaseWait_BR_ERROR_RACUNA As String = "Broj grešaka u obradi:"
    Public str_FiskPleaseWait_Foptions As String = "ESC - Odustani"
    Public str_FiskPleaseWait_Btn_CANCEL As String = "Odustani"
    ''' <summary>
    ''' One uppercase main message for each long operation: the connection check, premises
    ''' registration, signing a bill, and signing bills later. A confirmation comes before the later
    ''' signing is stopped.
    ''' </summary>
    Public str_FiskPleaseWait_MainMsg_ECHO As String = "PROVJERA VEZE SA POREZNIM SUSTAVOM U TIJEKU, PRIČEKAJTE TRENUTAK..."
    Public str_FiskPleaseWait_MainMsg_POSLOVNI_PROSTOR As String = "REGISTRACIJA PODATAKA O POSLOVNOM PROSTORU U TIJEKU, PRIČEKAJTE TRENUTAK..."
    Public str_FiskPleaseWait_MainMsg_POTPIS_RACUNA As String = "POTPISIVANJE RAČUNA U POREZNOM SUSTAVU (JIR) U TIJEKU, PRIČEKAJTE TRENUTAK..."
    Public str_FiskPleaseWait_MainMsg_NAKNADNI_POTPIS_RACUNA As String = "NAKNADNO POTPISIVANJE RAČUNA U POREZNI SUSTAV (JIR) U TIJEKU, PRIČEKAJTE TRENUTAK..."
    Public str_FiskPleaseWait_MsgBox_Ask_STOP As String = "Zaustavljanje postupka naknadnog potpisivanja računa?"

    'frmMessageBox
    Public str_frmMessageBox_Caption As String = "Info poruka"
    ''' <summary>
    ''' Button texts for the general message box: accept and cancel.
    ''' </summary>
    Public str_frmMessageBox_BtnOK As String = "Prihvati"
    Public str_frmMessageBox_BtnCANCEL As String = "Odustani"

    'frm_DA_NE
    Public str_frm_DA_NE_Caption As String = "Odaberite jednu od opcija"
    ''' <summary>
    ''' Caption and the two answer buttons for the yes/no choice dialog.
    ''' </summary>
    Public str_frm_DA_NE_BtnDA As String = "DA"
    Public str_frm_DA_NE_BtnNE As String = "NE"

    'frm_POS_A4
    Public str_frm_POS_A4_Caption As String = "Odaberite jednu od opcija"
    ''' <summary>
    ''' Button texts for choosing the print format. The caption just above holds the same text as
    ''' the yes/no dialog's caption.
    ''' </summary>
    Public str_frm_Print_BtnPOS As String = "POS"
    Public str_frm_Print_BtnA4 As String = "A4"

    'frm_pub_InsertDouble
    Public frm_Pub_InsertDouble_Caption As String = "Definiranje odabrane opcije"
    ''' <summary>
    ''' The number-input dialogs share their caption, key hint and not-a-number error word for word
    ''' with each other. The text-input dialog shares only the caption and hint. Each copy is its
    ''' own field.
    ''' </summary>
    Public frm_Pub_InsertDouble_Foption As String = "ENTER - Prihvati    ESC - Odustani"
    Public frm_Pub_InsertDouble_msgbox_Error_NotNumber As String = "Unesena vrijednost nije broj!"

    'frm_Pub_InsertInteger
    Public frm_Pub_InsertInteger_Caption As String = "Definiranje odabrane opcije"
    Public frm_Pub_InsertInteger_Foption As String = "ENTER - Prihvati    ESC - Odustani"
    Public frm_Pub_InsertInteger_msgbox_Error_NotNumber As String = "Unesena vrijednost nije broj!"

    'frm_Pub_InsertText
    Public frm_Pub_InsertText_Caption As String = "Definiranje odabrane opcije"
    Public frm_Pub_InsertText_Foption As String = "ENTER - Prihvati    ESC - Odustani"

    'UC_Podes_KonDio
    Public str_Podes_KonDio_Btn_DA As String = "DA"
    Public str_Podes_KonDio_Btn_NE As String = "NE"
    Public str_Podes_KonDio_Btn_IZMJENA As String = "Izmjena"

    ' UT_Touch_PodesIzgledRacuna
    Public str_Podes_IzgledRacuna_DA As String = "DA"
    Public str_Podes_IzgledRacuna_NE As String = "NE"
    Public str_Podes_IzgledRacuna_Btn_Izmjena As String = "Izmjena"

    'frm_Podes_KonDio
    Public frm_Podes_KonDio_GridHeader_NAZIV As String = "Naziv postavke"
    Public frm_Podes_KonDio_GridHeader_VRIJEDNOST As String = "Vrijednost postavke"

    ' frm_OsnPost
    Public frm_OsnPost_DA As String = "DA"
    Public frm_OsnPost_NE As String = "NE"

    'frm_Podes_Tiskaci
    Public str_Podes_Tiskaci_Caption_GLAVNI_TISKAC As String = "Definiranje POS pisača za izdavanje računa"
    ''' <summary>
    ''' Describes printing to a POS printer over COM or LPT interfaces, or into a file. The captions
    ''' that follow cover interface, port number, printer type, description, port speed, delay in
    ''' milliseconds, code page, letter correction, trailing blank lines, printer name and three
    ''' font-and-size pairs.
    ''' </summary>
    Public str_Podes_Tiskaci_MainLabel As String = "Opcija definiranja sučelja za ispis na POS pisač. Blue POS program pruža mogućnost ispisa na POS pisače preko COM/LPT sučelja te ispis u datoteku."
    Public str_Podes_Tiskaci_Gbox_Main_GLAVNI_TISKAC As String = "Parametri POS pisača za račun"
    Public str_Podes_Tiskaci_LblStat_1 As String = "Sučelje:"
    Public str_Podes_Tiskaci_LblStat_2 As String = "Broj porta:"
    Public str_Podes_Tiskaci_LblStat_3 As String = "Tip pisača:"
    Public str_Podes_Tiskaci_LblStat_4 As String = "Opis:"
    Public str_Podes_Tiskaci_LblStat_5 As String = "Brzina porta:"
    Public str_Podes_Tiskaci_LblStat_6 As String = "Kašnjenje (ms):"
    Public str_Podes_Tiskaci_LblStat_7 As String = "Kodna stranica:"
    Public str_Podes_Tiskaci_LblStat_8 As String = "Korekcija slova:"
    Public str_Podes_Tiskaci_LblStat_9 As String = "Broj završnih praznih redova:"
    Public str_Podes_Tiskaci_LblStat_10 As String = "Naziv pisača:"
    Public str_Podes_Tiskaci_LblStat_11 As String = "Font normal:"
    Public str_Podes_Tiskaci_LblStat_12 As String = "Veličina fonta:"
    Public str_Podes_Tiskaci_LblStat_13 As String = "Font bold 1:"
    ''' <summary>
    ''' The three font-size captions hold the same text in separate fields, one for each font.
    ''' </summary>
    Public str_Podes_Tiskaci_LblStat_14 As String = "Veličina fonta:"
    Public str_Podes_Tiskaci_LblStat_15 As String = "Font bold 2:"
    Public str_Podes_Tiskaci_LblStat_16 As String = "Veličina fonta:"
    ''' <summary>
    ''' Interface names offered for selection. The printing group below repeats all four in fields
    ''' of its own, so both sets must change together to keep the chosen name and the printed name
    ''' alike.
    ''' </summary>
    Public str_Podes_Tiskaci_Interface_COM As String = "COM"
    Public str_Podes_Tiskaci_Interface_LPT As String = "LPT"
    Public str_Podes_Tiskaci_Interface_FILE As String = "DATOTEKA"
    Public str_Podes_Tiskaci_Interface_DRIVER As String = "DRIVER"
    Public str_Podes_Tiskaci_Btn_DA As String = "DA"
    Public str_Podes_Tiskaci_Btn_NE As String = "NE"
    Public str_Podes_Tiskaci_Btn_Izmjeni As String = "Izmjena"
    Public str_Podes_Tiskaci_Btn_Test_Print As String = "Ispis test stranice"
    ''' <summary>
    ''' Prompts for the numeric printer settings: COM speed, line delay, code page, blank lines, and
    ''' the sizes of the three fonts.
    ''' </summary>
    Public str_Podes_Tiskaci_Keyboard_COM_SPEED As String = "Unesite brzinu COM porta."
    Public str_Podes_Tiskaci_Keyboard_TISAK_KASNJENJE As String = "Unesite kašnjenje linije ispisa."
    Public str_Podes_Tiskaci_Keyboard_KODNA_STRANICA As String = "Unesite kodnu stranicu tiska."
    Public str_Podes_Tiskaci_Keyboard_BR_PRAZNIH_LINIJA As String = "Unesite broj praznih linija."
    Public str_Podes_Tiskaci_Keyboard_FONT_NORMAL As String = "Unesite veličinu fonta NORMAL."
    Public str_Podes_Tiskaci_Keyboard_FONT_BOLD_1 As String = "Unesite veličinu fonta BOLD 1."
    Public str_Podes_Tiskaci_Keyboard_FONT_BOLD_2 As String = "Unesite veličinu fonta BOLD 2."
    ''' <summary>
    ''' Key-hint pairs for each state: read-only, default editing, and one edit state for each field
    ''' that adds an F4 picker (interface, port speed, printer type, delivery location, Windows
    ''' printer, font). Every editing pair has the same second line, with F9 to accept and ESC to
    ''' cancel.
    ''' </summary>
    Public str_Podes_Tiskaci_Foptions_ReadOnly_1 As String = "F6 - Izmjena    F7 - Ispis test stranice"
    Public str_Podes_Tiskaci_Foptions_ReadOnly_2 As String = "ESC - Izlaz"
    Public str_Podes_Tiskaci_Foptions_Edit_Default_1 As String = "ENTER - Nastavak"
    Public str_Podes_Tiskaci_Foptions_Edit_Default_2 As String = "F9 - Prihvati izmjene    ESC - Odustani"
    Public str_Podes_Tiskaci_Foptions_Edit_Interface_1 As String = "F4 - Odaberi sučelje za pisač    ENTER - Nastavak"
    Public str_Podes_Tiskaci_Foptions_Edit_Interface_2 As String = "F9 - Prihvati izmjene    ESC - Odustani"
    Public str_Podes_Tiskaci_Foptions_Edit_ComSpeed_1 As String = "F4 - Odaberi brzinu porta    ENTER - Nastavak"
    Public str_Podes_Tiskaci_Foptions_Edit_ComSpeed_2 As String = "F9 - Prihvati izmjene    ESC - Odustani"
    Public str_Podes_Tiskaci_Foptions_Edit_PrinterType_1 As String = "F4 - Odaberi pisač    ENTER - Nastavak"
    Public str_Podes_Tiskaci_Foptions_Edit_PrinterType_2 As String = "F9 - Prihvati izmjene    ESC - Odustani"
    Public str_Podes_Tiskaci_Foptions_Edit_MjOtpreme_1 As String = "F4 - Odaberi lok. isporuke     ENTER - Nastavak"
    Public str_Podes_Tiskaci_Foptions_Edit_MjOtpreme_2 As String = "F9 - Prihvati izmjene    ESC - Odustani"
    Public str_Podes_Tiskaci_Foptions_Edit_NazivPrintera_1 As String = "F4 - Odaberi windows printer    ENTER - Nastavak"
    Public str_Podes_Tiskaci_Foptions_Edit_NazivPrintera_2 As String = "F9 - Prihvati izmjene    ESC - Odustani"
    Public str_Podes_Tiskaci_Foptions_Edit_FontSelect_1 As String = "F4 - Odaberi font    ENTER - Nastavak"
    Public str_Podes_Tiskaci_Foptions_Edit_FontSelect_2 As String = "F9 - Prihvati izmjene    ESC - Odustani"
    ''' <summary>
    ''' Validation messages for each interface. COM needs a port, a speed and a printer type; LPT
    ''' needs a port and a type; DRIVER needs every field filled in.
    ''' </summary>
    Public str_Podes_Tiskaci_Msgbox_ERROR_COM As String = "Odaberite broj COM porta, brzinu te tip pisača."
    Public str_Podes_Tiskaci_Msgbox_ERROR_LPT As String = "Odaberite broj LPT porta te tip pisača."
    Public str_Podes_Tiskaci_Msgbox_ERROR_DRIVER As String = "Popunite sva polja u definiciji pisača."
    ''' <summary>
    ''' Caption for choosing how a bill is printed, then the message shown while the test page
    ''' prints.
    ''' </summary>
    Public str_frm_SelListSmall_Caption_BILL_PRINT_SELECT As String = "Odabir ispisa računa"
    Public str_Podes_Tiskaci_PrintMsg_TEST As String = "Ispis test stranice..."

    'mod_Printing
    Public str_PRINT_Cap_PRINTER As String = "P R I N T E R"
    Public str_PRINT_Cap_BROJ_ZNAKOVA As String = "B R O J   Z N A K O V A"
    Public str_PRINT_Cap_KONTROLNI_TEXT As String = "K O N T R O L N I   T E K S T"
    Public str_PRINT_Cap_TEST_ISPISA As String = "T E S T    I S P I S A"
    ''' <summary>
    ''' The copy marker uses the same spaced style as the test-page headings.
    ''' </summary>
    Public str_PRINT_Cap_KOPIJA As String = "K O P I J A"
    ''' <summary>
    ''' Captions for the test-page listing of printer settings: interface, port, speed, code page,
    ''' delay, column layouts, text styles, cash drawer and paper cutter.
    ''' </summary>
    Public str_PRINT_SUCELJE_PRINTERA As String = "Sučelje printera:"
    Public str_PRINT_BROJ_PORTA As String = "Broj porta:"
    Public str_PRINT_BRZINA_PORTA As String = "Brzina porta:"
    Public str_PRINT_KODNA_STRANICA As String = "Kodna stranica:"
    Public str_PRINT_KASNJENJE_ISPISA As String = "Kašnjenje ispisa:"
    Public str_PRINT_2_KOLONE As String = "2 kolone:"
    Public str_PRINT_3_KOLONE As String = "3 kolone:"
    Public str_PRINT_3_KOLONE_RACUN As String = "3 kolone račun:"
    Public str_PRINT_4_KOLONE As String = "4 kolone:"
    Public str_PRINT_TEXT As String = "Tekst:"
    Public str_PRINT_TEXT_BOLD_1 As String = "Tekst bold 1:"
    Public str_PRINT_TEXT_BOLD_2 As String = "Tekst bold 2:"
    Public str_PRINT_OTVARANJE_LADICE As String = "Otvaranje ladice:"
    Public str_PRINT_REZAC_PAPIRA As String = "Rezač papira:"
    ''' <summary>
    ''' Interface names for printed output, separate from the selection names on the printer screen.
    ''' </summary>
    Public str_PRINT_COM As String = "COM"
    Public str_PRINT_LPT As String = "LPT"
    Public str_PRINT_DATOTEKA As String = "DATOTEKA"
    Public str_PRINT_DRIVER As String = "DRIVER"
    ''' <summary>
    ''' Totals captions for net amount, tax and the special motor-vehicle tax.
    ''' </summary>
    Public str_PRINT_UKUPNO_VP As String = "Ukupno neto:"
    Public str_PRINT_UKUPNO_POREZ As String = "Ukupno porez:"
    Public str_PRINT_POSEB_POREZ As String = "Posebni porez na mot. vozila:"
    ''' <summary>
    ''' Font headings in the same letter-spaced style as the test-page headings.
    ''' </summary>
    Public str_PRINT_FONT_NORMAL As String = "F O N T    N O R M A L"
    Public str_PRINT_FONT_BOLD_1 As String = "F O N T  B O L D  1"
    Public str_PRINT_FONT_BOLD_2 As String = "F O N T  B O L D  2"
    Public str_PRINT_NAZIV_PRINTERA As String = "Naziv printera:"
    ''' <summary>
    ''' Column headers for printed reports. Several pairs hold identical text under different names
    ''' (booking, payment, OIB, raw-material name, time). Each is a separate field, so rewording one
    ''' does not change its twin.
    ''' </summary>
    Public str_PRINT_GR_HEAD_NAZIV_SIFRA_ARTIKLA As String = "Šifra i naziv artikla"
    Public str_PRINT_GR_HEAD_NAZIV_SIROVINE As String = "Naziv sirovine"
    Public str_PRINT_GR_HEAD_NAZIV_SIROVINE_JMJ As String = "Naziv sirovine / JMJ"
    Public str_PRINT_GR_HEAD_CIJENA As String = "Cijena"
    Public str_PRINT_GR_HEAD_NAB_CIJENA As String = "Nab. cijena"
    Public str_PRINT_GR_HEAD_KOL As String = "Kol"
    Public str_PRINT_GR_HEAD_KOLICINA As String = "Količina"
    Public str_PRINT_GR_HEAD_OSNOVNA_CIJENA As String = "Osnovna cijena"
    Public str_PRINT_GR_HEAD_POPUST As String = "Popust"
    Public str_PRINT_GR_HEAD_JMJ As String = "JMJ"
    Public str_PRINT_GR_HEAD_NADNEVAK As String = "Nadnevak"
    Public str_PRINT_GR_HEAD_TIP As String = "Tip"
    Public str_PRINT_GR_HEAD_NABAVA As String = "Nabava"
    Public str_PRINT_UTROSAK As String = "Utrošak"
    Public str_PRINT_GR_HEAD_STANJE As String = "Stanje"
    Public str_PRINT_GR_HEAD_BROJ As String = "Broj"
    Public str_PRINT_GR_HEAD_MJ_OTPREME As String = "ud.lok."
    Public str_PRINT_GR_HEAD_START_TIME As String = "Vrijeme"
    Public str_PRINT_GR_HEAD_OPIS As String = "Opis"
    Public str_PRINT_GR_HEAD_ADRESA As String = "Adresa"
    Public str_PRINT_GR_HEAD_MJESTO As String = "Mjesto"
    Public str_PRINT_GR_HEAD_OIB As String = "OIB"
    Public str_PRINT_GR_HEAD_OSOBA As String = "Osoba"
    Public str_PRINT_GR_HEAD_OSNOVICA As String = "Osnovica"
    Public str_PRINT_GR_HEAD_PDV As String = "PDV"
    Public str_PRINT_GR_HEAD_PNP As String = "PNP"
    Public str_PRINT_GR_HEAD_UKUPNO As String = "Ukupno"
    Public str_PRINT_GR_HEAD_PERIOD As String = "Period"
    Public str_PRINT_GR_HEAD_POSTOTAK As String = "Postotak"
    ''' <summary>
    ''' Abbreviated headers, each ending in a period, for the bill count and the minimum and stock
    ''' quantities, used where a column needs a short title.
    ''' </summary>
    Public str_PRINT_GR_HEAD_BR_RAC As String = "Br.rač."
    Public str_PRINT_GR_HEAD_IZNOS As String = "Iznos"
    Public str_PRINT_GR_HEAD_VRSTA_PLACANJA As String = "Plaćanje"
    Public str_PRINT_GR_HEAD_BROJ_RACUNA As String = "Broj računa"
    Public str_PRINT_GR_HEAD_VRIJEME As String = "Vrijeme"
    Public str_PRINT_GR_HEAD_KONOBAR As String = "Konobar"
    Public str_PRINT_GR_HEAD_ACTIVITY As String = "Aktivnost"
    Public str_PRINT_GR_HEAD_JIR As String = "JIR"
    Public str_PRINT_GR_HEAD_PARAGON_BROJ As String = "Paragon broj računa"
    Public str_PRINT_GR_HEAD_ULAZ As String = "Ulaz"
    Public str_PRINT_GR_HEAD_IZLAZ As String = "Izlaz"
    Public str_PRINT_GR_HEAD_NACIN_PLACANJA As String = "Vrsta plaćanja"
    Public str_PRINT_GR_HEAD_SIFRA As String = "Šifra"
    Public str_PRINT_GR_HEAD_NAZIV_KONOBARA As String = "Naziv konobara"
    Public str_PRINT_GR_HEAD_MOBITEL As String = "Mobitel"
    Public str_PRINT_GR_HEAD_TELEFON As String = "Telefon"
    Public str_PRINT_GR_HEAD_FAX As String = "Fax"
    Public str_PRINT_GR_HEAD_KONTAKT_OSOBA As String = "Kontakt osoba"
    Public str_PRINT_GR_HEAD_NAZIV_DOBAVLJACA As String = "Naziv dobavljača"
    Public str_PRINT_GR_HEAD_NAZIV_TVRTKE As String = "Naziv tvrtke"
    Public str_PRINT_GR_HEAD_NAZIV_POREZA As String = "Naziv poreza"
    Public str_PRINT_GR_HEAD_NAZIV_OIB As String = "OIB"
    Public str_PRINT_GR_HEAD_KATEGORIJA As String = "Kategorija"
    Public str_PRINT_GR_HEAD_START_DATE As String = "Datum"
    Public str_PRINT_GR_HEAD_SIROVINA As String = "Naziv sirovine"
    Public str_PRINT_GR_HEAD_KOL_MIN As String = "Min.kol."
    Public str_PRINT_GR_HEAD_KOL_NA_SKLADISTU As String = "Kol.sklad."
    Public str_PRINT_GR_HEAD_NABAVLJENO As String = "Nabavljeno"
    Public str_PRINT_GR_HEAD_UTROSENO As String = "Utrošeno"
    Public str_PRINT_GR_HEAD_INV_RAZLIKA As String = "Inv.razlika"
    Public str_PRINT_GR_HEAD_DOBAVLJAC As String = "Dobavljač"
    Public str_PRINT_GR_HEAD_DAT_KNJIZENJA As String = "Knjiženje"
    Public str_PRINT_GR_HEAD_KNJIZENJE As String = "Knjiženje"
    Public str_PRINT_GR_HEAD_DAT_PLACANJA As String = "Plaćanje"
    ''' <summary>
    ''' Cash-count columns: the amount expected by the register, the amount found, and the
    ''' difference between them.
    ''' </summary>
    Public str_PRINT_GR_HEAD_STANJE_KASA As String = "Stanje po kasi"
    Public str_PRINT_GR_HEAD_STANJE_ZATECENO As String = "Zatečeno stanje"
    Public str_PRINT_GR_HEAD_STANJE_RAZLIKA As String = "Razlika"


End Module

''' <summary>
''' Interface texts shared by all modules (buttons, captions, messages) and the lookup of texts in
''' the language table of the database (G_HASH_LANGUAGE, loaded by lang_SetLanguage).
''' The licence texts came here from ELTAREN's mod_PN_Language.
''' </summary>
Partial Public Module mod_Language

#Region "MESSAGES"
    ''' <summary>
    ''' These texts are public fields, not constants, so a field can be passed to
    ''' SetControlStaticText. The language table's text then replaces the field's value, and the
    ''' text assigned here stays as the fallback when the table has none for the key.
    ''' </summary>
    Public modPUB_ADMINISTRATE_DOCUMENT_FORBDEN As String = "Nemate prava za administraciju dokumenta!"
    Public modMES_SISTEM_DATE_LOCKED_FROM As String = "Sustav je zaključan za unos i izmjene dokumenata s tim datumom!"
    Public modMES_LOCKED_EDIT As String = "Dokument je zaključan i nije ga moguće mijenjati!"
    Public modMES_LOCKED_INSERT As String = "Unos novih dokumenata je zaključan!"
#End Region

#Region "BUTTONS AND TITLES"
    ''' <summary>
    ''' Fields with equal text are still separate, for example var_BASE_BTN_CLOSE and
    ''' var_frm_lic_string_btn_close, or var_BASE_BTN_CANCEL and var_frm_lic_insert_btn_CANCEL.
    ''' Replacing one leaves the other unchanged.
    ''' </summary>
    Public var_BASE_BTN_ADD As String = "Dodaj"
    Public var_BASE_BTN_EDIT As String = "Uredi"
    Public var_BASE_BTN_SAVE As String = "Spremi"
    Public var_BASE_BTN_CANCEL As String = "Odustani"
    Public var_BASE_BTN_DELETE As String = "Obriši"
    Public var_BASE_BTN_DETAIL As String = "Detalji"
    Public var_BASE_BTN_FIND As String = "Traži"
    Public var_BASE_BTN_PRINT As String = "Ispis"
    Public var_BASE_BTN_CHOSE As String = "Odaberi"
    Public var_BASE_BTN_CLOSE As String = "Zatvori"
    Public var_button_EXCEL As String = "Excel"
    Public var_button_PRINT_HUB_3A As String = "Ispis HUB-3A"
    Public var_button_DOKUMENT_PREVIEW_CHOSE As String = "Pregled dokumenta"
    Public var_TIT_PostavkePretrage As String = "Postavke pretrage"
    Public var_TIT_Rezultat As String = "Rezultat"
#End Region

#Region "PARTNERS AND CONTACTS"
    ''' <summary>
    ''' var_BASE_COMPANY_OIB and var_BASE_OIB hold the same text but are separate fields, so each
    ''' can be replaced on its own.
    ''' </summary>
    Public var_BASE_COMPANY As String = "Tvrtka"
    Public var_BASE_COMPANY_OIB As String = "OIB"
    Public var_BASE_COMPANY_MATICNI_BROJ As String = "Matični broj"
    Public var_BASE_CONTACT As String = "Kontakt"
    Public var_BASE_CONTACT_TITLE As String = "Titula"
    Public var_BASE_CONTACT_BIRTHDAY As String = "Datum rođenja"
    Public var_BASE_CONTACT_TEL_PRIVAT As String = "Privatni telefon"
    Public var_BASE_OIB As String = "OIB"
    Public var_BASE_STREET As String = "Ulica"
    Public var_BASE_TOWN As String = "Grad"
    Public var_BASE_ZIP As String = "Poštanski broj"
    Public var_BASE_TEL As String = "Telefon"
    Public var_BASE_MOB As String = "Mobitel"
    Public var_BASE_MAIL As String = "E-mail"
    Public var_BASE_GODINA As String = "Godina"
#End Region

#Region "DOCUMENTS"
    Public var_OD As String = "Od"
    Public var_DO As String = "Do"
    Public var_DatumValute As String = "Datum valute"
    Public var_PozivNaBroj As String = "Poziv na broj"
    Public var_FILT_Otvoren_Zatvoren As String = "Otvoreni / zatvoreni"
    Public var_FIN_SO_UPIT As String = "Upit za ponudu"
    Public var_FIN_SO_ND As String = "Narudžba dobavljaču"
    Public var_FIN_SO_NK As String = "Narudžba kupca"
    ''' <summary>
    ''' Each vbCrLf ends a line, so the pairs of them leave an empty line between the greeting, the
    ''' body and the closing.
    ''' </summary>
    Public var_FIN_DEFAULT_MAIL_MESSAGE As String = "Poštovani," & vbCrLf & vbCrLf & "u privitku vam šaljemo dokument." & vbCrLf & vbCrLf & "Lijep pozdrav"
#End Region

#Region "MEMBERSHIP"
    Public var_MEM_Member As String = "Član"
    Public var_MEM_MemberCard As String = "Članska iskaznica"
    Public var_MEM_MemberCardNumber As String = "Broj članske iskaznice"
    Public var_MEM_MembershipType As String = "Vrsta članarine"
    Public var_MEM_UmbrellaOrganisation As String = "Krovna organizacija"
    Public var_MEM_Activity As String = "Aktivnost"
    Public var_MEM_Note As String = "Napomena"
    Public var_MEM_Iznos As String = "Iznos"
    Public var_MEM_DateSigned As String = "Datum upisa"
    Public var_MEM_DateSignedOut As String = "Datum ispisa"
    Public var_MEM_DateValidity As String = "Vrijedi do"
    Public var_MEM_DateValidityMedical As String = "Liječnički pregled vrijedi do"
    Public var_MEM_ClanskaIskaznica_Insert As String = "Unos članske iskaznice"
    Public var_MEM_ClanskaIskaznica_Details As String = "Članska iskaznica - detalji"
    Public var_MEM_Zaduzenje As String = "Zaduženje"
    Public var_MEM_ZaduzenjeTip As String = "Vrsta zaduženja"
    Public var_MEM_Zaduzenje_Insert As String = "Unos zaduženja"
    Public var_MEM_Zaduzenje_Details As String = "Zaduženje - detalji"
    Public var_MEM_DatumZaduzenja As String = "Datum zaduženja"
    Public var_MEM_PeriodZaduzenja As String = "Period zaduženja"
    Public var_MEM_ZaduzenjaLista_Title As String = "Zaduženja članarina"
    Public var_MEM_ZaduzenjaLista_Search As String = "Pretraga zaduženja"
#End Region

#Region "LICENSE"

    ''' <summary>
    ''' These are the texts of the licence view and registration forms. Like the other fields, each
    ''' one is only a default until it is replaced.
    ''' </summary>
    Public var_frm_lic_caption As String = "Licenca"
    Public var_frm_lic_string_stat1 As String = "Broj računala:"
    Public var_frm_lic_string_stat2 As String = "Aktivacijski kod:"
    Public var_frm_lic_string_stat3 As String = "Program je registriran na ime:"
    Public var_frm_lic_string_stat4 As String = "UPOZORENJE"
    Public var_frm_lic_string_stat5 As String = "Registrirani moduli"
    Public var_frm_lic_string_stat7 As String = "Potpuni broj računala:"
    Public var_frm_lic_mod_main As String = "Osnovni modul:"
    Public var_frm_lic_mod_crm As String = "CRM modul:"
    Public var_frm_lic_mod_task As String = "Menadžment zadataka:"
    Public var_frm_lic_mod_finance As String = "Financijski modul:"
    Public var_frm_lic_mod_campaign As String = "Modul kampanja:"
    Public var_frm_lic_mod_materials As String = "Modul materijala:"

    Public var_frm_lic_mod_production As String = "Modul proizvodnje:"
    Public var_frm_lic_mod_PM As String = "Modul održavanja pogona:"
    Public var_frm_lic_string_warning As String = "Licencu programa i aktivacijski kod izdaje tvrtka Primjer softver d.o.o. za svakog korisnika ovog programa za računalo. Ilegalno kopiranje programa ili mijenjanje bilo kojeg dijela može prouzročiti zaustavljanje rada programa i Primjer softver d.o.o. nije odgovoran za štetu prouzročenu ovakvom akcijom."
    Public var_frm_lic_string_btn_close As String = "Zatvori"
    ''' <summary>
    ''' Status words shown per licensed module; keep the two values distinct so registered and
    ''' unregistered modules can be told apart.
    ''' </summary>
    Public var_frm_lic_string_REGISTERED As String = "REGISTRIRAN"
    Public var_frm_lic_string_NOTREGISTERED As String = "NIJE REGISTRIRAN"

    Public var_frm_lic_insert_stat1 As String = "Program nije registriran i daljnje učitavanje je zaustavljeno. Unesite aktivacijski kod koji ste dobili od tvrtke Primjer softver d.o.o."
    Public var_frm_lic_insert_stat2 As String = "Broj računala"
    Public var_frm_lic_insert_stat3 As String = "Aktivacijski kod"
    Public var_frm_lic_insert_stat4 As String = "Ime"
    Public var_frm_lic_insert_btn_OK As String = "Prihvati"
    Public var_frm_lic_insert_btn_CANCEL As String = "Odustani"
    Public var_frm_lic_insert_caption As String = "Registracija"
    ''' <summary>
    ''' No text yet.
    ''' </summary>
    Public var_frm_lic_insert_cap01 As String
    ''' <summary>
    ''' This field is declared without a value, so it holds Nothing. SetControlStaticText exits at
    ''' once for a Nothing target, and SetControlStatic given it as the default returns Nothing when
    ''' the key has no text.
    ''' </summary>
    Public var_frm_lic_insert_cap02 As String
    Public var_frm_lic_insert_msg01 As String = "Aktivacijski kod nije valjan. Molim, pokušajte ponovo ili kontaktirajte Primjer softver d.o.o."
    Public var_frm_lic_insert_msg02 As String = "Program uspješno aktiviran. Zahvaljujemo što koristite PRODUX_PUTNI_NALOG."
    Public var_frm_lic_insert_msg03 As String = "Greška u postupku aktivacije. Unesite ime korisnika ili tvrtke."

#End Region

#Region "LANGUAGE TABLE"
    ''' <summary>
    ''' The text of sKey in the language table, or sDefault when the table is not loaded or has no
    ''' (or an empty) text for the key. Callers pass True for captions and titles and False for
    ''' messages; the lookup is the same for both.
    ''' </summary>
    Public Function SetControlStatic(ByVal sDefault As String, ByVal sKey As String, Optional ByVal bCaption As Boolean = False) As String
        ' Any exception raised by the table lookup is swallowed and sDefault is returned, so a
        ' lookup never fails the caller.
        Try
            ' AndAlso stops at the first failed check, so ContainsKey is reached only when the
            ' table is loaded and a key is given.
            If G_HASH_LANGUAGE IsNot Nothing AndAlso sKey IsNot Nothing AndAlso G_HASH_LANGUAGE.ContainsKey(sKey) Then
                Dim o As Object = G_HASH_LANGUAGE(sKey)
                ' Text that is empty after trimming counts as missing; for example "  " gives
                ' sDefault. Text that is accepted is returned untrimmed, so " Spremi " comes back
                ' with its spaces.
                If o IsNot Nothing AndAlso o.ToString.Trim <> "" Then Return o.ToString
            End If
        Catch ex As Exception
        End Try
        ' This line is reached when the table is not loaded, the key is missing, the key is absent
        ' or blank, or the lookup threw.
        Return sDefault
    End Function

    ''' <summary>
    ''' Puts the text of sKey on a control (its Text) or into a String variable; what it holds now is
    ''' the default used when the table has no text for the key.
    ''' </summary>
    Public Sub SetControlStaticText(ByRef oTarget As Object, ByVal sKey As String, Optional ByVal bCaption As Boolean = False)
        ' A Nothing target is left alone. This includes a String field with no value, so such a
        ' field gets no text from the table.
        If oTarget Is Nothing Then Exit Sub
        ' The test looks at the runtime value, and String is checked before Control. A target of
        ' any other type falls through both branches unchanged.
        If TypeOf oTarget Is String Then
            oTarget = SetControlStatic(CStr(oTarget), sKey, bCaption)
        ElseIf TypeOf oTarget Is Control Then
            Dim c As Control = CType(oTarget, Control)
            ' The control's current Text is the default, so a button showing "Spremi" keeps that
            ' caption when the key has no text.
            c.Text = SetControlStatic(c.Text, sKey, bCaption)
        End If
    End Sub
#End Region

End Module

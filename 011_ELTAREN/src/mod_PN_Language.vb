' Keeps the program's interface texts (window titles, button captions, message-box titles,
' progress messages and the about dialog's labels and product details) in public string fields of
' one module, so code anywhere in the project can read them by bare name. lang_SetLanguageCROATIAN
' is the only code here that writes them: it makes one independent assignment per listed field, so
' a reader has to come after that call to get text. The fields are the only state the module
' shares, and nothing in it reads them back. ReplaceCroatianCharacters does not touch the fields:
' it folds Croatian diacritic letters in a given string to ASCII letters and passes any exception
' to ErrorFileWrite before returning its input.
Imports DRATATO

''' <summary>
''' Interface texts held as public module-level fields. Every field is Nothing until
''' lang_SetLanguageCROATIAN runs, so it has to run before any form reads them. Any code can
''' overwrite a text after it is set, because these are plain variables and not constants.
''' </summary>
Module mod_PN_Language

    '#########################################################################################################################
  '    LABELS
    '#########################################################################################################################
    Public var_lab_EMPTY As String

    ''' <summary>
    ''' These menu texts, like var_lab_EMPTY above, are not assigned by lang_SetLanguageCROATIAN, so
    ''' that routine leaves them as they were.
    ''' </summary>
    Public var_mtbar_str_info_about As String
    Public var_mtbar_str_info_about_map As String
    Public var_mtbar_str_info_help As String

    '#########################################################################################################################
    '   MESSAGES
    Public varSendMail_Title As String
    ''' <summary>
    ''' Goes with the send-mail title above. The value the setter gives it ends in " ...", which
    ''' reads as an action still under way.
    ''' </summary>
    Public varSendMail_Message As String
    ''' <summary>
    ''' There are two separate message-box titles, one for informational boxes and one for errors.
    ''' The setter gives them different words, so the kind of box decides which field a caller
    ''' needs.
    ''' </summary>
    Public varMessageBoxTitle_OK As String
    Public varMessageBoxTitle_Error As String
    ''' <summary>
    ''' Set by the same call as var_frm_DB_Title, so any reader that finds one filled also finds the
    ''' other filled.
    ''' </summary>
    Public var_frm_DB_Message_DataReciving As String

    '#########################################################################################################################
    '   FORMS
    Public var_frm_DB_Title As String

#Region "ABOUT"

    ''' <summary>
    ''' These are eleven about-dialog labels, numbered 1 to 11 in the order the setter assigns them.
    ''' Numbers 1, 4 and 11 get headings with no colon, while 2, 3 and 5 to 10 get short labels that
    ''' end in a colon.
    ''' </summary>
    Public var_frm_about_string_static_1 As String
    Public var_frm_about_string_static_2 As String
    Public var_frm_about_string_static_3 As String
    Public var_frm_about_string_static_4 As String
    Public var_frm_about_string_static_5 As String
    Public var_frm_about_string_static_6 As String
    Public var_frm_about_string_static_7 As String
    Public var_frm_about_string_static_8 As String
    Public var_frm_about_string_static_9 As String
    Public var_frm_about_string_static_10 As String
    Public var_frm_about_string_static_11 As String

    ''' <summary>
    ''' Product details are fixed strings set below and not read from the assembly, so changing the
    ''' build version does not change the version text shown.
    ''' </summary>
    Public var_frm_about_string_prog_name As String
    Public var_frm_about_string_prog_version As String
    Public var_frm_about_string_company_name As String
    ''' <summary>
    ''' Contact details are held one per field, so each can be changed alone. The setter assigns the
    ''' six of them in the same order as about labels 5 to 10: name, address, tel, fax, email and
    ''' web.
    ''' </summary>
    Public var_frm_about_string_company_address As String
    Public var_frm_about_string_company_tel As String
    Public var_frm_about_string_company_fax As String
    Public var_frm_about_string_company_mail As String
    Public var_frm_about_string_company_web As String
    ''' <summary>
    ''' The legal notice is held as one string. The setter writes the product name straight into its
    ''' wording instead of joining var_frm_about_string_prog_name, so the two can drift apart.
    ''' </summary>
    Public var_frm_about_string_WARNING_TEXT As String
    Public var_frm_about_string_btn_close As String
    ''' <summary>
    ''' This is the about dialog's window caption. The setter gives it the same text as static label
    ''' 1, but they remain separate fields.
    ''' </summary>
    Public var_frm_about_caption As String

#End Region


    '#########################################################################################################################
    '   UTILS
    Public var_button_FIND As String
    ''' <summary>
    ''' These button captions are named by action, not by form, so changing one value here changes
    ''' the text for every reader of that field.
    ''' </summary>
    Public var_button_REFRESH As String
    Public var_button_OK As String
    Public var_button_CANCEL As String
    Public var_button_ADD As String
    Public var_button_CREATE As String
    Public var_button_CHANGE As String
    Public var_button_SAVE As String
    Public var_button_DETAIL As String
    Public var_button_DELETE As String
    Public var_button_PRINT As String
    Public var_button_PRINT_OTPTRMNICA As String
    Public var_button_STORN As String
    Public var_button_COMUNICATIONS As String
    Public var_button_NEW_NOTE As String
    Public var_button_ADD_Attachment As String
    Public var_button_REMOVE_Attachment As String
    Public var_button_ADD_Business As String
    Public var_button_REMOVE_Business As String
    Public var_button_NEXT As String
    Public var_button_PREVIOUS As String
    Public var_button_GET As String

    ''' <summary>
    ''' Not assigned by lang_SetLanguageCROATIAN.
    ''' </summary>
    Public var_button_Normativ As String

    Public var_button_STOP_ALARM As String
    Public var_button_CLOSE As String
    Public var_button_HISTORY As String

    '=================================================================================================
    Public var_AddEC_Title_Add As String
    Public var_AddEC_Title_All As String
    Public var_AddEC_btnAddContact As String
    Public var_AddEC_btnDelete As String
    Public var_AddEC_btnDetails As String
    Public var_AddEC_btnRemoveContact As String

    '=================================================================================================
    Public var_Analitics_Title As String

    '=================================================================================================
    Public var_Article_Title_Insert As String
    ''' <summary>
    ''' Each record type from here on has an _Insert title and a _Show title. The setter fills them
    ''' with a creation or entry wording and a details wording, for example "Kreiranje novog
    ''' artikala" and "Detalji artikla".
    ''' </summary>
    Public var_Article_Title_Show As String

    '=================================================================================================
    Public var_ArticleList_Title As String

    '=================================================================================================
    Public var_Avans_Title_Insert As String
    Public var_Avans_Title_Show As String

    '=================================================================================================
    Public var_Bill_Title_Insert As String
    Public var_Bill_Title_Show As String

    '=================================================================================================
    Public var_BillList_Title As String

    '=================================================================================================
    Public var_Campaign_Title_Insert As String
    Public var_Campaign_Title_Show As String
    Public var_Campaign_btnSendMail As String

    '=================================================================================================
    Public var_CampaignContactDetail_Title As String
    Public var_CampaignContactDetail_btnEditStatus As String

    '=================================================================================================
    Public var_CampaignList_Title As String

    '=================================================================================================
    Public var_CompanyDetail_Title As String
    ''' <summary>
    ''' This second company-detail title gets a list heading, while var_CompanyDetail_Title gets a
    ''' prefix with a trailing space.
    ''' </summary>
    Public var_CompanyDetail_TitlePodruz As String

    '=================================================================================================
    Public var_CompanyList_Title As String

    '=================================================================================================
    Public var_ContactDetails_Title As String
    Public var_ContactDetails_btnCompanyDetail As String

    '=================================================================================================
    Public var_NewContact_Title As String

    '=================================================================================================
    Public var_Mail_Title As String
    Public var_Mail_btnSend As String

    '=================================================================================================
    Public var_MyContacts_Title As String
    ''' <summary>
    ''' The value "+/- kontakt" has no &amp;, so unlike the find and add-contact captions it gives
    ''' its button no access key.
    ''' </summary>
    Public var_MyContacts_btnAddExisting As String

    '=================================================================================================
    Public var_Matrial_Title_Insert As String
    Public var_Matrial_Title_Show As String

    '=================================================================================================
    Public var_MatrialList_Title As String

    '=================================================================================================
    Public var_PurOrder_Title_Insert As String
    Public var_PurOrder_Title_Show As String

    '=================================================================================================
    Public var_PurOrderList_Title As String

    '=================================================================================================
    Public var_NewBussines_Title As String

    '=================================================================================================
    Public var_NewCompany_Title_Insert As String
    Public var_NewCompany_Title_Show As String

    '=================================================================================================
    Public var_NewNote_Title As String

    '=================================================================================================
    Public var_PersonRole_Title As String

    '=================================================================================================
    Public var_Site_Title_Insert As String
    Public var_Site_Title_Show As String

    '=================================================================================================
    Public var_Team_Title_Insert As String
    Public var_Team_Title_Show As String

    '=================================================================================================
    Public var_TODO_Title_Insert As String
    Public var_TODO_Title_Show As String

    '=================================================================================================
    Public var_User_Title_Insert As String
    Public var_User_Title_Show As String

    '=================================================================================================
    Public var_NoteDetail_Title As String
    ''' <summary>
    ''' The setter gives this the same text as var_TODO_Title_Insert, and the next field the same
    ''' text as var_NewNote_Title. Each pair is two fields, so one can change without the other.
    ''' </summary>
    Public var_NoteDetail_btnTODO As String
    Public var_NoteDetail_btnAddNoteToThread As String

    '=================================================================================================
    Public var_NotesList_Title_Company As String
    Public var_NotesList_Title_Contact As String
    Public var_NotesList_Title_User As String
    Public var_NotesList_btnContactDetail As String

    '=================================================================================================
    Public var_Offer_Title_Insert As String
    Public var_Offer_Title_Show As String
    Public var_Offer_btnAvans As String
    Public var_Offer_btnCreateBill As String
    Public var_Offer_btnSO As String

    '=================================================================================================
    Public var_OfferList_Title As String

    ''' <summary>
    ''' Unlike most list fields, this one and var_WorkingOrderList have no _Title suffix, so a
    ''' search for _Title names misses both.
    ''' </summary>
    Public var_SelerOrderList As String
    Public var_SelerOrder_Title_Insert As String
    Public var_SelerOrder_Title_Show As String

    '=================================================================================================
    Public var_TeamList_Title As String

    '=================================================================================================
    Public var_TODO_List_Title As String

    '=================================================================================================
    Public var_UserList_Title As String

    '=================================================================================================
    Public var_WorkingOrderList As String
    ''' <summary>
    ''' These are separate from the WorkOrder fields in the maintenance group. Both Show fields get
    ''' "Detalji radnog naloga", and changing one leaves the other as it was.
    ''' </summary>
    Public var_WorkingOrder_Title_Insert As String
    Public var_WorkingOrder_Title_Show As String

    '*****************************************************************************************************************************
    'PM 


    Public var_PM_TaskDelete_Obavjest As String
    ''' <summary>
    ''' Maintenance texts. Each of the six record types here (FuncLoc, Equipment, MeasurementPoint,
    ''' Obavjest, StrategyPlan, WorkOrder) has an _Edit title besides _Insert and _Show. The setter
    ''' fills every _Edit title with an "Izmjena ..." wording.
    ''' </summary>
    Public var_FuncLoc_Title_Insert As String
    Public var_FuncLoc_Title_Show As String
    Public var_FuncLoc_Title_Edit As String
    Public var_Equipment_Title_Insert As String
    Public var_Equipment_Title_Show As String
    Public var_Equipment_Title_Edit As String
    Public var_FuncLocEquStruct As String
    Public var_MeasurementPoint_Title_Insert As String
    Public var_MeasurementPoint_Title_Show As String
    Public var_MeasurementPoint_Title_Edit As String
    Public var_Obavjest_Title_Insert As String
    Public var_Obavjest_Title_Show As String
    Public var_Obavjest_Title_Edit As String
    Public var_PM_ObavjestList_Title As String
    Public var_StrategyPlan_Title_Insert As String
    Public var_StrategyPlan_Title_Show As String
    Public var_StrategyPlan_Title_Edit As String
    Public var_PM_MaintainPlanList_Title As String
    Public var_WorkOrder_Title_Insert As String
    Public var_WorkOrder_Title_Show As String
    Public var_WorkOrder_Title_Edit As String

    '#########################################################################################################################
    Public Sub lang_SetLanguageCROATIAN()
   

        ' Assigns the Croatian value of every text field it lists and does nothing else, so
        ' calling it again only reassigns the same values. Fields it does not list keep whatever
        ' they held before the call.
        var_PM_TaskDelete_Obavjest = "Želite li izbrisati odabrani unos?"
        ' The maintenance block is written first. Because every line writes a different field, or
        ' repeats the same value into one, the order of the blocks does not change the state left
        ' after the call.
        var_PM_MaintainPlanList_Title = "Lista planova održavanja"
        var_WorkOrder_Title_Insert = "Unos radnog naloga"
        ' Same text as var_WorkingOrder_Title_Show, which is set further down; the two fields stay
        ' independent.
        var_WorkOrder_Title_Show = "Detalji radnog naloga"
        var_WorkOrder_Title_Edit = "Izmjena radnog naloga"

        var_StrategyPlan_Title_Insert = "Unos plana održavanja"
        var_StrategyPlan_Title_Show = "Detalji  plana održavanja"
        var_StrategyPlan_Title_Edit = "Izmjena  plana održavanja"

        var_Obavjest_Title_Insert = "Unos obavijesti"
        var_Obavjest_Title_Show = "Detalji  obavijesti"
        var_Obavjest_Title_Edit = "Izmjena  obavijesti"

        var_PM_ObavjestList_Title = "Lista obavijesti"

        var_MeasurementPoint_Title_Insert = "Unos mjerne točke"
        var_MeasurementPoint_Title_Show = "Detalji  mjerne točke"
        var_MeasurementPoint_Title_Edit = "Izmjena  mjerne točke"

        ' The value names a hierarchy of functional locations and equipment. It is the only
        ' maintenance text here without a Title suffix in its field name.
        var_FuncLocEquStruct = "Hjerarhijska struktura funkcijskih lokacija i opreme"
        var_Equipment_Title_Insert = "Unos opreme"
        var_Equipment_Title_Show = "Detalji opreme"
        var_Equipment_Title_Edit = "Izmjena opreme"

        var_FuncLoc_Title_Insert = "Unos funkcionalne lokacije"
        var_FuncLoc_Title_Show = "Detalji funkcionalne lokacije"
        var_FuncLoc_Title_Edit = "Izmjena funkcionalne lokacije"

        ' The licence dialog has its own OK and Cancel fields with the same words, so changing
        ' these does not change that dialog.
        var_button_OK = "Prihvati"
        var_button_CANCEL = "Odustani"
        var_button_ADD = "Dodaj"
        var_button_CREATE = "Kreiraj"
        var_button_CHANGE = "Izmijeni"
        var_button_SAVE = "Pohrani"

        ' In Windows Forms a letter after & becomes the access key and the & is not shown; here
        ' Alt+T presses the button. Write && for a visible ampersand.
        var_button_FIND = "&Traži"
        var_button_REFRESH = "Osvježi podatke"
        var_button_DETAIL = "Detalji"
        var_button_DELETE = "Izbriši"
        var_button_PRINT = "Ispis"
        var_button_PRINT_OTPTRMNICA = "Ispis otpremnice"
        var_button_STORN = "Storniraj"
        ' "Korespodencija" also starts the three NotesList titles, but those are separate
        ' literals, so changing this caption leaves them as they are.
        var_button_COMUNICATIONS = "Korespodencija"
        var_button_NEW_NOTE = "Nova komunikacija"
        var_button_ADD_Attachment = "Dodaj prilog"
        var_button_REMOVE_Attachment = "Izbriši prilog"

        var_button_ADD_Business = "Dodaj djelatnost"
        var_button_REMOVE_Business = "Izbaci djelatnost"

        var_button_NEXT = "Sljedeća"
        var_button_PREVIOUS = "Prethodna"
        var_button_GET = "Dohvati"

        var_button_STOP_ALARM = "Zaustavi alarm"
        ' The same word is also held in the about and licence close-button fields; each must be
        ' changed separately.
        var_button_CLOSE = "Zatvori"
        var_button_HISTORY = "Povijest"

        '=================================================================================================

        var_WorkingOrderList = "Lista radnih naloga"
        ' Uses the word "Kreiranje" for creation, as the offer, material, order, bill, advance and
        ' article insert titles do. The user, team, site and company insert titles use "Dodaj"
        ' instead.
        var_WorkingOrder_Title_Insert = "Kreiranje novog radnog naloga"
        var_WorkingOrder_Title_Show = "Detalji radnog naloga"

        var_Analitics_Title = "Analitika"

        var_UserList_Title = "Lista korisnika"
        var_TODO_List_Title = "Lista zadataka"

        var_TeamList_Title = "Lista timova"

        ' This list title is a bare plural, unlike the "Lista ..." wording of most other list
        ' titles.
        var_OfferList_Title = "Ponude"

        var_SelerOrderList = "Lista prodajnih naloga"
        var_SelerOrder_Title_Insert = "Unos novog prodajnog naloga"
        var_SelerOrder_Title_Show = "Detalji prodajnog naloga"


        ' These three lines give the same values as the three lines just above. The fields end up
        ' the same, so removing either block changes nothing.
        var_SelerOrderList = "Lista prodajnih naloga"
        var_SelerOrder_Title_Insert = "Unos novog prodajnog naloga"
        var_SelerOrder_Title_Show = "Detalji prodajnog naloga"


        var_Offer_Title_Insert = "Kreiranje ponude"
        var_Offer_Title_Show = "Detalji ponude"
        ' These three offer captions are short nouns. The advance and bill dialogs have their own
        ' title fields with longer wordings.
        var_Offer_btnAvans = "Predujam"
        var_Offer_btnCreateBill = "Račun"
        var_Offer_btnSO = "Prodajni nalog"

        ' The trailing ": " is part of the value; keep it if text is joined after it.
        var_NotesList_Title_Company = "Korespodencija s firmom: "
        var_NotesList_Title_Contact = "Korespodencija s kontaktom: "
        var_NotesList_Title_User = "Korespodencija korisnika: "
        ' Same text as var_ContactDetails_Title; the two are separate fields.
        var_NotesList_btnContactDetail = "Detalji kontakta"

        var_NoteDetail_Title = "Poruka detaljno"
        var_NoteDetail_btnTODO = "Novi zadatak"
        var_NoteDetail_btnAddNoteToThread = "Nova iteracija"

        var_User_Title_Insert = "Dodaj novog korisnika"
        var_User_Title_Show = "Detalji korisnika"

        var_TODO_Title_Insert = "Novi zadatak"
        var_TODO_Title_Show = "Detalji zadatka"

        var_Team_Title_Insert = "Dodaj novi tim"
        var_Team_Title_Show = "Detalji tima"

        var_Site_Title_Insert = "Dodaj novu podružnicu"
        var_Site_Title_Show = "Detalji podružnice"

        var_PersonRole_Title = "Dodaj novu rolu"
        var_NewNote_Title = "Nova iteracija"
        var_NewContact_Title = "Dodaj novi kontakt"

        var_NewCompany_Title_Insert = "Dodaj novu firmu"
        var_NewCompany_Title_Show = "Detalji firme"

        var_NewBussines_Title = "Dodaj novu djelatnost"

        var_MyContacts_Title = "Moji kontakti"
        ' The setter gives this caption no access key, because it has no &.
        var_MyContacts_btnAddExisting = "+/- kontakt"

        var_Mail_Title = "Slanje e-Mail-a"
        var_Mail_btnSend = "Pošalji"

        var_Matrial_Title_Insert = "Kreiranje novog materijala"
        var_Matrial_Title_Show = "Detalji materijala"

        var_MatrialList_Title = "Lista materijala"

        var_PurOrder_Title_Insert = "Kreiranje nove narudžbe"
        var_PurOrder_Title_Show = "Detalji narudžbe"

        var_PurOrderList_Title = "Lista narudžbi"

        var_ContactDetails_Title = "Detalji kontakta"
        ' Same text as var_NewCompany_Title_Show; changing one does not change the other.
        var_ContactDetails_btnCompanyDetail = "Detalji firme"

        var_CompanyList_Title = "Lista firmi"
        ' The trailing space is part of the value.
        var_CompanyDetail_Title = "Firma "
        var_CompanyDetail_TitlePodruz = "Lista podružnica"

        var_CampaignList_Title = "Lista kampanja"
        var_CampaignContactDetail_Title = "Detalji kontakta kampanje"
        var_CampaignContactDetail_btnEditStatus = "Promjeni status"

        var_Campaign_Title_Insert = "Nova kampanja"
        var_Campaign_Title_Show = "Detalji kampanje"
        var_Campaign_btnSendMail = "Pošalji e-Mail"

        ' The bill list title names a ledger of outgoing invoices rather than following the "Lista
        ' ..." wording.
        var_BillList_Title = "Knjiga izlaznih računa"

        var_Bill_Title_Insert = "Kreiranje računa"
        var_Bill_Title_Show = "Detalji računa"

        var_Avans_Title_Insert = "Kreiranje predujma"
        var_Avans_Title_Show = "Detalji predujma"

        var_ArticleList_Title = "Lista artikala"

        var_Article_Title_Insert = "Kreiranje novog artikala"
        var_Article_Title_Show = "Detalji artikla"

        var_AddEC_Title_Add = "Dodavanje postojećeg kontakta u moje kontakte"
        var_AddEC_Title_All = "Svi kontakti"
        ' Each & marks the access-key letter of that button, as with the find button above.
        var_AddEC_btnAddContact = "&Dodaj u moje kontakte"
        var_AddEC_btnDelete = "&Izbriši"
        var_AddEC_btnDetails = "&Detalji kontakta"
        var_AddEC_btnRemoveContact = "&Izbaci"

        ' Title and progress text for sending e-mails.
        varSendMail_Title = "Slanje e-mailova"
        ' Like the database progress text further down, this ends in " ...".
        varSendMail_Message = "Slanje e-mailova u tjeku ..."

        varMessageBoxTitle_OK = "Info"
        varMessageBoxTitle_Error = "Greška"

        ' Progress text shown while data is fetched, paired with the database form's title on the
        ' next line.
        var_frm_DB_Message_DataReciving = "Dobavljanje podataka u tijeku ..."
        var_frm_DB_Title = "Spajanje na bazu podataka"

        '----------------------------sve za FORM ABOUT-------------------------------------------------
        var_frm_about_string_static_1 = "O programu"
        var_frm_about_string_static_2 = "Ime programa:"
        var_frm_about_string_static_3 = "Verzija:"
        var_frm_about_string_static_4 = "O proizvodaču"
        ' Labels 5 to 10 run name, address, tel, fax, email and web. This is the same order in
        ' which the six company fields are assigned below.
        var_frm_about_string_static_5 = "Ime:"
        var_frm_about_string_static_6 = "Adresa:"
        var_frm_about_string_static_7 = "Tel:"
        var_frm_about_string_static_8 = "Fax:"
        var_frm_about_string_static_9 = "Email:"
        var_frm_about_string_static_10 = "Web:"
        var_frm_about_string_static_11 = "Upozorenje"

        ' The product name also appears inside the about warning text and the activation success
        ' message, so a rename has to be made in all three strings.
        var_frm_about_string_prog_name = "PRODUX_PUTNI_NALOG"
        ' Fixed version text; it does not follow the assembly version.
        var_frm_about_string_prog_version = "1.0"
        ' These six contact values are assigned exactly as written, with no labels in them; the
        ' labels live in static fields 5 to 10.
        var_frm_about_string_company_name = "Primjer softver d.o.o."
        var_frm_about_string_company_address = "Primjerna ulica 1, 10000 Zagreb"
        var_frm_about_string_company_tel = "01/555 0100"
        var_frm_about_string_company_fax = "01/555 0101"
        var_frm_about_string_company_mail = "info@primjer-softver.example"
        var_frm_about_string_company_web = "www.primjer-softver.example"
        ' This single literal has no line breaks, so any wrapping has to come from whatever
        ' control shows it.
        var_frm_about_string_WARNING_TEXT = "PRODUX_PUTNI_NALOG program je u podpunosti kreirala tvrtka Primjer softver d.o.o. i polaže apsolutna prava na svaki njegov dio. Zabranjeno je razdvajanje, preprodaja ili korištenje bilo kojeg dijela ovog programa u bilo kakvu svrhu osim onu za koju je predviđena i koju je propisao proizviđač. Kršenje navedenih odredbi mogu prouzročiti kaznene sankcije u sudskom postupku i biti ce procesuirane do maksimalne kazne koju omogućuje zakon republike Hrvatske."
        ' Holds the same word as var_button_CLOSE, but in its own field.
        var_frm_about_string_btn_close = "Zatvori"

        ' Same text as static label 1; the caption and the label are set separately.
        var_frm_about_caption = "O programu"
        '===========================================================================================================================

    End Sub

    '#################################################################################################################################
    Public Function ReplaceCroatianCharacters(ByVal sInput As String) As String
        ' Maps the ten Croatian letters š, ž, đ, č, ć, upper and lower case, to their plain ASCII
        ' base letter and keeps the case, for example "Čaša Đurđa" becomes "Casa Durda". Other
        ' accented letters pass through unchanged. Replacement order does not matter, because no
        ' output letter is itself replaced.
        Try

            ' String.Replace returns a new string, so each result has to be assigned back to
            ' sInput.
            sInput = sInput.Replace("š", "s")
            ' sInput is passed ByVal, so reassigning it here changes only this method's copy of
            ' the reference. The caller's variable keeps the original string.
            sInput = sInput.Replace("Š", "S")
            ' String.Replace(String, String) compares ordinally, so only precomposed letters
            ' match. A š written as s plus a combining caron (U+030C) passes through with its
            ' caron still attached.
            sInput = sInput.Replace("Ž", "Z")
            sInput = sInput.Replace("ž", "z")
            ' The Đ here is U+0110. The look-alike Ð (U+00D0) is a different character and is not
            ' replaced.
            sInput = sInput.Replace("Đ", "D")
            sInput = sInput.Replace("đ", "d")
            ' Č and Ć both become C, and č and ć both become c, so the mapping cannot be reversed.
            ' For example, "Čačić" and "Ćaćič" both give "Cacic".
            sInput = sInput.Replace("Č", "C")
            sInput = sInput.Replace("č", "c")
            sInput = sInput.Replace("Ć", "C")
            sInput = sInput.Replace("ć", "c")

            ' Every replacement swaps one character for one, so the result has the input's length.
            ' For example, "Đurđevac" comes out as "Durdevac", eight characters each.
            Return sInput
        Catch ex As Exception
            ' A Nothing input makes Replace throw. The error is passed to ErrorFileWrite and
            ' sInput is returned as it stood, so callers get Nothing back rather than an
            ' exception.
            ErrorFileWrite("NoSpecCharacters: " & ex.ToString())
            Return sInput
        End Try
    End Function

End Module

' Defines the named integer codes the rest of the program uses for choices such as web service
' calls, modules, article and warehouse kinds, list and report kinds, print jobs, stock documents
' and calendar views. Every enum except the last pins each member to an explicit number. That
' keeps values fixed when members are added or moved, which matters wherever a code is stored or
' compared as a plain integer. With Option Strict Off, integers convert to these enums implicitly,
' and nothing stops a number that matches no member.
Option Strict Off
Option Explicit On

''' <summary>
''' This declaration has no Partial keyword. The compiler merges it with the Partial declarations of
''' the same module, so the enums here and the fields elsewhere form one module whose members are
''' reachable without qualification.
''' </summary>
Module mod_Global_FIN


#Region "ENUMS"

    ''' <summary>
    ''' Codes run from 1 to 7 without gaps. The value 0, which an unset variable of this type holds,
    ''' names no member.
    ''' </summary>
    Public Enum WebService_Info
        ECHO = 1
        POSLOVNI_PROSTOR_PODACI = 2
        RACUN_REALTIME = 3
        RACUN_NAKNADNO = 4
        RACUNI_NAKNADNO = 5
        RACUN_PROVJERA = 6
        NAPOJNICA = 7
    End Enum

    Public Enum PRODUX_MODULES
        PRODAJA = 1
        MALOPRODAJA = 2
        CLANARINE = 3
        BLAGAJNA = 4
        SERVIS = 5
        SALON_LJEPOTE = 5
        ''' <summary>
        ''' Numbering jumps from 5 to 7, so a stored 6 matches no member.
        ''' </summary>
        ROBNO = 7
        PROIZVODNJA = 8
    End Enum
    ''' <summary>
    ''' These are plain codes, not bit flags. For example, ROBNA Or USLUGA gives 1 Or 2 = 3, which
    ''' is MATERIJAL, not ROBNA_USLUGA (4).
    ''' </summary>
    Public Enum ARTIKLI_TIP
        ROBNA = 1
        USLUGA = 2
        MATERIJAL = 3
        ROBNA_USLUGA = 4
        ROBNA_MATERIJAL = 5
        ARTIKLI_S_NORMATIVOM = 6
        SVI = 7
    End Enum

    ''' <summary>
    ''' Numbering starts at 0, so a variable of this type left unassigned reads as DATABASE.
    ''' </summary>
    Public Enum ARTIKAL_DETAIL_SOURCE
        DATABASE = 0
        ARTICAL_LIST = 1
    End Enum

    Public Enum LISTA_OPTIONS
        PROVJERA_IZMJENA = 1
        DODAJ = 2
    End Enum


    Public Enum IMPOTR_FILE
        PRODAJNI_NALOG = 1
    End Enum
    ''' <summary>
    ''' VELEPRODAJA (1) and MALOPRODAJA (2) share their numbers with the same-named members of
    ''' SKLADISTE_TIP. Passing the integer from one type to the other keeps the meaning only for
    ''' those two, because PP_MARZA (3) lands on SVA.
    ''' </summary>
    Public Enum OFFER_TYPE
        VELEPRODAJA = 1
        MALOPRODAJA = 2
        PP_MARZA = 3
    End Enum

    Public Enum SERVISNI_NALOG_TIP
        SERVIS_OPCENITO = 1
        SERVIS_VOZILA = 2
        SALON = 3
    End Enum

    ''' <summary>
    ''' Value 9 is skipped, so IZLAZ is 10. Converting 9 to this type still succeeds, but the result
    ''' equals no member, and Enum.IsDefined returns False for it.
    ''' </summary>
    Public Enum Opcije_Zatvaranja
        UPLATA_ISPLATA = 1
        KOMPENZACIJA = 2
        STORNO = 3
        BRZO_ZATVARANJE = 4
        RACUN = 5
        ZADUZENJE = 6
        BLAGAJNA_UPLATA = 7
        BLAGAJNA_ISPLATA = 8
        IZLAZ = 10
    End Enum

    ''' <summary>
    ''' Only two sizes are defined, and 0 is not a member, so an unset variable matches neither.
    ''' </summary>
    Public Enum ETIKETE_SIZE
        SIZE_5_13 = 1
        SIZE_4_10 = 2
    End Enum

    ''' <summary>
    ''' These are separate codes, not flags. 1 Or 2 happens to give SVA (3), but MATERIJALNO (5)
    ''' equals 1 Or 4, so a value cannot be read bitwise.
    ''' </summary>
    Public Enum SKLADISTE_TIP
        VELEPRODAJNA = 1
        MALOPRODAJNA = 2
        SVA = 3
        CALC_NC = 4
        MATERIJALNO = 5
        RN_SO = 6
        PROLAZNO = 7
    End Enum

    ''' <summary>
    ''' Codes run from 1 to 8 without gaps, and EQUIPMENT_REPORTS is the highest.
    ''' </summary>
    Public Enum IZVJESTAJ_TIP
        CLANARINE = 1
        SALON = 2
        AUTOSERVIS = 3
        HOTEL = 4
        EVIDENCIJE = 5
        IZVJESTAJI_PROJEKTNI_MODUL = 6
        RADNI_NALOZI_OPERACIJE = 7
        EQUIPMENT_REPORTS = 8

    End Enum

    ''' <summary>
    ''' Numbers are not contiguous. 39 is skipped after LJECNICKI_NALOZI (38), and 44 to 49 are
    ''' skipped between ARTIKLI_NORMATIV_T2 (43) and MEM_ZADUZENJA_TIP (50). Counting members
    ''' therefore does not give the highest value.
    ''' </summary>
    Public Enum LISTA_VRSTA
        BILL_TYPES_LIST = 1
        SER_RADNJE_LIST = 2
        SER_PREDMET_SERVISA_LIST = 3
        FIN_GRUPE_MAIN = 4
        MEMBERSHIP_CARDS = 5
        BILL_DESCRIPTIONS = 6
        TOUCH_GRUPE = 7
        ARTIKLI_TOUCH_GRUPE = 8
        PUTNE_ISPRAVE = 9
        ''' <summary>
        ''' Several names here also appear in BW with other numbers; for example, TEHNOLOGIJE is 10
        ''' here and 108 in BW. Carrying the integer from one enum to the other yields a different
        ''' member or none, so match these by name.
        ''' </summary>
        TEHNOLOGIJE = 10
        TEHNOLOGIJA_GRUPE = 11
        MJESTA_TROSKA = 12
        TEH_STROJEVI = 13
        TEH_KORISNICI = 14
        OFFER_DESCRIPTIONS = 15
        STROJEVI = 16
        STROJEVI_LOKACIJE = 17
        STROJEVI_TIPOVI = 18
        EVIDENCIJE_VRSTE = 19
        ARTIKAL_AMBALAZA = 20
        EVIDENCIJE_VOZILO = 21
        EVIDENCIJE_STROJ = 22
        EVIDENCIJE_USER = 23
        LIST_URA_SN = 24
        EVIDENCIJE_TIPOVI_LIST_FOR_USERS_ADMINISTRATION = 25
        EVIDENCIJE_TIPOVI_USERS = 26
        PRO_LISTS = 27
        PRO_USERS_T2 = 28
        EXTERNAL_LISTA_PROJEKATA = 29
        EXTERNAL_PONUDA = 30
        EQUIPMENT_NAMES_LIST = 31
        EQUIPMENT_TEMPLATES = 32
        EQUIPMENT_PROPERTY_VALUES_LIST = 33
        EQUIPMENT_PROPERTY_LIST = 34
        EQUIPMENT_PARTS = 35
        RADNJE = 36
        EQUIPMENT_WORK_ORDERS = 37
        LJECNICKI_NALOZI = 38
        POMAGALA_LISTA = 40
        BILL_LIST = 41
        RM_DOC_LIST = 42
        ARTIKLI_NORMATIV_T2 = 43
        MEM_ZADUZENJA_TIP = 50
        OPERACIJE_DESCRIPTIONS = 51
        ACTIVE_KARTICE_PAYMENT_TYPES = 52
        SKLADISNE_LOKACIJE = 53
        ARTIKAL_LOKACIJE = 54
        IMPORT_ARTIKLI_TO_OPERACIJE = 55
        BILL_SPECIFICATIONS = 56
        LISTA_EKSTERNIH_PONUDA = 57
        LISTA_EKSTERNIH_IZDATNICA = 58
        LISTA_EKSTERNIH_RECEPATA = 59
        RESOURCE_TYPES = 60
        RESOURCE_LOKACIJE = 61
        ORDINACIJA_RECEPTI = 62
        MEM_MJERENJA_VRSTE = 63
        IMPORT_ARTIKLI_TO_PRIMKA = 64
        LISTA_ARTIKALA_NO_FIS = 65
        IMPORT_POCETNO_STANJE = 66
        IMPORT_IZDATNICA = 67
        TERMINALI = 68
    End Enum

    ''' <summary>
    ''' IZLAZ is 4 here but 10 in Opcije_Zatvaranja, so the shared name does not mean a shared
    ''' value.
    ''' </summary>
    Public Enum Opcije_Printanja
        LISTA = 1
        RACUNI = 2
        ZPC = 3
        IZLAZ = 4
    End Enum

    Public Enum SEARCH_FIELD
        ART_SIFRA = 1
        ART_NAZIV = 2
        FIND_STR = 3
    End Enum

    ''' <summary>
    ''' Members are grouped in numeric blocks that are not written in order: 1 to 3, then 1000 to
    ''' 1010, then 101 to 135, then the 1100s and 1200s, then 200 upward. Position in the source
    ''' therefore says nothing about a member's value. A new member must take a number not already
    ''' used by another block.
    ''' </summary>
    Public Enum BW
        TISKACI_GET_ALL = 1
        EXPORT_BILLS = 2
        EXPORT_SKLAD_DOC = 3

        SERVISNI_NALOZI_FILTER = 1000
        SERVISNI_NALOZI_FILTER_T5 = 1001
        SERVISNI_NALOZI_ARTIKLI_FILTER = 1002
        SER_IZV_Artikli_GetBy_FILTER = 1003
        SERVISNI_NALOZI_ARTGROUP_BY_KORISNIK = 1004
        SERVISNI_NALOZG_RASPOLOZIVOST_ARTIKALA = 1005
        SERVISNI_NALOZI_GET_DOCUMENTS = 1006
        SERVISNI_NALOZI_STROJEVI_FILTER = 1007
        SERVISNI_NALOZI_PLACANJA = 1008
        SERVISNI_NALOZI_GET_OTPREMLJENO = 1009
        SERVISN_NALOG_HISTORY = 1010

        ''' <summary>
        ''' This block starts at 101, skips 104 between 103 and 105, and then runs without gaps to
        ''' 135.
        ''' </summary>
        VOZILA_GET_DOCUMENTS_COUNTS = 101
        VOZILA_FILTER = 102
        EQUIPMENT_GET_DOCUMENTS_COUNTS = 103
        SER_RADNJE = 105
        SER_RANG_LISTA_KUPACA = 106
        SER_MATERIJALI_BY_NORMATIVS = 107
        TEHNOLOGIJE = 108
        TEHNOLOGIJA_GRUPE = 109
        TEH_STROJEVI = 110
        TEH_KORISNICI = 111
        OPERACIJE_FILTER = 112
        OPERACIJE_FILTER_V2 = 113
        SER_JOURNALS_FILTER = 114
        SER_GET_NOT_ENDED_JOURNAL = 115
        SER_GET_RADNI_LIST_DATA = 116
        SER_OPERACIJA_STATUS_UPDATE = 117
        OPERACIJE_FOR_USER = 118
        SER_REKAPITULACIJA_NALOGA = 119
        STROJEVI = 120
        STROJEVI_LOKACIJE = 121
        STROJEVI_TIPOVI = 122
        SER_REKAPITULACIJA_ZATVARANJA_NALOGA = 123
        SER_JOURNALS_FILTER_GROUP_BY_DATE = 124

        EQUIPMENT_NAMES_LIST_GETALL = 125
        EQUIPMENTS_GETBY_FILTER = 126
        SER_RADNJE_BY_FILTER = 127
        EQUIPMENT_TEMPLATES_GETALL = 128
        EQUIPMENT_PROPERTIE_VALUES_GETBY_PROPERTY_ID = 129
        EQUIPMENT_PROPERTIES_GETBY_TEMPLATE_ID = 130
        EQUIPMENTS_GET_ROOT_EQUIPMENTS = 131
        EQUIPMENTS_PARTS_GETBY_FILTER = 132
        EQUIPMENTS_GeByPartID = 133
        SYNC_TABLE_GET_ALL = 134
        SER_ARTIKLI_NALOGA = 135
        '************
        IZV_PROD_ART_MJESECI = 1111
        IZV_UDIO_ART_DJELATNOST = 1112
        IZV_VRIJEDNOST_NARUDZBE_DJELATNOST = 1113
        IZV_VRIJEDNOST_PRODAJE_ART = 1115

        IZV_OBRTAJ = 1116
        IZV_VRIJEDNOST_PROIZVODNJE = 1117
        IZV_GROUP_COMPANY_CONTACTS = 1118
        IZV_GROUP_ZBIRNO = 1119

        IZV_KUPCI = 1200
        IZV_DUZNICI = 1201
        IZV_ZBIRNO_NACINI_PLACANJA = 1202
        IZV_ZBIRNO_NACINI_PLACANJA_PO_DANIMA = 1203
        IZV_ZBIRNO_TAXES_PO_DANIMA = 1204
        IZV_ZBIRNO_KORISNICIMA = 1205
        IZV_RUC = 1206
        IZV_RUC_ARTIKLI = 1207
        IZV_IOS = 1208
        IZV_KARTICA_KUPCA = 1209
        IZV_IRA_GROUP = 1210

        IZV_DUGOVANJE_DOBAVLJACIMA = 1211
        IZV_COMPANY_GetAllBlockedCompanies = 1212
        IZV_FIN_OTVORENI_RACUNI_ZADUZENJA = 1213

        FIN_FINANCIJSKA_REKAPITULACIJA_PRODAJE = 1214

        IZV_NAPOJNICE = 1215
        '*****************
        FIS_POSLOVNI_PROSTOR_HISTORY = 200
        FIS_POSLOVNI_BY_ID = 201
        '************
        FIS_GET_BILLS_UNSIGNED = 202
        FIS_GET_BILLS_UNSSEND_FISKAL2 = 203
        '*****************
        REZERVATION_GET_BY_FILTER = 301
        REZERVATION_GET_BY_FILTER_WITH_ARTIKALS = 302
        REZERVATION_DETAIL = 303
        REZERVATION_INSERT = 304
        REZERVATION_UPDATE = 305
        REZERVATION_DELETE = 306
        REZERVATION_GET_BY_ID = 307
        RESOURSE_DETAIL = 308
        RESOURSE_GET_ALL = 309
        REZERVATION_STATUS_GET_ALL = 310
        RESOURCE_TYPES_ALLL = 311
        RESOURCE_LOKACIJE = 312
        BILL_DESCRIPTIONS_GET_ALL = 320
        BILL_DESCRIPTIONS_DETAIL = 321
        BILL_DESCRIPTIONS_INSERT = 322
        BILL_DESCRIPTIONS_UPDATE = 323
        BILL_DESCRIPTIONS_DELETE = 324
        BILL_DESCRIPTIONS_GET_BY_ID = 325

        REZ_CONTACT_GET_BY_FILTER = 330
        REZ_FIND_FREE_RESOURCE = 331
        REZ_CONTACT_DETAIL = 332
        REZ_CONTACT_INSERT = 333
        REZ_CONTACT_UPDATE = 334
        REZ_CONTACT_DELETE = 335
        '************
        MEM_INSERT_MEMBERSHIP = 410
        MEM_UPDATE_MEMBERSHIP = 411
        MEM_DELETE_MEMBERSHIP = 412
        MEM_GET_MEMBERSHIP_SETTINGS = 413
        MEM_GET_MEMBERSHIP_ALL = 414
        MEM_GET_MEMBERSHIP_BY_ID = 415
        MEM_GET_MEMBERSHIP_LOG = 416
        MEM_GET_MEMBERSHIP_FILTER = 417
        MEM_UPDATE_POSTAVKE = 418
        MEM_IZV_POSJETE_PO_DANIMA = 419
        MEM_IZV_POSJETE_PO_CLANOVIMA = 420
        MEM_ZADUZENJA_GET_BY_ID = 421
        MEM_ZADUZENJA_GET_BY_FILTER = 422
        MEM_ZADUZENJA_INSERT = 423
        MEM_ZADUZENJA_UPDATE = 424
        MEM_ZADUZENJA_UPLATNICE_GET_BY_FILTER = 425
        MEM_DUZNICI = 426
        MEM_IZV_CLANOVI_ZADUZENJA_DETAIL = 427
        MEM_IZV_CLANOVI_ZADUZENJA_GROUP = 428
        MEM_GET_MEMBERSHIP_TELRETRA_FILTER = 429
        MEM_ZADUZENJA_TIPOVI = 430
        MEMBERSHIPLOG_GetByFilter = 431
        MEM_MJERENJA_VRSTE = 432
        MEM_MJERENJA_INSERT = 433
        MEM_MJERENJA_UPDATE = 434
        MEM_MJERENJA_GET_BY_FILTER = 435
        MEM_MJERENJA_RANKINGR = 436
        MEM_MJERENJA_GET_BY_ID = 437

        '************
        LOYALTY_SETTINGS_UPDATE = 440
        LOYALTY_LIST_POINTS_TOTAL_FILTER = 441
        LOYALTY_LIST_POINTS_DETAIL_FILTER = 442

        '************
        UI_INSERT = 450
        UI_UPDATE = 451
        UI_DELETE = 452
        UI_GET_BY_ID = 453
        UI_GET_BY_FILTER = 454
        UI_GET_COUNT_BY_FILTER = 455
        UI_QUICK = 456
        '************
        BLG_GET_BY_FILTER = 500
        BLG_UPLATE_ISPLATE_GET_BY_FILTER = 501
        '***********
        EXPORT_SKLAD_DOC_TO_PRODUX = 510
        EXPORT_OFFER_TO_PRODUX = 512
        EXPORT_PRODUX_IVENTURA = 513
        EXPORT_SO_TO_PRODUX = 514
        EXPORT_SN_TO_PRODUX = 515
        EXPORT_PRODUX_TO_SWING = 516
        '************
        RM_DNEVNIK_SKLADISTA = 601
        RM_DOKUMENTI = 602
        RM_POSTABKE_GET = 603
        RM_POSTABKE_UPDATE = 604
        RM_KARTICA_ARTIKLA = 605
        RM_SKLADISTE_NA_DAN = 606
        RM_DOKUMENTI_GET_BY_FILTER = 607
        RM_ARTIKLI_DOSTUPNOST = 608
        RM_DOSTAVLJENI_FACTURIRANI_ARTIKLI_BY_FILTER = 609
        RM_DOKUMENT_BY_ID = 610
        RM_SKLADISTA = 611
        RM_REKAP_IZLAZA_PRODAJA = 612
        RM_REKAP_DOC = 613
        RM_REKAP_ARTIKALA = 614
        RM_NEFAKTURIRANO_GetBy_SO_ID = 615
        RM_REKAP_DOC_ARTIKLI = 616
        RM_REKAP_GROUP_ARTIKLI = 617
        RM_SWING_GetDocumentsToTransfer = 618
        ''' <summary>
        ''' These codes add a digit to RM_SKLADISTA (611), giving 6114 to 6119. They sit far above
        ''' the 600 block yet never collide with it, and 619 stays unused before
        ''' RM_REKAP_IZDATNICA_MT at 620.
        ''' </summary>
        RM_GET_NOT_FACTURED_OTPREMNICE = 6114
        RM_RECALCULATE_INVENTURA_PRICES_AND_COUNTS_ON_NEW_DATE = 6115
        FIX_SKLAD_DOK_DATA = 6116
        RM_ASSIGN_NOT_FACTURED_OTPREMNICE_TO_SO = 6117
        RM_PRIMKA_OTPREMNICA_ART_RECAPITULATION = 6118
        RM_IZV_ARTIKLI_NOT_0 = 6119

        RM_REKAP_IZDATNICA_MT = 620
        RM_REKAP_PP_MARZA_ULAZ = 621
        RM_REKAP_PP_MARZA_IZLAZ = 622
        RM_REKAP_PRIMKA_UR = 623
        RM_SKLADISTE_STANJE_BEZ_NAB_CIJENA = 624
        RM_SKLADISTE_STANJE_BEZ_NAB_CIJENA_ALL = 625
        RM_SKLADISTE_STANJE_BEZ_ARTIKALA_OTVORENIH_NALOGA = 626
        RM_SKLADISTA_SKLADISTE_REPRO_NORMATIVI = 627
        RM_IVENTURA_FILTAR = 628
        RM_IVENTURA_DETAIL = 629
        RM_MJESTA_TROSKA = 630
        RM_SKLADISTA_LOKACIJE = 631
        RM_REKAP_ULAZ_IZLAZ = 632
        RM_REKAP_ULAZ_IZLAZ_DETAIL = 633
        RM_IZV_OBLIGATORY_FILD_INSERT = 634
        '*************
        NORMATIV_DETAIL = 671
        NORMATIV_INSERT = 672
        NORMATIV_UPDATE = 673
        NORMATIV_DELETE = 674
        NORMATIV_GET_BY_ID = 675
        NORMATIV_KALKULACIJA = 676
        NORMATIV_FILTER = 677
        ARTIKLI_NORMATIV_T2 = 678
        ARTIKLI_LOKACIJE = 679
        '*************
        WO_DETAIL = 681
        WO_INSERT = 682
        WO_UPDATE = 683
        WO_DELETE = 684
        WO_GET_BY_ID = 685
        ''' <summary>
        ''' 6851 is WO_GET_BY_ID (685) with a digit appended. The same extension pattern gives 6114
        ''' to 6119 and 7691 to 7694.
        ''' </summary>
        WO_GET_BY_ID_PRINT = 6851
        WO_GET_BY_FILTER = 686


        WO_RASPOLOZIVOST = 687
        WO_MATERIJALI_BY_NORMATIVS = 688
        WO_GET_WO_BY_NORM_ID = 689
        WO_REFRESH_WO_SKLAD_DOK = 690
        WO_REFRESH_WO_PRM_NC = 691
        '*************
        FIN_OFFER_FILTER = 700
        FIN_BILL_FILTER = 701
        FIN_SELLER_ORDER_FILTER = 702
        FIN_UPLATEISPLATE_FILTER = 703
        FIN_ARTICLE_LIST = 704
        FIN_ARTICLE_LIST_WITH_STANJE = 705
        FIN_ARTIKLI_STANJE_REZERVACIJA_GeForWEB = 706
        FIN_ART_GROUP_MAIN = 707
        FIN_ARTICLE_DETAIL_WITH_STANJE = 708
        '*************
        FIN_BILL_GET_OPEN_AVANSI = 710
        FIN_IZV_PRODAJE_GRUPNI_PERIOD = 711
        FIN_IZV_PRODAJE_GRUPNI_PERIOD_MJESEC = 712
        FIN_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPI_ARTIKALA = 713
        FIN_ARTIKLI_BY_FILTER = 714
        FIN_REKAPITULACIJA_AVANSI = 715
        FIN_DNEVNI_UTRZAK_REKAPITULACIJA = 716
        FIN_TOUCH_GROUPS_ALL = 717
        FIN_TOUCH_GROUPS_ARTIKALS_BY_GROUP_ID = 718
        FIN_INITIALIZE_TOUCH_SETTINGS = 719
        FIN_DNEVNI_UTRZAK = 720
        FIN_REKAPITULACIJA_MATERIALS_BY_NORMATIVS_GetBy_SOLED_ARTICALS = 721
        FIN_UPLATNICE_FROM_BILL_GET_BY_FILTER = 722
        FIN_IZV_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_WITHOUT_NC = 723

        FIN_IZV_REKAPITULACIJA_OTPREMLJENE_FAKTURIRANE_ROBE = 724
        FIN_SELLER_ORDER_ARTICALS_FILTER = 725
        FIN_GET_ARTIKAL_AMBALAZA = 726
        SETTINGS_GetIspis = 727


        RM_PURCHASE_ORDER_ARTIKLI_FILTER = 728

        FIN_ZATVARANJA_AUTO = 729
        FIN_REKAPITULACIJA_MATERIALS_BY_NORMATIVS_GetBy_OTPREMNICE = 730
        FIN_POMAGALA_ALL = 731
        RECEPTI_BY_FILTER = 732

        FIN_BILLS_HZZO = 733

        FIN_UPLATNICE_FROM_SO_GET_BY_FILTER = 734
        DELTA_OMEGA_DELETE_UVOZ = 735
        FIN_MONRI_PAYMENSS = 736
        FIN_MONRI_TRANSACTIONS_FILTER = 737
        LISTA_ARTIKALA_NO_FIS = 738
        FIN_ULAZNI_RACUN_FILTER = 740
        FIN_CJENICI = 741

        FIN_BILL_TYPES = 742
        FIN_BILL_SPECIFICATIONS = 743
        '*************
        MP_BILL_FILTER = 754
        MP_ZBIRNO_NACINI_PLACANJA = 755
        MP_ZBIRNO_KORISNICIMA = 756
        MP_KNJIGA_POPISA = 757
        MP_ZAPISNICI_O_PROMJENI_CIJENA_FILTER = 758
        MP_ZAPISNICI_O_PROMJENI_CIJENA_GET = 759
        MP_ZAPISNICI_O_PROMJENI_CIJENA_RENUMERIRANJE = 760
        MP_KNJIGA_POPISA_GROPUED = 761
        MP_KARTICA_ARTIKLA = 763
        MP_NEUSKL_ARTIKLI = 764
        MP_REKAPITULACIJA_RACUNA = 765
        MP_KNJIGA_PROMETA = 766
        MP_REKAPITULACIJA_PRODAJE_ARTIKALA_SKL = 767
        MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP = 768
        MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_GROUP_ART = 769
        ''' <summary>
        ''' 7691 to 7694 extend MP_REKAPITULACIJA_PRODAJE_ARTIKALA_PP_GROUP_ART (769) with a
        ''' trailing digit. MP_POLOG_BY_ID then returns to the ordinary sequence at 770.
        ''' </summary>
        MP_REKAPITULACIJA_POPUSTA = 7691
        MP_REKAPITULACIJA_POPUSTA_GROUP = 7692
        FIN_REKAPITULACIJA_PRODAJE_ARTIKALA_FILTER = 7693
        MP_REKAPITULACIJA_PROMJENE_CIJENA = 7694
        MP_POLOG_BY_ID = 770
        MP_POLOG_GET_BY_FILTER = 771
        MP_IZV_PROMJENA_CIJENA = 772
        RACUNI_NAPOJNICE = 773
        SO_GET_DOCUMENTS = 781
        FIN_SO_IZV_REKAP = 782
        '*************
        PROJ_FILTER = 800
        PROJ_EXPENSE_INCOM_FILTER = 801
        PROJ_DETAIL = 802
        PROJ_PRINT = 803
        PROJ_REKAPITULACIJA = 804
        PROJ_JOURNALS_GROUP_NARUCITELJ = 805
        PROJ_JOURNALS_GROUP_PROJECT = 806
        PROJ_LISTDATA_GetALL = 807
        PRO_USERS_T2 = 808
        PROJ_TASK2_FILTER = 809
        '*************
        FIS_GET_KATALOG = 810
        '*************
        PUTNE_ISPRAVE_ALL = 900

        HTL_GUEST_BOOK = 901

        '*************
        EXTERNAL_LISTA_PROJEKATA = 9801
        EXTERNAL_OFFER = 9802
        '*************
        EVIDENCIJE_FILTER = 9901
        EVIDENCIJE_VRSTE = 9902
        EVIDENCIJE_TIPOVI = 9903
        EVIDENCIJE_TIPOVI_USER_RIGHTS_ADMINISTRATION = 9904
        EVIDENCIJE_TIPOVI_USERS_BY_TYPE_ID = 9905
        '*************

    End Enum



    ''' <summary>
    ''' Print codes run from 1 to 17 without gaps, so 0 names no print job.
    ''' </summary>
    Public Enum POS_PRINT
        RACUN_MP = 1
        TEST = 2
        DNEVNI_IZVJESTAJ = 3
        RACUNI_LISTA_OSNOVNO = 4
        REKAPITULACIJA_ARTIKLI = 5
        REKAPITULACIJA_ARTIKLI_PO_GRUPAMA = 6
        PRODAJA_PO_DANIMA = 7
        RACUNI_POPUSTI = 8
        OTPREMNICA = 9
        PONUDA = 10
        SO_NALOG = 11
        LADICA = 12
        TRANSACTION = 13
        OTKUPNI_BLOK = 14
        TRANSACTION_MONRI_SLIP = 15
        SN_PRIMKA = 16
        KUPON_BUS = 17
    End Enum

    Public Enum SKLADISNI_DOKUMENTI
        PRIMKA_KALKULACIJA = 1
        IZDATNICA = 2
        OTPREMNUCA = 3
        POVRATNICA_KUPCA = 4
        POVRATNICA_DOBAVLAJCU = 5
        POCETNO_STANJE = 6
        MEDUSKLADISNICA = 7
        INVENTURNI_MANJAK = 8
        INVENTURNI_VISAK = 9
        ODJAVA_KOMISIJE = 10
        ZAMJENA_ARTIKALA = 11
    End Enum

    ''' <summary>
    ''' No member has an explicit value, so the compiler numbers them from 0 in order: Day 0,
    ''' WorkWeek 1, Week 2, Month 3, GRID 4, TIME_LINE 5. An unset variable therefore reads as Day.
    ''' Inserting a member before TIME_LINE shifts every later number and changes the meaning of any
    ''' value stored as an integer.
    ''' </summary>
    Public Enum ViewStyleEnum

        Day
        WorkWeek
        Week
        Month
        GRID
        TIME_LINE

    End Enum
#End Region

End Module

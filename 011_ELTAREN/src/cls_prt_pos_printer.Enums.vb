''' <summary>
''' Printer interface of cls_settings_printer_info.CurrentPRINTER_INTERFACE, by name; the values are
''' those of Module1's mod_Const_PRINT_INTERFACE_* (10 COM, 20 LPT, 30 the third, port-less interface).
''' </summary>
Public Enum enum_prt_INTERFACE As Integer
    PRT_INTERFACE_SERIAL = 10
    PRT_INTERFACE_PARALELNI = 20
    PRT_INTERFACE_MREZNI = 30
End Enum

''' <summary>
''' Print job index of cls_prt_pos_printer.WIN_PRINT____START_MAIN, by name; the values are the ones the
''' PRINT_* methods of cls_prt_pos_printer send (12, the drawer, has no page).
''' </summary>
Public Enum PRINT_DEKLARACIJA As Integer
    fin_iofo_osnovno = 3
    fin_irl_osnovno = 4
    fin_irekap_osnovno = 5
    fin_irekap_osnovno_po_grupama = 6
    fin_iodan = 7
    fin_printRacuniNaPopustu = 8
    fin_printOtpremnice = 9
    fin_printPonuda = 10
    fin_printSINGLE_SO_NALOG = 11
    fin_printTransaction = 13
    fin_iekuponi = 14
    fin_printTransactionMONRY_SLIP = 15
    ser_printIzdatnicaDobavljacima = 16
    fin_iKuponBusa = 17
    fin_itinventura = 18
    posp_racun = 1700
    posp_test = 1900
End Enum

''' <summary>
''' FIN_REPORT.GROUP_LEVEL of the article recapitulation print: 0 no grouping, 1 by article group, 2 by main
''' group and group (the numbers frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP sets).
''' </summary>
Public Enum enGroupLevel As Integer
    Dive_1_Grupa = 0
    Dive_2_Grupe = 1
    Dive_2_Subrupe = 2
End Enum

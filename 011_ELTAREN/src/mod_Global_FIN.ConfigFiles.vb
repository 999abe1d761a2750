' Holds the names of the settings files, one slot per loaded settings object, and a fixed tax
' remark text. All of them are module-level fields, so the whole program reads and writes one
' shared copy. Option Strict Off lets code in this file use late binding and implicit narrowing
' conversions.
Option Strict Off
Option Explicit On
Imports System.IO

Imports System.Xml.Serialization



Partial Module mod_Global_FIN

#Region "CONFIG FAJLOVI"

#Region "FILE NAME"
    '***************************************************************
    'Konfiguracija
    'Konstante
    Public str_CONFIG_FILE_NAME_PrintInfo As String = "dux_print_main.bps"
    ''' <summary>
    ''' These names are Public fields rather than Const, so any code can reassign them at run time.
    ''' None of them carries a directory part.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_Print As String = "dux_F_I_L_E_print.txt"
    Public str_CONFIG_FILE_NAME_IzgledRacuna As String = "bpos_rac.bps"
    Public str_CONFIG_FILE_NAME_Maloprodaja As String = "dux_maloprodaja.set"
    Public str_CONFIG_FILE_NAME_Fiskalizacija As String = "dux_fisk.set"
    Public str_CONFIG_FILE_NAME_CertifikatSettings As String = "dux_certinf.set"
    Public str_CONFIG_FILE_NAME_Certifikat As String = "certifikat.pfx"
    Public str_CONFIG_FILE_NAME_sms As String = "dux_sms.set"
    Public str_CONFIG_FILE_NAME_barcode_scanner As String = "dux_barcode.set"
    Public str_CONFIG_FILE_NAME_kartica_konobar As String = "dux_kartica_kon.set"
    Public str_CONFIG_FILE_NAME_display_kupac As String = "dux_disp_kupac.set"

#End Region

    ''' <summary>
    ''' No settings field has an initializer, so each holds Nothing until something assigns it. Code
    ''' that reads one earlier gets Nothing.
    ''' </summary>
    Public varConfig_MALOPRODAJA As cls_settings_maloprodaja
    Public varConfig_IZGLED_RACUNA As cls_settings_izgled_racuna
    Public varConfig_FISKALIZACIJA As cls_settings_fiskalizacija
    Public varConfig_CERTIFIKAT As cls_settings_certifikat
    Public varConfig_SMS As cls_settings_sms
    Public varConfig_BARCODE_SCANNER As cls_settings_barcode_skener
    Public varConfig_KARTICA_KONOBAR As cls_settings_kartica_konobar
    Public varConfig_DISPLAY_KUPAC As cls_settings_display_kupac
    Public varConfig_InfoObjPrintMain As cls_settings_printer_info

#End Region

    ''' <summary>
    ''' A fixed Croatian sentence stating that the special tax was charged under the law on special
    ''' tax on motor vehicles. As a Public field, it can be replaced at run time.
    ''' </summary>
    Public G_PP_Description As String = "Poseban porez je obračunat u skladu s odredbama Zakona o posebnom porezu na motorna vozila."

End Module

' Holds fiscalization and point-of-sale settings as a serializable object. It stores IDs for the
' payment device, business premises and warehouse in parallel MP and VP sets, along with the MP
' payment method. It also holds the POS receipt header, footer and picture position, plus on/off
' switches for till behaviour. The constructor turns on four options. Every other field keeps its
' .NET default (False, 0 or Nothing) until other code sets it.
Imports System.Security.Cryptography.X509Certificates

<Serializable()>
Public Class cls_settings_fiskalizacija
    Public v_HostName As String
    Public v_Oznaka_Slijednosti As String
    ''' <summary>
    ''' The _MP and _VP fields mirror each other: the same three IDs are kept separately for each
    ''' set.
    ''' </summary>
    Public ID_NaplIDatnog_Uredaja_MP As Integer
    Public ID_PoslovnogProstora_MP As Integer
    Public SKLADISTE_MP_ID As Integer
    Public ID_NaplIDatnog_Uredaja_VP As Integer
    Public ID_PoslovnogProstora_VP As Integer
    Public SKLADISTE_VP_ID As Integer
    Public MP_NACIN_PLACANJA_ID As Integer

    ''' <summary>
    ''' The payment method is stored as text here, next to the numeric MP_NACIN_PLACANJA_ID.
    ''' </summary>
    Public MP_NACIN_PLACANJA As String
    Public MP_NACIN_PLACANJA_PTF As String
    Public MP_ISPIS_INDEX As Integer
    Public MP_ARTIKAL_SEARCH_INDEX As Integer
    Public MP_POS_PRINT_TWO_LINES_BILL As Boolean
    Public MP_POS_PRINT_TWO_LINES_IZVJESTAJ As Boolean
    Public MP_POS_HEADER As String
    Public MP_POS_FOOTER As String
    Public MP_POS_HEADER_BOLD_FIRST_LINE As Boolean
    Public MP_POS_HEADER_CENTER As Boolean
    Public MP_POS_PIC_X As Integer


    Public MP_POS_PIC_Y As Integer
    Public KNJIGA_POPOSA_GROUP_RACUNE_ZA_DAN As Boolean
    Public AUTO_LADICA_OPEN As Boolean
    Public MANUAL_RABAT_CHANGE As Boolean
    Public POVRAT_NOVCA As Boolean
    Public SWITCH_ON_OFF_UPIT_ZA_POTPISIVANJE_RACUNA As Boolean
    Public SWITCH_ON_BLAGAJNA As Boolean
    Public KOLICINA_ON_ENTER_PRESS As Boolean
    Public AUTENTICATE_ON_BILL_CLOSE As Boolean
    Public AUTO_UNFISCAL_CHECK As Boolean
    Public AUTO_POLOG_IZNOS As Double
    Public POS_BILL_PRINT_COPPY As Boolean
    Public ARTIKAL_ADDED_SOUND As Boolean
    Public AUTO_ARTIKLI_OPEN As Boolean
    Sub New()
        Try
            ' Only these four Boolean options start as True; all other switches start as False.
            AUTO_UNFISCAL_CHECK = True
            POVRAT_NOVCA = True

            MP_POS_HEADER_BOLD_FIRST_LINE = True
            MP_POS_HEADER_CENTER = True

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

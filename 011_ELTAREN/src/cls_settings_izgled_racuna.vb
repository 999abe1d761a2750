''' <summary>
''' How the POS bill looks (header lines, what is shown, closing strings, logo and barcode sizes).
''' Serialized to the local settings file like the other cls_settings_* objects.
''' </summary>
<Serializable()>
Public Class cls_settings_izgled_racuna

    ''' <summary>
    ''' No field has an initializer, so a newly created object has every flag False, every size 0
    ''' and every string Nothing until it is assigned.
    ''' </summary>
    Public var_CONFIG_Printer_BillHeaderCentered As Boolean
    Public var_CONFIG_Printer_BillHeader_Show_KaficType As Boolean
    Public var_CONFIG_Printer_BillHeader_Show_ImeKafica As Boolean
    Public var_CONFIG_Printer_BillHeader_Show_KaficAddressPlace As Boolean
    Public var_CONFIG_Printer_BillHeader_Show_CompanyName As Boolean
    Public var_CONFIG_Printer_BillHeader_Show_CompanyAddressPlace As Boolean
    Public var_CONFIG_Printer_BillHeader_Show_Company_MB As Boolean
    Public var_CONFIG_Printer_BillHeader_Show_Company_OIB As Boolean
    Public var_CONFIG_Printer_BillHeader_Show_CompanyVlasnik As Boolean
    Public var_CONFIG_Printer_Bill_Show_Table As Boolean
    Public var_CONFIG_Printer_Bill_Show_Konobar As Boolean
    Public var_CONFIG_Printer_Show_KasaName As Boolean
    Public var_CONFIG_Printer_Show_NacinPlacanja As Boolean
    Public var_CONFIG_Printer_Show_Narucitelj As Boolean
    Public var_CONFIG_Printer_Show_Sat As Boolean
    Public var_CONFIG_Printer_Show_REKAP_POREZA As Boolean
    Public var_CONFIG_Printer_Show_EURO As Boolean
    ''' <summary>
    ''' Unlike the other Show fields, this one is an Integer, so it holds a number rather than an
    ''' on/off flag.
    ''' </summary>
    Public var_CONFIG_Printer_Bill_Show_R As Integer
    Public var_CONFIG_Printer_PrintArticleListInTwoLines As Boolean
    Public var_CONFIG_Printer_BottomStrings_centered As Boolean
    ''' <summary>
    ''' This string and the two end messages start as Nothing, not an empty string, so calling Trim
    ''' or a similar method on them before they are assigned throws.
    ''' </summary>
    Public var_CONFIG_Printer_StatString_PDV_Included As String
    Public var_CONFIG_Printer_StatString_END_MESSAGE_1 As String
    Public var_CONFIG_Printer_StatString_END_MESSAGE_2 As String
    Public var_CONFIG_Printer_OpenLadica As Boolean
    Public var_CONFIG_Printer_DoublePrintBill As Boolean
    Public var_CONFIG_Printer_Show_Image_LOGO As Boolean
    ''' <summary>
    ''' Width and height are stored separately, so the logo's shape is not fixed to a square.
    ''' </summary>
    Public var_CONFIG_Printer_Image_LOGO_Width As Integer
    Public var_CONFIG_Printer_Image_LOGO_Height As Integer
    Public var_CONFIG_Printer_Show_Image_BARCODE As Boolean
    ''' <summary>
    ''' The barcode uses the same separate width and height as the logo.
    ''' </summary>
    Public var_CONFIG_Printer_Image_BARCODE_Width As Integer
    Public var_CONFIG_Printer_Image_BARCODE_Height As Integer

End Class

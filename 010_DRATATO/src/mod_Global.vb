''' <summary>
''' Global state shared by every module of the suite: the loaded settings, the connection string,
''' the licence flags, lists cached after their first load, the colour theme, and the helpers that
''' read DataRow values and prepare values for stored procedure parameters.
''' The settings and the logged user are declared in mod_Global.State.vb.
''' </summary>
Partial Public Module mod_Global

#Region "FILES AND PATHS"
    ''' <summary>
    ''' Folder of the program, ending with a separator, so that G_ApplicationPath &amp; G_ConfigFile
    ''' is a full path.
    ''' </summary>
    Public G_ApplicationPath As String = System.Windows.Forms.Application.StartupPath & "\"
    ''' <summary>The serialized BASE_Postavke_Local (local settings) beside the program.</summary>
    Public G_ConfigFile As String = "dux_postavke.set"
    ''' <summary>The saved login (user name and password) of the login screen.</summary>
    Public G_LoginFile As String = "dux_login.set"
    Public G_ConString As String
#End Region

#Region "LICENCE AND PROGRAM STATE"
    Public G_LicenceStruct As New LicenceInformation
    ''' <summary>Set once the usage report of this run was sent (mod_Functions.LicenceReportLog).</summary>
    Public G_LICENCE_REPORTED As Boolean
    Public G_LICENCE_REPORTED_IN_PROGRESS As Boolean
    Public G_LICENCE_REPORTED_DATE As Date
    ''' <summary>True while the program is closing, so a backup started now ends the program.</summary>
    Public G_APP_EXIT As Boolean
    Public G_IsLogged As Boolean
    ''' <summary>Set when a user was saved, so lists of users know to reload.</summary>
    Public bUserListChanged As Boolean
#End Region

#Region "LANGUAGE"
    ''' <summary>Texts of the language table (LNG_NAME -> LNG_VALUE_HR), read by SetControlStatic.</summary>
    Public G_HASH_LANGUAGE As Hashtable
    Public G_IS_LANGUAGE_LOADED As Boolean
#End Region

#Region "CACHED LISTS"
    ' Each list is loaded on first use (If G_X Is Nothing Then load) and set to Nothing to reload.
    Public G_TaxGroups As DataTable
    Public G_Valute As DataTable
    Public G_AllUsers As DataTable
    Public G_Companies As DataTable
    Public G_AllContacts As DataTable
    Public G_PersonRole As DataTable
    Public G_Bussines As DataTable
    Public G_PAYMENT_TYPES As DataTable
    Public G_PAYMENT_TYPES_FISKAL As DataTable
    Public G_PREDLOSCI As DataTable
    Public G_RESOURCES As DataTable
    Public G_MEMBERSHIPS_ALL As DataTable
    Public G_MEMBERSHIPS_TYPES As DataTable
    Public G_MEMBERSHIPS_TITLES As DataTable
    Public G_CRM_CHANELS As DataTable
    Public G_CRM_TYPES As DataTable
    Public G_CampaignStatuses As DataTable
    Public G_Jedinica_mjere As DataTable
    Public G_Materials As DataTable
    Public G_MaterialCategory As DataTable
    Public G_PurchareOrderStatus As DataTable
    Public G_WO_Status As DataTable
    Public G_PM_HIERARCHY As DataTable
    Public G_MaintailPlanCiklus As DataTable
    Public G_PM_ObavjestiList As DataTable
    Public G_PM_WO_List As DataTable
    Public G_PM_WO_Status As DataTable
    Public G_KONTA_TELRAVO As DataTable
    Public G_NOTES_STATUSES As DataTable
    Public G_ORGANIZATION_UNITS As DataTable
    Public G_OCUPATIONS As DataTable
    Public G_QUANTITY_CODES As DataTable
    ''' <summary>Bill types (BS_ID, BS_NAZIV). ELTAREN's mod_Global_FIN keeps a list of its own under this name.</summary>
    Public G_BILL_SPECIFICATIONS As DataTable
    ''' <summary>Databases of the installation (DB_NAZIV, DB_CONNECTION_STRING).</summary>
    Public G_APP_BAZE As DataTable
    ''' <summary>Shifts of G_RS_SMJENE_DATE (work hours).</summary>
    Public G_RS_SMJENE_DT As DataTable
    Public G_RS_SMJENE_DATE As Date
    ''' <summary>Users signed in at the work-hours terminal (RS_USER_ID, RS_DATE_START, RS_DATE_EXPECTED_END).</summary>
    Public G_RS_LOGIRANI_KORISNICI As DataTable

    ' Towns, post codes and countries for the address combos (mod_Functions.AutoCompleteCityZipCountry).
    Public G_ZIP_view As DataView
    Public G_Country_view As DataView
    Public G_acscCity As AutoCompleteStringCollection
    Public G_acscZIP As AutoCompleteStringCollection
    Public G_acscCountry As AutoCompleteStringCollection
#End Region

#Region "COLOURS AND FONTS"
    Public Var_Color_PanelBackground As Color = Color.FromArgb(191, 219, 255)
    Public Var_Color_FormBackground As Color = Color.FromArgb(101, 147, 207)
    Public Var_Color_TitleBackground As Color = Color.FromArgb(21, 29, 41)
    Public Var_Color_FontColor As Color = Color.White
    Public Var_Color_Mode_Edit As Color = Color.White
    Public Var_Color_Mode_ReadOnly As Color = Color.FromArgb(191, 219, 255)

    Public Var_Font_Mode_ReadOnly As Font = New Font("Tahoma", 8.25!, FontStyle.Regular)
    Public Var_Font_Mode_Edit As Font = New Font("Tahoma", 8.25!, FontStyle.Regular)
    Public Var_Font_LinkLabel As Font = New Font("Tahoma", 8.25!, FontStyle.Underline)
    Public Var_Font_H1_Mode_ReadOnly As Font = New Font("Tahoma", 12.0!, FontStyle.Bold)
    Public Var_Font_H1_Mode_Edit As Font = New Font("Tahoma", 12.0!, FontStyle.Bold)

    ''' <summary>
    ''' Light, middle and dark shade of each colour of the administration combo cmbGUI_COLOR, in its
    ''' order: blue, purple, green, yellow, orange, red (BASE_Postavke_Local.BASE_GUI_COLOR).
    ''' </summary>
    Private ReadOnly m_GUI_THEMES As Integer()() = {
        New Integer() {&HBFDBFF, &H6593CF, &H151D29},
        New Integer() {&HE1D5F0, &H8E6BBF, &H2B1D3D},
        New Integer() {&HD3EDCB, &H6AA85A, &H1E3318},
        New Integer() {&HFAF0C3, &HD6B43C, &H3D3210},
        New Integer() {&HFCDDC2, &HE08A3C, &H40230B},
        New Integer() {&HF7CFCF, &HC94C4C, &H3D1414}}

    ''' <summary>
    ''' Sets the colour variables to theme iTheme; an index outside the list gives the first (blue).
    ''' </summary>
    Private Sub SetThemeColors(ByVal iTheme As Integer)
        If iTheme < 0 OrElse iTheme >= m_GUI_THEMES.Length Then iTheme = 0
        Dim t As Integer() = m_GUI_THEMES(iTheme)
        Var_Color_PanelBackground = Color.FromArgb(255, Color.FromArgb(t(0)))
        Var_Color_FormBackground = Color.FromArgb(255, Color.FromArgb(t(1)))
        Var_Color_TitleBackground = Color.FromArgb(255, Color.FromArgb(t(2)))
        Var_Color_Mode_ReadOnly = Var_Color_PanelBackground
        Var_Color_Mode_Edit = Color.White
        Var_Color_FontColor = Color.White
    End Sub
#End Region

#Region "ENUMS"
    Public Enum RECORD_MODE
        RM_EDIT = 1
        RM_PREVIEW = 2
        RM_ADD = 3
    End Enum

    Public Enum enumFormMode
        EDIT_DATA = 1
        VIEW_DATA = 2
        [READONLY] = 2
        ADD_ACTION = 3
    End Enum

    Public Enum G_enumFormMode
        EDIT_DATA = 1
        VIEW_DATA_STATIC = 2
        CREATE_NEW_RECORD = 3
    End Enum

    Public Enum enumTreBoxMode
        Edit = 1
        Read = 2
        Add = 3
    End Enum

    ''' <summary>Kinds of scale/peripheral (BASE_Postavke_Local.PERIFERIJA_VAGA_TYPE); 0 = none.</summary>
    Public Enum G_PERIFERIJA_TYPE
        NONE = 0
    End Enum

    Public Enum UltraGridColumnType
        TextType = 0
        CheckType = 1
        DecimalType = 2
        TextBtnEditType = 3
    End Enum

    ''' <summary>Opening mode of the company list.</summary>
    Public Enum enumAction
        VP_LISTA = 1
    End Enum

    ''' <summary>Actions of DRATATO's frm_BASE_DB_Get that are named rather than numbered.</summary>
    Public Enum ENUM_DB_ACTIONS
        _DB_REINDEX = 6
    End Enum

    ''' <summary>List types of DRATATO's frm_ITEM_LIST that are named rather than numbered.</summary>
    Public Enum ENUM_LANG_ELEMENT_PARENT
        _Remote = 1000
    End Enum
#End Region

#Region "GET_VALUE"
    ''' <summary>
    ''' The value of column key, or Nothing for DBNull, a missing column or a missing row. Nothing
    ''' becomes 0, "" or Date.MinValue in the caller's conversion.
    ''' </summary>
    Public Function GetValue(ByVal oRow As DataRow, ByVal key As String) As Object
        Try
            If oRow Is Nothing OrElse oRow.Item(key) Is DBNull.Value Then Return Nothing
            Return oRow.Item(key)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetValue(ByVal oRow As DataRowView, ByVal key As String) As Object
        If oRow Is Nothing Then Return Nothing
        Return GetValue(oRow.Row, key)
    End Function

    Public Function GetValue(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal key As String) As Object
        Try
            If oRow Is Nothing OrElse oRow.Cells(key).Value Is DBNull.Value Then Return Nothing
            Return oRow.Cells(key).Value
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>The value of column key as text; "" for DBNull, Nothing or a missing column.</summary>
    Public Function GetStringValue(ByVal oRow As DataRow, ByVal key As String) As String
        Dim o As Object = GetValue(oRow, key)
        If o Is Nothing Then Return ""
        Return o.ToString
    End Function

    Public Function GetStringValue(ByVal oRow As DataRowView, ByVal key As String) As String
        If oRow Is Nothing Then Return ""
        Return GetStringValue(oRow.Row, key)
    End Function

    Public Function GetStringValue(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal key As String) As String
        Dim o As Object = GetValue(oRow, key)
        If o Is Nothing Then Return ""
        Return o.ToString
    End Function

    ''' <summary>A single value (e.g. a combo's Value) as text; "" for DBNull or Nothing.</summary>
    Public Function GetStringValue(ByVal oValue As Object) As String
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return ""
        Return oValue.ToString
    End Function

    Public Function GetValueString(ByVal oRow As DataRow, ByVal key As String) As String
        Return GetStringValue(oRow, key)
    End Function

    Public Function GetValueString(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal key As String) As String
        Return GetStringValue(oRow, key)
    End Function
#End Region

#Region "CHECK (values for stored procedure parameters)"
    ' An unset value (0, "", Date.MinValue, Guid.Empty, Nothing, DBNull) or one that cannot be
    ' converted is sent as DBNull, so the column stays NULL and a foreign key is not violated.

    Public Function CheckInteger(ByVal oValue As Object) As Object
        Try
            If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return DBNull.Value
            ' A flag has no unset state and goes on as it is (several Bit parameters pass here).
            If TypeOf oValue Is Boolean Then Return oValue
            If TypeOf oValue Is String Then
                If Not IsNumeric(oValue) Then Return DBNull.Value
                oValue = CLng(oValue)
            End If
            If CLng(oValue) = 0 Then Return DBNull.Value
            Return oValue
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    Public Function CheckString(ByVal oValue As Object) As Object
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return DBNull.Value
        Dim s As String = oValue.ToString
        If s.Trim = "" Then Return DBNull.Value
        Return s
    End Function

    Public Function CheckDate(ByVal oValue As Object) As Object
        Try
            If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return DBNull.Value
            Dim d As Date
            If TypeOf oValue Is Date Then
                d = CDate(oValue)
            ElseIf Not Date.TryParse(oValue.ToString, d) Then
                Return DBNull.Value
            End If
            If d = Date.MinValue OrElse d.Year < 1753 Then Return DBNull.Value
            Return d
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    Public Function CheckGUID(ByVal oValue As Object) As Object
        Try
            If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return DBNull.Value
            Dim g As Guid
            If TypeOf oValue Is Guid Then
                g = CType(oValue, Guid)
            ElseIf Not Guid.TryParse(oValue.ToString, g) Then
                Return DBNull.Value
            End If
            If g = Guid.Empty Then Return DBNull.Value
            Return g
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    ''' <summary>An image as bytes; Nothing or an empty array is sent as DBNull.</summary>
    Public Function CheckImage(ByVal oValue As Object) As Object
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then Return DBNull.Value
        If TypeOf oValue Is Byte() Then
            If CType(oValue, Byte()).Length = 0 Then Return DBNull.Value
            Return oValue
        End If
        If TypeOf oValue Is Image Then
            Using ms As New IO.MemoryStream
                CType(oValue, Image).Save(ms, Imaging.ImageFormat.Png)
                Return ms.ToArray
            End Using
        End If
        Return DBNull.Value
    End Function
#End Region

#Region "NUMBERS"
    ''' <summary>An amount with two decimals and thousands separators of the current culture.</summary>
    Public Function DoubleToString(ByVal dValue As Double) As String
        Return dValue.ToString("#,##0.00")
    End Function

    ''' <summary>An amount with two decimals and a dot, for XML and web services.</summary>
    Public Function DoubleToStringDot(ByVal dValue As Double) As String
        Return dValue.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region

End Module

''' <summary>
''' What the licence check found: whether the licence is valid and which modules it covers.
''' </summary>
Public Structure LicenceInformation
    Public licence_valid As Boolean
    Public IS_MAIN_PACKAGE_Registered As Boolean
    Public IS_CRM_Registered As Boolean
    Public IS_Campaigns_Registered As Boolean
    Public IS_PutniNalozi_Registered As Boolean
    Public IS_Prodaja_Registered As Boolean
    Public IS_ProjectManagment_Registered As Boolean
    Public IS_Robno_Registered As Boolean
    Public IS_Maloprodaja_Registered As Boolean
    Public IS_Servis_Registered As Boolean
    Public IS_Clanarine_Registered As Boolean
    Public IS_Blagajna_Registered As Boolean
    Public IS_Proizvodnja_Registered As Boolean
    Public IS_BackOffice_Registered As Boolean
    Public IS_OPERACIJE_ACTIVITY_Registered As Boolean
    Public IS_HOTEL_Registered As Boolean
End Structure

Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.NetworkInformation

''' <summary>
''' The licence of this installation: a serial number issued to a licensee for one computer. The
''' serial, the licensee and the modules it was issued for are kept in a local file; whether they
''' are valid for this computer is decided only by the licence web service (TelravoLic).
''' Also the binary (de)serialization of objects to files used for every local settings file.
''' </summary>
Public Module mod_Licenca

    ''' <summary>The licence as entered on frm_BASE_Licence_insert and saved in var_lic_file.</summary>
    <Serializable()>
    Public Structure licence_structure
        Public serial_number As String
        Public user_name As String
        ''' <summary>Codes of the licensed modules, comma separated: the names of the
        ''' LicenceInformation flags between IS_ and _Registered (e.g. "MAIN_PACKAGE,CRM,Prodaja").</summary>
        Public modules As String
    End Structure

    Public var_licence_structure As licence_structure
    ''' <summary>The licence file beside the program.</summary>
    Public var_lic_file As String = "dux_licenca.set"

    ''' <summary>Processor ID, BIOS serial number and MAC address of this computer, joined by "-".</summary>
    Public var_lic_full_HW_ID As String = ""
    ''' <summary>A number computed from var_lic_full_HW_ID; the licence is issued for it.</summary>
    Public var_lic_computer_id_calculated As String = "0"
    Public var_lic_CPU_ID As String = ""
    Public var_lic_BIOS_SN As String = ""
    Public var_lic_MAC As String = ""

    ''' <summary>Answer of the licence service for a licence that is valid for this computer.</summary>
    Private Const LIC_SERVICE_OK As Integer = 777

#Region "FILE"
    ''' <summary>
    ''' Writes oObject to sPath with the binary formatter, replacing the file. The object's type must
    ''' be marked Serializable. Errors go to the caller.
    ''' </summary>
    Public Sub modFile_SaveObject_Serialized(ByVal oObject As Object, ByVal sPath As String)
        Using fs As New FileStream(sPath, FileMode.Create, FileAccess.Write)
            Dim bf As New BinaryFormatter
            bf.Serialize(fs, oObject)
        End Using
    End Sub

    ''' <summary>
    ''' The object saved in sPath by modFile_SaveObject_Serialized, or Nothing when there is no such
    ''' file. A file that cannot be read throws.
    ''' </summary>
    Public Function modFile_GetObject_Deserialized(ByVal sPath As String) As Object
        If Not File.Exists(sPath) Then Return Nothing
        Using fs As New FileStream(sPath, FileMode.Open, FileAccess.Read)
            Dim bf As New BinaryFormatter
            Return bf.Deserialize(fs)
        End Using
    End Function
#End Region

#Region "LICENCE"
    ''' <summary>
    ''' Reads the licence file into var_licence_structure (empty when there is none) and computes
    ''' the hardware ID and the computer ID of this computer.
    ''' </summary>
    Public Sub mod_lic_GetLICstructure()
        Try
            Dim o As Object = modFile_GetObject_Deserialized(G_ApplicationPath & var_lic_file)
            If o Is Nothing Then
                var_licence_structure = New licence_structure
            Else
                var_licence_structure = CType(o, licence_structure)
            End If
        Catch ex As Exception
            var_licence_structure = New licence_structure
        End Try
        If var_licence_structure.serial_number Is Nothing Then var_licence_structure.serial_number = ""
        If var_licence_structure.user_name Is Nothing Then var_licence_structure.user_name = ""
        If var_licence_structure.modules Is Nothing Then var_licence_structure.modules = ""

        var_lic_CPU_ID = lic_GetWMI("Win32_Processor", "ProcessorId")
        var_lic_BIOS_SN = lic_GetWMI("Win32_BIOS", "SerialNumber")
        ' Without WMI (Mono) the machine ID of the system stands for the BIOS serial number.
        If var_lic_BIOS_SN = "" AndAlso File.Exists("/etc/machine-id") Then var_lic_BIOS_SN = File.ReadAllText("/etc/machine-id").Trim.ToUpper
        var_lic_MAC = lic_GetMAC()
        var_lic_full_HW_ID = var_lic_CPU_ID & "-" & var_lic_BIOS_SN & "-" & var_lic_MAC
        var_lic_computer_id_calculated = lic_CalculateComputerID(var_lic_full_HW_ID).ToString
    End Sub

    ''' <summary>Saves the licence entered by the user (frm_BASE_Licence_insert) to the licence file.</summary>
    Public Sub mod_lic_SaveLICstructure(ByVal sSerial As String, ByVal sUserName As String, ByVal sModules As String)
        Dim l As New licence_structure
        l.serial_number = sSerial.Trim
        l.user_name = sUserName.Trim
        l.modules = sModules.Trim
        modFile_SaveObject_Serialized(l, G_ApplicationPath & var_lic_file)
        var_licence_structure = l
    End Sub

    ''' <summary>
    ''' Asks the licence service whether serial sSerial, with the licensee and modules of the licence
    ''' file, is valid on the computer lComputerID. Sets G_LicenceStruct: licence_valid and the
    ''' flags of the licensed modules on a valid answer, all False otherwise (no serial, a refusal,
    ''' or no answer). Returns licence_valid.
    ''' </summary>
    Public Function mod_lic_CheckLicence(ByVal lComputerID As Long, ByVal sSerial As String) As Boolean
        G_LicenceStruct = New LicenceInformation
        If sSerial Is Nothing OrElse sSerial.Trim = "" Then Return False
        Try
            Dim sCompany As String = ""
            Dim sOIB As String = ""
            Try
                sCompany = G_Postavke_DB.COMPANY.CompanyName
                sOIB = G_Postavke_DB.COMPANY.OIB
            Catch ex As Exception
            End Try

            Dim oWS As New org.telravo.www.TelravoLic
            oWS.Timeout = 30000
            Dim oResult As org.telravo.www.Struct_Result = oWS.Telravo_LicenceInsert(var_licence_structure.user_name, sSerial.Trim, var_licence_structure.modules, var_lic_CPU_ID, var_lic_BIOS_SN, var_lic_MAC, sCompany, sOIB, "CHECK", lComputerID.ToString)

            If oResult IsNot Nothing AndAlso oResult.INFO_VALID = LIC_SERVICE_OK Then
                ' The structure is boxed so that the flags can be set by name.
                Dim oLic As Object = New LicenceInformation
                For Each sCode As String In var_licence_structure.modules.Split(","c)
                    Dim fi As Reflection.FieldInfo = GetType(LicenceInformation).GetField("IS_" & sCode.Trim & "_Registered", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If fi IsNot Nothing Then fi.SetValue(oLic, True)
                Next
                GetType(LicenceInformation).GetField("licence_valid").SetValue(oLic, True)
                G_LicenceStruct = CType(oLic, LicenceInformation)
            End If
        Catch ex As Exception
            G_LicenceStruct = New LicenceInformation
        End Try
        Return G_LicenceStruct.licence_valid
    End Function

    ''' <summary>A positive number below 10^9 computed from the characters of sHW.</summary>
    Private Function lic_CalculateComputerID(ByVal sHW As String) As Long
        Dim lID As Long = 17
        For Each c As Char In sHW
            lID = (lID * 31 + AscW(c)) Mod 999999937L
        Next
        Return lID
    End Function

    ''' <summary>The first value of sProperty of WMI class sClass; "" where WMI is not available.</summary>
    Private Function lic_GetWMI(ByVal sClass As String, ByVal sProperty As String) As String
        Try
            Using oSearcher As New System.Management.ManagementObjectSearcher("SELECT " & sProperty & " FROM " & sClass)
                For Each oItem As System.Management.ManagementObject In oSearcher.Get
                    If oItem(sProperty) IsNot Nothing Then Return oItem(sProperty).ToString.Trim
                Next
            End Using
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>The MAC address of the first network card that is not a loopback.</summary>
    Private Function lic_GetMAC() As String
        Try
            For Each oNic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces.OrderBy(Function(n) n.Id)
                If oNic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                    Dim sMAC As String = oNic.GetPhysicalAddress.ToString
                    If sMAC <> "" AndAlso sMAC.Trim("0"c) <> "" Then Return sMAC
                End If
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function
#End Region

End Module

Imports Newtonsoft.Json.Linq

''' <summary>
''' Check of an EU VAT number in the VIES service (REST: &lt;url&gt;/ms/&lt;country&gt;/vat/&lt;number&gt;).
''' The service address comes from My.Settings (DRATATO_VIES_Url).
''' </summary>
Public Class API_VIES

    Public Class VIES_Result
        ''' <summary>False when the service could not be asked; ErrorMessage says why.</summary>
        Public Property Success As Boolean
        Public Property ErrorMessage As String = ""
        Public Property Valid As Boolean
        Public Property CountryCode As String = ""
        Public Property FullVatNumber As String = ""
        Public Property Name As String = ""
        Public Property Address As String = ""
    End Class

    ''' <summary>
    ''' sTaxNumber may carry its country prefix ("HR12345678903"); without one the country is the
    ''' code of sCountry (a country name of the DRZAVE list or a two-letter code), else HR.
    ''' </summary>
    Public Shared Async Function Provjeri_TAX_NUMBER_Async(ByVal sTaxNumber As String, ByVal sCountry As String) As Task(Of VIES_Result)
        Dim oResult As New VIES_Result
        Dim sNumber As String = If(sTaxNumber, "").Replace(" ", "").Trim.ToUpperInvariant
        If sNumber.Length > 2 AndAlso Char.IsLetter(sNumber(0)) AndAlso Char.IsLetter(sNumber(1)) Then
            oResult.CountryCode = sNumber.Substring(0, 2)
            sNumber = sNumber.Substring(2)
        Else
            oResult.CountryCode = CountryCodeOf(sCountry)
        End If
        oResult.FullVatNumber = oResult.CountryCode & sNumber
        Try
            Using oClient As New System.Net.Http.HttpClient
                Dim sJson As String = Await oClient.GetStringAsync(My.MySettings.Default.DRATATO_VIES_Url.TrimEnd("/"c) & "/ms/" & oResult.CountryCode & "/vat/" & Uri.EscapeDataString(sNumber))
                Dim oJson As JObject = JObject.Parse(sJson)
                Dim sUserError As String = If(oJson.Value(Of String)("userError"), "VALID")
                If sUserError <> "VALID" AndAlso sUserError <> "INVALID" Then
                    oResult.ErrorMessage = sUserError
                    Return oResult
                End If
                oResult.Success = True
                oResult.Valid = oJson.Value(Of Boolean?)("isValid").GetValueOrDefault
                oResult.Name = If(oJson.Value(Of String)("name"), "")
                oResult.Address = If(oJson.Value(Of String)("address"), "")
            End Using
        Catch ex As Exception
            oResult.ErrorMessage = If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message)
        End Try
        Return oResult
    End Function

    Private Shared Function CountryCodeOf(ByVal sCountry As String) As String
        sCountry = If(sCountry, "").Trim
        If sCountry.Length = 2 Then Return sCountry.ToUpperInvariant
        If G_Country_view IsNot Nothing AndAlso sCountry <> "" Then
            For Each oRow As DataRow In G_Country_view.Table.Rows
                If String.Equals(GetStringValue(oRow, "DRZ_NAZIV"), sCountry, StringComparison.OrdinalIgnoreCase) Then Return GetStringValue(oRow, "DRZ_CODE")
            Next
        End If
        Return "HR"
    End Function

End Class

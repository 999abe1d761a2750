Imports Newtonsoft.Json

''' <summary>
''' Client of the court register's public data service: the record of a company by its OIB.
''' The service address comes from My.Settings (DRATATO_SudskiRegistar_Url).
''' </summary>
Public Class cls_SudskiRegistarAPI

    ''' <summary>
    ''' The register's record of the company with this OIB; an empty record when the register has
    ''' none (the partner card then says "Nema podataka!").
    ''' Connection errors are thrown to the caller.
    ''' </summary>
    Public Function GetCompanyDetailFromSudskiRegistar(ByVal sOIB As String) As CompanyDetail
        Dim sUrl As String = My.MySettings.Default.DRATATO_SudskiRegistar_Url.TrimEnd("/"c) &
            "/detalji_subjekta?tip_identifikatora=oib&identifikator=" & Uri.EscapeDataString(sOIB.Trim) & "&expand_relations=true"
        Using oClient As New System.Net.Http.HttpClient
            Dim oResponse = oClient.GetAsync(sUrl).Result
            If oResponse.StatusCode = Net.HttpStatusCode.NotFound Then Return New CompanyDetail
            oResponse.EnsureSuccessStatusCode()
            Return JsonConvert.DeserializeObject(Of CompanyDetail)(oResponse.Content.ReadAsStringAsync().Result)
        End Using
    End Function

End Class

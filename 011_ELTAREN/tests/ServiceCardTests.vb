Imports System.Data.SqlClient

''' <summary>
''' The service order's card (frm_SER_ServisniNalog_BASE) saved on a start that has not loaded the fiscal settings (the
''' launcher loads them only while fiscalisation is on): what was typed on the card is stored.
''' </summary>
Public Class ServiceCardTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True}
    End Sub

    Private Shared Function Exec(ByVal sSql As String, ByVal ParamArray args() As Object) As Object
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                For i As Integer = 0 To args.Length - 1
                    oCmd.Parameters.AddWithValue("@p" & i, args(i))
                Next
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub ServiceOrderKeepsWhatWasTypedWithoutLoadedFiscalSettings()
        Dim sTag As String = Tag()
        Exec("INSERT INTO COMPANY (CompanyName) VALUES (@p0)", "Servis " & sTag)
        Exec("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES (@p0)", "Popravak " & sTag)
        Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0)", "Zaprimljen " & sTag)
        Exec("INSERT INTO ORGANISATION_UNITS (OU_NAME) VALUES (@p0)", "Radiona " & sTag)
        varConfig_FISKALIZACIJA = Nothing
        Dim iID As Integer
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_SER_ServisniNalog_BASE
                    frm.Show()
                    frm.SetMode(3)
                    With frm.m_Nalog
                        .COMPANY_ID = CInt(Exec("SELECT MAX(COMPANY_ID) FROM COMPANY WHERE CompanyName = @p0", "Servis " & sTag))
                        .VRSTA_ID = CInt(Exec("SELECT MAX(SNV_ID) FROM SERVISNINALOZI_VRSTA WHERE SNV_NAME = @p0", "Popravak " & sTag))
                        .STATUS_ID = CInt(Exec("SELECT MAX(SNS_ID) FROM SERVISNINALOZI_STATUS WHERE SNS_NAME = @p0", "Zaprimljen " & sTag))
                        .OrganisationUnitID = CInt(Exec("SELECT MAX(OU_ID) FROM ORGANISATION_UNITS WHERE OU_NAME = @p0", "Radiona " & sTag))
                        .USR_ID_ODRADIO = 1
                    End With
                    C(frm, "txtPredmetServisa").Text = "Perilica"
                    C(frm, "txtPredmetModel").Text = "WM-100"
                    C(frm, "txtOpisKvara").Text = "Ne centrifugira"
                    Press(frm, "btnSave")
                    iID = frm.m_Nalog.ID
                    Press(frm, "btnClose")
                End Using
            End Sub)
        Assert.Empty(lShown)
        Dim oNalog As New SER_Nalog(iID)
        Assert.Equal({"Perilica", "WM-100", "Ne centrifugira"}, {oNalog.PROIZVOD_OPREMA, oNalog.PROIZVOD_MODEL, oNalog.OPIS_KVARA})
    End Sub

End Class

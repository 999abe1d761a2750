Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The car service order's vehicle (its model and chassis number go on the order): a new one from the vehicle list.
''' </summary>
Public Class ServiceVehicleTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
    End Sub

    ' The vehicle list as the car service order opens it, for the order's partner: Novi opens the vehicle card, which
    ' refuses a vehicle without registration and chassis number, then stores the one typed for that partner; the list
    ' shows it and Odaberi gives it.
    <Fact>
    Public Sub NewVehicle_FromTheVehicleList()
        Dim s As String = Tag()
        Dim iComp As Integer = CInt(Scalar("INSERT INTO COMPANY (CompanyName) VALUES ('Vlasnik " & s & "'); SELECT LAST_INSERT_ID()"))
        Dim iChosen As Integer
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_SER_VozilaLista(New BASE_FILTER With {.CompanyID = iComp}, True)
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_SER_Vozilo)(
                        Sub(v)
                            C(v, "txtMODEL").Text = "Golf VII"
                            Press(v, "btnSave")
                            C(v, "txtREGISTRACIJA").Text = "ZG-" & s
                            C(v, "txtSASIJA").Text = "WVW" & s
                            Press(v, "btnSave")
                            v.Close()
                        End Sub, Sub() Press(frm, "btnNew")))
                    Dim grd As UltraGrid = Ctl(Of UltraGrid)(frm, "grdItems")
                    grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).Single(Function(r) CStr(r.Cells("VZ_REGISTRACIJA").Value) = "ZG-" & s)
                    Press(frm, "btnOK")
                    iChosen = frm.CHOSED_ID
                End Using
            End Sub)
        Assert.Equal({"Unesite registraciju ili broj šasije!", "Spremljeno!"}, lShown)
        Dim oVozilo As New cls_Vozilo(iChosen)
        Assert.Equal("Golf VII|WVW" & s & "|" & iComp, oVozilo.MODEL & "|" & oVozilo.SASIJA & "|" & oVozilo.VLASNIK_COMPANY_ID)
    End Sub

End Class

Imports System.Data.SqlClient

''' <summary>
''' ELTAREN's settings and maintenance screens (frm_ADMIN_*) against the SQL stand-in: values typed into a
''' screen are saved by its own Spremi (DB_SETTINGS, the local settings file) and a wrong value is refused.
''' </summary>
Public Class AdminTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_admin_" & Guid.NewGuid().ToString("N").Substring(0, 6)) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
    End Sub

    Private Shared Function Fld(Of T As Control)(ByVal frm As Form, ByVal sMember As String) As T
        Return CType(frm.Controls.Find("fld" & sMember, True)(0), T)
    End Function

    Private Shared Sub Exec(ByVal sSql As String, ByVal ParamArray args() As Object)
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                For i As Integer = 0 To args.Length - 1
                    oCmd.Parameters.AddWithValue("@p" & i, args(i))
                Next
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' The offer settings: folder, prefix and validity go to DB_SETTINGS, the local template to the settings
    ' file; a folder that does not exist and a negative validity are refused and nothing is written.
    <Fact>
    Public Sub OfferSettingsAreSavedAndWrongValuesRefused()
        Dim sFolder As String = G_ApplicationPath.TrimEnd(Path.DirectorySeparatorChar)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_Admin_Offer
                    frm.Show()
                    Fld(Of TextBox)(frm, "FIN_OFFER_PATH").Text = Path.Combine(sFolder, "nema")
                    Fld(Of NumericUpDown)(frm, "FIN_OFFER_DAYS_VALID").Value = 15
                    Assert.False(frm.SaveSettings())
                    Fld(Of TextBox)(frm, "FIN_OFFER_PATH").Text = sFolder
                    Fld(Of NumericUpDown)(frm, "FIN_OFFER_DAYS_VALID").Value = -3
                    Assert.False(frm.SaveSettings())
                    Assert.False(frm.IsChanged)
                    Fld(Of NumericUpDown)(frm, "FIN_OFFER_DAYS_VALID").Value = 15
                    Fld(Of TextBox)(frm, "OFFER_PREFIX").Text = "PON-"
                    Fld(Of TextBox)(frm, "TEMPLATE_OFFER_VP").Text = "PONUDA_VP.rdlc"
                    Fld(Of CheckBox)(frm, "FIN_ALLOW_OFFER_CHANGE").Checked = True
                    Assert.True(frm.SaveSettings())
                    Assert.True(frm.IsChanged)
                End Using
            End Sub)
        Assert.Equal(3, lShown.Count)
        Dim oDB As New BASE_Postavke_System
        Assert.Equal(sFolder, oDB.FIN_OFFER_PATH)
        Assert.Equal(15, oDB.FIN_OFFER_DAYS_VALID)
        Assert.Equal("PON-", oDB.OFFER_PREFIX)
        Assert.True(oDB.FIN_ALLOW_OFFER_CHANGE)
        Dim oLocal As BASE_Postavke_Local = modFile_GetObject_Deserialized(G_ApplicationPath & G_ConfigFile)
        Assert.Equal("PONUDA_VP.rdlc", oLocal.TEMPLATE_OFFER_VP)
    End Sub

    ' Card bills booked under the wrong card type are moved to another card type; a move to a payment type
    ' of another fiscal kind (card -> cash) is refused by the screen and leaves the bills as they were.
    <Fact>
    Public Sub CardTypeChangeMovesBillsOnlyWithinTheSameFiscalKind()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Exec("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_PTF_ID) VALUES (@p0, 2), (@p1, 2), (@p2, 1)", "Visa " & sTag, "Master " & sTag, "Gotovina " & sTag)
        G_PAYMENT_TYPES = Nothing
        Dim dtPT As DataTable = New DAL_DB_BASE_MODUL(G_ConString).BASE_PAYMENTTYPES_GetAll()
        Dim idOf = Function(s As String) CInt(dtPT.Select("PAY_NAME = '" & s & " " & sTag & "'")(0)("PAY_ID"))
        Dim iVisa As Integer = idOf("Visa"), iMaster As Integer = idOf("Master"), iCash As Integer = idOf("Gotovina")
        Dim dDay As New Date(2031, 3, 2, 10, 0, 0)
        For i As Integer = 1 To 3
            Exec("INSERT INTO BILLS (BL_LABEL, BL_DATE_DOCUMENT, BL_PAY_ID, BL_FIS_TOTAL) VALUES (@p0, @p1, @p2, 10)", "R-" & sTag & "-" & i, dDay, If(i < 3, iVisa, iCash))
        Next
        Dim iChanged As Integer = -2
        MessageBoxesOf(
            Sub()
                Using frm As New frm_ADMIN_KarticaVrstaPromjena
                    frm.Show()
                    CType(frm.Controls.Find("dtpFrom", True)(0), DateTimePicker).Value = dDay.Date
                    CType(frm.Controls.Find("dtpTo", True)(0), DateTimePicker).Value = dDay.Date
                    frm.SetPayType(True, iVisa)
                    frm.SetPayType(False, iCash)
                    Assert.Equal(-1, frm.ChangePayType())
                    frm.SetPayType(False, iMaster)
                    iChanged = frm.ChangePayType()
                End Using
            End Sub)
        Assert.Equal(2, iChanged)
        Using oConn As New SqlConnection(G_ConString)
            oConn.Open()
            Dim oCmd As New SqlCommand("SELECT COUNT(*) FROM BILLS WHERE BL_LABEL LIKE @p0 AND BL_PAY_ID = @p1", oConn)
            oCmd.Parameters.AddWithValue("@p0", "R-" & sTag & "-%")
            oCmd.Parameters.AddWithValue("@p1", iMaster)
            Assert.Equal(2, CInt(oCmd.ExecuteScalar()))
            oCmd.Parameters("@p1").Value = iCash
            Assert.Equal(1, CInt(oCmd.ExecuteScalar()))
        End Using
    End Sub
End Class

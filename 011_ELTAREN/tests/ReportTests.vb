Imports System.Data.SqlClient

''' <summary>The report forms (frm_IZV_*) through ELTAREN's own code against the SQL stand-in.</summary>
Public Class ReportTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_ConnString As String

    Public Sub New(ByVal oDB As StartDatabase)
        m_ConnString = oDB.ConnString
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    Private Sub Exec(ByVal sSql As String)
        Using oConn As New SqlConnection(m_ConnString)
            oConn.Open()
            Using oCmd As New SqlCommand(sSql, oConn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PaymentTypeReport_SumsTheBills_PrintsThem_AndRefusesAReversedPeriod()
        ' Three bills in March 2031: two by bank transfer (125 + 45.20), one in cash (25); one in April stays out.
        Exec("INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_PTF_ID) VALUES ('Gotovina test', 1), ('Virman test', 3);" & vbCrLf &
             "INSERT INTO BILLS (BL_LABEL, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT, BL_PAY_ID) VALUES" &
             " ('1-T-1', 100, 25, '2031-03-01 10:00', (SELECT PAY_ID FROM PAYMENT_TYPES WHERE PAY_NAME = 'Virman test'))," &
             " ('2-T-1', 40, 5.2, '2031-03-02 11:00', (SELECT PAY_ID FROM PAYMENT_TYPES WHERE PAY_NAME = 'Virman test'))," &
             " ('3-T-1', 20, 5, '2031-03-02 12:00', (SELECT PAY_ID FROM PAYMENT_TYPES WHERE PAY_NAME = 'Gotovina test'))," &
             " ('4-T-1', 80, 20, '2031-04-01 12:00', (SELECT PAY_ID FROM PAYMENT_TYPES WHERE PAY_NAME = 'Gotovina test'))")

        Dim oFilter As New BASE_FILTER With {.DateFrom = New Date(2031, 3, 1), .DateTo = New Date(2031, 3, 31)}
        Dim frm As frm_IZV_ZBIRNO_NAC_PLAC_ORI = Nothing
        ' Opening the report runs it for the filter it was given.
        Assert.Empty(MessageBoxesOf(Sub()
                                        frm = New frm_IZV_ZBIRNO_NAC_PLAC_ORI(oFilter, False, False)
                                        frm.Show()
                                    End Sub))
        Try
            Dim dtRes As DataTable = frm.ResultTable
            Assert.Equal(2, dtRes.Rows.Count)
            Dim rVirman As DataRow = dtRes.Select("PAY_NAME = 'Virman test'").Single()
            Assert.Equal(2, CInt(rVirman("BROJ_RACUNA")))
            Assert.Equal(170.2, CDbl(rVirman("IZNOS")), 2)
            Assert.Equal(195.2, frm.GetTotal("IZNOS"), 2)
            Assert.Equal(35.2, frm.GetTotal("PDV"), 2)

            ' The print goes through frm_Report into the report stand-in: a PDF with the rows.
            Dim oRep As frm_Report = Nothing
            Assert.Empty(MessageBoxesOf(Sub() oRep = frm.PrepareReport()))
            Assert.NotNull(oRep)
            Dim sMime As String = "", sEnc As String = "", sExt As String = ""
            Dim aStreams As String() = Nothing
            Dim aWarn As Microsoft.Reporting.WinForms.Warning() = Nothing
            Dim aPdf As Byte() = oRep.rptViewer.LocalReport.Render("PDF", Nothing, sMime, sEnc, sExt, aStreams, aWarn)
            oRep.Dispose()
            Dim sPdf As String = Text.Encoding.GetEncoding(28591).GetString(aPdf)
            Assert.StartsWith("%PDF", sPdf)
            Assert.Contains("Virman test", sPdf)
            Assert.Contains("Gotovina test", sPdf)

            ' The grid goes to an Excel workbook (Office Open XML, a zip).
            Dim sXls As String = Path.Combine(Path.GetTempPath(), "izv_" & Guid.NewGuid().ToString("N") & ".xls")
            frm.ExportExcel(sXls)
            Dim aXls As Byte() = File.ReadAllBytes(sXls)
            File.Delete(sXls)
            Assert.True(aXls.Length > 100 AndAlso aXls(0) = AscW("P"c) AndAlso aXls(1) = AscW("K"c))

            ' A period that ends before it starts is refused with a message and the result stays.
            CType(frm.Controls.Find("dtStart", True).Single(), DateTimePicker).Value = New Date(2031, 3, 31)
            CType(frm.Controls.Find("dtEnd", True).Single(), DateTimePicker).Value = New Date(2031, 3, 1)
            Dim bRun As Boolean = True
            Assert.Single(MessageBoxesOf(Sub() bRun = frm.RunFind()))
            Assert.False(bRun)
            Assert.Equal(2, frm.ResultTable.Rows.Count)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Ios_ListsWhatIsOpenAtTheDay_AndWillNotPrintWithoutAPartner()
        ' A partner with two bills (125 and 45.20); 50 of the first is paid on 5 May, after the IOS day (4 May).
        Exec("INSERT INTO COMPANY (CompanyName, OIB) VALUES ('IOS Partner d.o.o.', '98765432106');" & vbCrLf &
             "INSERT INTO BILLS (BL_LABEL, BL_COMPANY_ID, BL_PRICE, BL_PDV, BL_DATE_DOCUMENT, BL_DATE_VALUTA) VALUES" &
             " ('10-I-1', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '98765432106'), 100, 25, '2032-05-01 10:00', '2032-05-10')," &
             " ('11-I-1', (SELECT COMPANY_ID FROM COMPANY WHERE OIB = '98765432106'), 40, 5.2, '2032-05-02 10:00', '2032-05-12');" & vbCrLf &
             "INSERT INTO ZATVARANJA (ZAT_DATUM, ZAT_IZNOS, ZAT_BL_ID) SELECT '2032-05-05', 50, BL_ID FROM BILLS WHERE BL_LABEL = '10-I-1'")
        Dim iCompanyID As Integer
        Using oConn As New SqlConnection(m_ConnString)
            oConn.Open()
            Using oCmd As New SqlCommand("SELECT COMPANY_ID FROM COMPANY WHERE OIB = '98765432106'", oConn)
                iCompanyID = CInt(oCmd.ExecuteScalar())
            End Using
        End Using

        ' As the reports menu opens it: the day in DateFrom, here with the partner chosen.
        Dim oFilter As New BASE_FILTER With {.DateFrom = New Date(2032, 5, 4), .CompanyID = iCompanyID, .CompanyName = "IOS Partner d.o.o."}
        Dim frm As frm_IZV_IOS = Nothing
        Assert.Empty(MessageBoxesOf(Sub()
                                        frm = New frm_IZV_IOS(oFilter, False, False)
                                        frm.Show()
                                    End Sub))
        Try
            Assert.Equal(2, frm.ResultTable.Rows.Count)
            Assert.Equal(170.2, frm.GetTotal("OTVORENO"), 2)
            Assert.Equal(0.0, frm.GetTotal("PLACENO"), 2)

            ' A day after the payment: the first bill is open for 75 only.
            CType(frm.Controls.Find("dtEnd", True).Single(), DateTimePicker).Value = New Date(2032, 5, 6)
            Assert.Empty(MessageBoxesOf(Sub() Assert.True(frm.RunFind())))
            Assert.Equal(120.2, frm.GetTotal("OTVORENO"), 2)

            Dim oRep As frm_Report = Nothing
            Assert.Empty(MessageBoxesOf(Sub() oRep = frm.PrepareReport()))
            Assert.NotNull(oRep)
            oRep.Dispose()

            ' Without a partner the list shows every partner's open bills, but the IOS is not printed.
            CType(frm.Controls.Find("cbCompany", True).Single(), CheckBox).Checked = False
            Assert.Empty(MessageBoxesOf(Sub() Assert.True(frm.RunFind())))
            Assert.Single(MessageBoxesOf(Sub() oRep = frm.PrepareReport()))
            Assert.Null(oRep)
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class

Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices

''' <summary>
''' A fresh database through the SQL stand-in, with the interest tables, rates, holidays and
''' procedures of SQL_DATA, plus a few claims of two test clients.
''' </summary>
Public Class KamataDatabase
    Implements IDisposable
    Public ReadOnly ConnString As String
    Private ReadOnly m_Name As String = "kam_tests_" & Guid.NewGuid().ToString("N").Substring(0, 8)

    Public Sub New()
        Dim sRoot As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(ThisFile()), "..", ".."))
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(sRoot, "stubs", "SqlServer", "start-services.sh") & """ " & m_Name)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim sOut As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ConnString = sOut.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("PROJECT_CONNECTION_STRING=")).Substring(26).Trim()
        End Using
        Using oConn As New SqlConnection(ConnString)
            oConn.Open()
            For Each sFile As String In Directory.GetFiles(Path.Combine(sRoot, "SQL_DATA"), "*kamate*.sql").OrderBy(Function(f) f)
                ' Batches split at GO lines, as the project's script runner sends them.
                Dim sBatch As New Text.StringBuilder
                For Each sLine As String In File.ReadAllLines(sFile).Concat({"GO"})
                    If sLine.Trim().ToUpper() = "GO" Then
                        If sBatch.Length > 0 Then
                            Using oCmd As New SqlCommand(sBatch.ToString(), oConn)
                                oCmd.ExecuteNonQuery()
                            End Using
                        End If
                        sBatch.Clear()
                    ElseIf sLine.Trim() <> "" Then
                        sBatch.Append(sLine.Trim() & vbCrLf)
                    End If
                Next
            Next
            Dim sSql As String = "INSERT INTO KAM_STRANKE (STR_SIFRA, STR_NAZIV, STR_IS_FIRMA) VALUES ('KTEST-F', 'Ana Anić', 0), ('KTEST-P', 'Test d.o.o.', 1);" & vbCrLf &
                "INSERT INTO KAM_TRAZBINE (TRAZ_SIFRA, TRAZ_NAZIV, TRAZ_DATUM, TRAZ_DATUM_VALUTA, TRAZ_DATUM_PLACANJA, TRAZ_SALDO, TRAZ_SALDO_TRENUTNI) VALUES " &
                "('KTEST-F', 'R-SPAN', '2024-05-10', '2024-06-10', '2024-07-20', 1000, 1000), ('KTEST-P', 'R-SPAN', '2024-05-10', '2024-06-10', '2024-07-20', 1000, 1000), " &
                "('KTEST-F', 'R-YEAR', '2023-11-14', '2023-12-14', '2024-01-10', 1000, 1000), ('KTEST-F', 'R-EARLY', '2024-05-10', '2024-06-10', '2024-06-05', 1000, 1000), " &
                "('KTEST-F', 'R-OPEN', '2025-11-01', '2025-12-01', NULL, 1000, 1000)"
            Using oCmd As New SqlCommand(sSql, oConn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using oConn As New SqlConnection(ConnString)
            oConn.Open()
            Using oCmd As New SqlCommand("DROP DATABASE " & m_Name, oConn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function ThisFile(<CallerFilePath> Optional sPath As String = "") As String
        Return sPath
    End Function

    ''' <summary>
    ''' The claim as the module's own search returns it.
    ''' </summary>
    Public Function Claim(ByVal sSifra As String, ByVal sNaziv As String) As DataRow
        Dim dt As DataTable = New cls_DAL_DB(ConnString).GetTrazbine("KTEST", 2)
        Return dt.Rows.Cast(Of DataRow).Single(Function(r) r("TRAZ_SIFRA").ToString() = sSifra And r("TRAZ_NAZIV").ToString() = sNaziv)
    End Function
End Class

Public Class KamataTests
    Implements IClassFixture(Of KamataDatabase)

    Private ReadOnly m_DB As KamataDatabase

    Public Sub New(ByVal oDB As KamataDatabase)
        m_DB = oDB
        ' The rate table is cached per process; each test reads the rates it finds in the database.
        mod_Global.G_KAMATNE_STOPE = New DataTable
    End Sub

    ' Seeded rates: 2023 H2 7.00, 2024 H1 7.50 / 12.50 (legal entities), 2024 H2 7.25 / 12.25.
    ' R-SPAN: due Mon 10.06.2024, interest from 11.06; 20 days at 7.50 (4.10) + 20 days at 7.25 (3.96)
    ' over 36600 in a leap year; for a legal entity 6.83 + 6.69.
    ' R-YEAR: due Thu 14.12.2023; 17 days at 7.00 / 36500 (3.26) + 10 days at 7.50 / 36600 (2.05).
    <Theory>
    <InlineData("KTEST-F", "R-SPAN", 8.06)>
    <InlineData("KTEST-P", "R-SPAN", 13.52)>
    <InlineData("KTEST-F", "R-YEAR", 5.31)>
    Public Sub InterestOfAPaidClaimFollowsTheRatePeriods(ByVal sSifra As String, ByVal sNaziv As String, ByVal dExpected As Double)
        Dim oRow As DataRow = m_DB.Claim(sSifra, sNaziv)
        Dim dIznos As Double = GetKamataIznos(CBool(oRow("IS_PRAVNA")), oRow("TRAZ_DATUM_VALUTA"), oRow("TRAZ_DATUM_PLACANJA"), 0, m_DB.ConnString, oRow)
        Assert.Equal(dExpected, dIznos, 2)

        Dim dtDetail As DataTable = GetKamataIznosDetail(CBool(oRow("IS_PRAVNA")), oRow("TRAZ_DATUM_VALUTA"), oRow("TRAZ_DATUM_PLACANJA"), 0, m_DB.ConnString, oRow)
        Assert.Equal(2, dtDetail.Rows.Count)
        Assert.Equal(dExpected, dtDetail.Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r("KAM_IZNOS"))), 2)
        Assert.Equal(CDate(oRow("TRAZ_DATUM_PLACANJA")), CDate(dtDetail.Rows(1)("KAM_DATUM_DO")))
    End Sub

    <Fact>
    Public Sub AClaimPaidBeforeItsDueDateBearsNoInterest()
        Dim oRow As DataRow = m_DB.Claim("KTEST-F", "R-EARLY")
        Assert.Equal(0.0, GetKamataIznos(False, oRow("TRAZ_DATUM_VALUTA"), oRow("TRAZ_DATUM_PLACANJA"), 0, m_DB.ConnString, oRow))
        Assert.Equal(0, GetKamataIznosDetail(False, oRow("TRAZ_DATUM_VALUTA"), oRow("TRAZ_DATUM_PLACANJA"), 0, m_DB.ConnString, oRow).Rows.Count)
    End Sub

    ' An unpaid claim accrues up to today: the same as if it were paid today. The seeded rates end
    ' with 2025, so the test enters the rate from 2026 on through the module's own rate class.
    <Fact>
    Public Sub AnUnpaidClaimAccruesUpToToday()
        G_ConString = m_DB.ConnString
        Dim oStopa As New cls_KamatnaStopa()
        oStopa.KAM_DATUM_OD = New Date(2026, 1, 1)
        oStopa.KAM_DATUM_DO = New Date(2099, 12, 31)
        oStopa.KAM_STOPA = 5.15
        oStopa.KAM_IZ_PRAVNA = 0
        oStopa.Insert()
        Try
            Dim oBack As New cls_KamatnaStopa(oStopa.KAM_ID)
            Assert.Equal(5.15, oBack.KAM_STOPA, 4)
            Assert.Equal(New Date(2026, 1, 1), oBack.KAM_DATUM_OD)

            Dim oRow As DataRow = m_DB.Claim("KTEST-F", "R-OPEN")
            Assert.True(IsDBNull(oRow("TRAZ_DATUM_PLACANJA")))
            Dim dUnpaid As Double = GetKamataIznos(False, oRow("TRAZ_DATUM_VALUTA"), Now, 0, m_DB.ConnString, oRow)
            Dim dtDetail As DataTable = GetKamataIznosDetail(False, oRow("TRAZ_DATUM_VALUTA"), Now, 0, m_DB.ConnString, oRow)
            Assert.Equal(Today, CDate(dtDetail.Rows(dtDetail.Rows.Count - 1)("KAM_DATUM_DO")).Date)
            ' December 2025 alone: 30 days at 5.15 / 36500.
            Assert.Equal(4.23, CDbl(dtDetail.Rows(0)("KAM_IZNOS")), 2)

            oRow("TRAZ_DATUM_PLACANJA") = Today
            Assert.Equal(GetKamataIznos(False, oRow("TRAZ_DATUM_VALUTA"), Today, 0, m_DB.ConnString, oRow), dUnpaid, 2)
            Assert.True(dUnpaid > 4.23)
        Finally
            oStopa.Delete()
        End Try
        Assert.Equal(0, New cls_DAL_DB(m_DB.ConnString).KAMATNE_STOPE_GetByID(oStopa.KAM_ID).Rows.Count)
    End Sub

    ' Days after the last rate period in the table bear no interest (rates are entered as they are
    ' published): paid 31.03.2026, only December 2025 counts.
    <Fact>
    Public Sub DaysWithoutARatePeriodBearNoInterest()
        Dim oRow As DataRow = m_DB.Claim("KTEST-F", "R-OPEN")
        oRow("TRAZ_DATUM_PLACANJA") = New Date(2026, 3, 31)
        Assert.Equal(4.23, GetKamataIznos(False, oRow("TRAZ_DATUM_VALUTA"), oRow("TRAZ_DATUM_PLACANJA"), 0, m_DB.ConnString, oRow), 2)
    End Sub

    ' Interest starts the day after the due date, moved past weekends and public holidays.
    <Fact>
    Public Sub TheFirstInterestDaySkipsHolidays()
        G_ConString = m_DB.ConnString
        ' Wed 14.08.2024: Thursday 15.08 is a holiday, so Friday.
        Assert.Equal(New Date(2024, 8, 16), SetValutaDate(New Date(2024, 8, 14)))
        ' Fri 29.05.2020: Saturday 30.05 is Statehood Day since 2020, so Tuesday.
        Assert.Equal(New Date(2020, 6, 2), SetValutaDate(New Date(2020, 5, 29)))
        ' Wed 24.06.2020: 25.06 was Statehood Day only up to 2019.
        Assert.Equal(New Date(2020, 6, 25), SetValutaDate(New Date(2020, 6, 24)))
        Assert.Equal(New Date(2019, 6, 26), SetValutaDate(New Date(2019, 6, 24)))
    End Sub

    ' The claim picker searches by the chosen field and lists what it finds.
    <Fact>
    Public Sub TheClaimPickerListsTheClaimsOfAClientCode()
        G_ConString = m_DB.ConnString
        Using frm As New KAM_TrazbineListaChose
            frm.Show()
            CType(frm.Controls.Find("cmbPretraga", True)(0), ComboBox).SelectedIndex = 1
            frm.Controls.Find("txtSearch", True)(0).Text = "KTEST-P"
            CType(frm.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            Dim grd As Infragistics.Win.UltraWinGrid.UltraGrid = frm.Controls.Find("grdItems", True)(0)
            Assert.Equal(1, grd.Rows.Count)
            Assert.Equal("Broj tražbina u listi: 1", grd.Text)
        End Using
        Using frm As New KAM_AddOptions
            frm.Show()
            CType(frm.Controls.Find("btnRucniUnos", True)(0), Button).PerformClick()
            Assert.Equal(3, frm.iChosedOption)
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
    End Sub

    ' The interest detail goes out as a report: printing no copies saves it as PDF.
    <Fact>
    Public Sub AReportOfTheInterestDetailIsSavedAsPdf()
        Dim oRow As DataRow = m_DB.Claim("KTEST-F", "R-SPAN")
        Dim oReport As New Microsoft.Reporting.WinForms.LocalReport
        oReport.DisplayName = "KAM_" & Guid.NewGuid().ToString("N")
        oReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource With {.Name = "KAMATE", .Value = GetKamataIznosDetail(False, oRow("TRAZ_DATUM_VALUTA"), oRow("TRAZ_DATUM_PLACANJA"), 0, m_DB.ConnString, oRow)})
        Dim sDir As String = Path.GetTempPath().TrimEnd("/"c)
        Dim sFile As String = sDir & "\" & oReport.DisplayName & ".PDF"
        Try
            Call New cls_PrintReport().PrintReport(oReport, 0, sDir, Nothing)
            Assert.True(File.Exists(sFile))
            Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(sFile), 0, 4))
        Finally
            File.Delete(sFile)
        End Try
    End Sub

End Class

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Faults seen on the cards when tried on the screen, each through the form that showed it: the machine card's
''' unset dates, the margin-by-article report's progress window after a search that finds nothing, the worker picker
''' of the operation card. Cards and pickers are answered through WhileOpen, message boxes through MessagesOf.
''' </summary>
Public Class CardsOnScreenTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_sTag As String = Tag()

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija
    End Sub

    ' The machine card (frm_SER_Stroj, as ShowStroj opens it) of a machine with a purchase date and no other date: the
    ' purchase date is shown, the unset dates (NULL, held by the machine as an unset Date) are empty, not 01.01.0001.
    <Fact>
    Public Sub MachineCard_ShowsItsUnsetDatesEmpty()
        Dim iStroj As Integer = CInt(ServiceMoreTests.Exec("INSERT INTO STROJEVIOPREMA (SO_NAZIV, SO_DATUM_NABAVA, SO_ACTIVE) VALUES (@p0, @p1, 1); SELECT LAST_INSERT_ID()",
                                          "Preša " & m_sTag, New Date(2024, 3, 5)))
        Dim lSeen As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub() Assert.Equal(1, WhileOpen(Of frm_SER_Stroj)(
                Sub(f)
                    lSeen.Add(CDate(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "dtDateNabava").Value).ToString("yyyy-MM-dd"))
                    For Each s As String In {"dtRazduzenje", "dtZaduzenje", "dtDATUM_NEXT_NADZOR", "dtDATUM_NEXT_VALIDACIJA"}
                        lSeen.Add(s & "=" & C(f, s).Text)
                    Next
                    Press(f, "btnClose")
                End Sub, Sub() ShowStroj(iStroj))))
        Assert.Empty(lShown)
        Assert.Equal({"2024-03-05", "dtRazduzenje=", "dtZaduzenje=", "dtDATUM_NEXT_NADZOR=", "dtDATUM_NEXT_VALIDACIJA="}, lSeen)
    End Sub

    ' Margin by article line (frm_IZV_FIN_RUC_ARTICAL) on a module's thread, as the launcher opens the report: Traži over
    ' a year without bills finds no line, and its progress window closes by itself (no timer of the test's runs on that
    ' thread meanwhile: its ticks, as a mouse move on the screen, would end a modal loop left waiting; that wait shows
    ' on a display with a window manager, as on the screen, not under a bare Xvfb).
    <Fact>
    Public Sub MarginReport_FindingNothingClosesItsProgress()
        Dim bStuck As Boolean
        Dim iRows As Integer = -1
        StockServiceJobsTests.OnModuleThread(
            Sub()
                bStuck = StockServiceJobsTests.StuckProgress(
                    Sub()
                        Using frm As New frm_IZV_FIN_RUC_ARTICAL(New BASE_FILTER With {.DateFrom = New Date(2071, 1, 1), .DateTo = New Date(2071, 12, 31)}, False)
                            frm.Show()
                            Ctl(Of CheckBox)(frm, "cbDate").Checked = True
                            Ctl(Of DateTimePicker)(frm, "dtStart").Value = New Date(2071, 1, 1)
                            Ctl(Of DateTimePicker)(frm, "dtEnd").Value = New Date(2071, 12, 31)
                            Press(frm, "btnFind")
                            iRows = Ctl(Of UltraGrid)(frm, "grdItems").Rows.Count
                        End Using
                    End Sub)
            End Sub)
        Assert.False(bStuck)
        Assert.Equal(0, iRows)
    End Sub

    ' The worker picker (frm_ITEM_LIST 14, the workers of the operation's technology) opened from the card of a new
    ' operation (frm_SER_OPERACIJA in add mode, as the operations order's "add operation" opens it) at no less than its
    ' designed width.
    <Fact>
    Public Sub OperationCard_OpensItsWorkerPickerAtItsDesignedWidth()
        Dim iStatus As Integer = CInt(ServiceMoreTests.Exec("INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Rad " & m_sTag))
        Dim oNalog As New SER_Nalog With {.TIP_ID = 4, .STATUS_ID = iStatus, .USR_ID_ODRADIO = 1, .USR_ID_CREATED = 1, .PROIZVOD_OPREMA = "Ormar",
                                         .COMPANY_ID = CInt(ServiceMoreTests.Exec("SELECT COMPANY_ID FROM DB_SETTINGS")), .DATE_PRIJEM = Now}
        oNalog.Insert()
        Dim fiDesigned As Reflection.FieldInfo = GetType(Form).GetField("clientsize_set", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim lSeen As New List(Of String)
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_SER_OPERACIJA(oNalog)
                    frm.SetMode(3)
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_ITEM_LIST)(
                        Sub(l)
                            Dim oDesigned As Drawing.Size = CType(fiDesigned.GetValue(l), Drawing.Size)
                            lSeen.Add(If(l.ClientSize.Width >= oDesigned.Width, "wide", l.ClientSize.Width & " < " & oDesigned.Width))
                            Press(l, "btnCANCEL")
                        End Sub, Sub() Press(frm, "btnListUsers")))
                    frm.Close()
                End Using
            End Sub, "Izlaz bez snimanja promjena?")
        Assert.Empty(lShown.Where(Function(s) s <> "Izlaz bez snimanja promjena?"))
        Assert.Equal({"wide"}, lSeen)
    End Sub

End Class

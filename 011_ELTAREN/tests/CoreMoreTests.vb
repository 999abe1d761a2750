Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' ELTAREN core screens against the SQL stand-in: the records module's list (frm_EVIDENCIJE_Lista_KuDo,
''' frm_BASE_DB_Get actions 50/53/56) adds, opens, finds and deletes its enquiries and refuses what its code
''' checks; a bill is refused outside work hours and shifts (actions 210/211); the grid settings screens show and
''' hide a document grid's columns and keep the choice in the local settings file; frm_ITEM_LIST maintains the
''' service actions/titles, machine locations/types, a technology's machines and workers, equipment names, an
''' equipment's service orders, articles with a normative, an article's locations and articles without fiscal data,
''' and its layout handler shows key columns only in "detail".
''' The local and system settings screens (reservations, production, service, salon, memberships, warehouse, finance,
''' POS printer, cash desk) save what is changed and show it again once read back, refusing what their code checks;
''' the maintenance screen rebuilds the database's tables and refuses users without the right.
''' </summary>
Public Class CoreMoreTests
    Implements IClassFixture(Of StartDatabase), IDisposable

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_coremore_" & Guid.NewGuid().ToString("N").Substring(0, 6)) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        ' The fiscal settings (with their warehouses) load from this folder on first use, as in a program just started:
        ' a class run before may have left settings of its own without them.
        varConfig_FISKALIZACIJA = Nothing
    End Sub

    ''' <summary>The lists these tests load stay cached in globals: none is left for a test of another database.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        G_SER_RADNJE = Nothing
        G_MJESTA_TROSKA = Nothing
        G_CRM_CHANELS = Nothing
        G_CRM_TYPES = Nothing
        G_RS_LOGIRANI_KORISNICI = Nothing
        G_RS_SMJENE_DT = Nothing
        G_EQUIPMENT_NAMES_LIST = Nothing
        G_SKLADISTA_LOKACIJE = Nothing
    End Sub

    Private Shared Function Grid(ByVal frm As Form, Optional ByVal sName As String = "grdItems") As UltraGrid
        Return CType(C(frm, sName), UltraGrid)
    End Function

    Private Shared Function Subjects(ByVal frm As Form, ByVal sTag As String) As String()
        Return Grid(frm).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("NOT_SUBJECT").Value)).Where(Function(s) s.Contains(sTag)).OrderBy(Function(s) s).ToArray()
    End Function

    Private Shared Function Scalar(ByVal sSql As String, ByVal ParamArray args() As Object) As Object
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

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>
    ''' As MessageBoxesOf, but a question box captioned "Upit" is answered with its OK / Yes button; every other box
    ''' (and an error dialog) is closed. Returns the captions shown, or with bText the messages (Mono keeps them in msgbox_text).
    ''' </summary>
    Private Shared Function BoxesConfirmed(ByVal oStep As Action, Optional ByVal bText As Boolean = False) As List(Of String)
        Dim lShown As New List(Of String)
        Using oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If f.GetType().Name.Contains("MessageBox") AndAlso f.Visible Then
                                                Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                lShown.Add(If(bText AndAlso fi IsNot Nothing, CStr(fi.GetValue(f)), f.Text))
                                                Dim oOK As Button = AllControls(f).OfType(Of Button).FirstOrDefault(Function(b) {"OK", "Yes"}.Contains(b.Text.Replace("&", "")))
                                                If f.Text = "Upit" AndAlso oOK IsNot Nothing Then oOK.PerformClick() Else f.Close()
                                            ElseIf f.GetType().Name = "ThreadExceptionDialog" Then
                                                lShown.Add(f.Text & ": " & String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                                f.Close()
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oStep()
        End Using
        Return lShown
    End Function

    ' The records list of enquiries (type 2): two are added through the enquiry card, the list reloads and selects
    ' the new one; one is opened from the list and renamed; the search text narrows the list; an enquiry with a
    ' follow-up in its thread is not deleted, one without is deleted after the question.
    <Fact>
    Public Sub RecordsListAddsOpensFindsAndDeletesEnquiries()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_EVIDENCIJE_Lista_KuDo(New BASE_FILTER With {.TIP_ID = 2})
                    frm.Show()
                    Assert.NotNull(G_CRM_TYPES)
                    For Each sSubject As String In {"Reklamacija " & sTag, "Ponuda " & sTag}
                        Dim s As String = sSubject
                        Assert.Equal(1, WhileOpen(Of frm_CRM_Note_Upit)(Sub(f)
                                                                            C(f, "txtSubject").Text = s
                                                                            C(f, "txtDescription").Text = "Opis: " & s
                                                                            Press(f, "btnSave")
                                                                        End Sub, Sub() Press(frm, "btnADD")))
                        Assert.Equal(s, Grid(frm).ActiveRow.Cells("NOT_SUBJECT").Value)
                    Next
                    Assert.Equal({"Ponuda " & sTag, "Reklamacija " & sTag}, Subjects(frm, sTag))
                    Assert.Equal("Opis: Ponuda " & sTag, Grid(frm).ActiveRow.Cells("NOT_DESCRIPTION").Value)

                    ' The selected enquiry opens on its card; the change comes back to the list on the same row.
                    Dim gID As Guid = CType(Grid(frm).ActiveRow.Cells("NOT_ID").Value, Guid)
                    Dim sShown As String = ""
                    Assert.Equal(1, WhileOpen(Of frm_CRM_Note_Upit)(Sub(f)
                                                                        sShown = C(f, "txtSubject").Text
                                                                        C(f, "txtSubject").Text = "Ponuda prihvaćena " & sTag
                                                                        Press(f, "btnSave")
                                                                    End Sub, Sub() Press(frm, "btnDetail")))
                    Assert.Equal("Ponuda " & sTag, sShown)
                    Assert.Equal(gID, CType(Grid(frm).ActiveRow.Cells("NOT_ID").Value, Guid))
                    Assert.Equal({"Ponuda prihvaćena " & sTag, "Reklamacija " & sTag}, Subjects(frm, sTag))

                    C(frm, "txtFind").Text = "Reklamacija " & sTag
                    Press(frm, "btnFind")
                    Assert.Equal(1, Grid(frm).Rows.Count)
                    C(frm, "txtFind").Text = ""
                    Press(frm, "btnFind")
                    Assert.Equal(2, Subjects(frm, sTag).Length)
                End Using
            End Sub)
        Assert.Empty(lShown)

        ' A follow-up note (type 1, not listed) in the complaint's thread keeps the complaint from deletion.
        Dim dt As DataTable = New DAL_DB_CRM(G_ConString).CRM_GET_NOTES_BY_FILTER(New BASE_FILTER With {.TIP_ID = 2, .FindString = sTag})
        Dim oComplaint As New CRM_Note(CType(dt.Select("NOT_SUBJECT LIKE 'Reklamacija*'")(0)("NOT_ID"), Guid))
        Call New DAL_DB_CRM(G_ConString).NOTES_Insert(New CRM_Note With {.NoteID = Guid.NewGuid(), .ThreadID = oComplaint.ThreadID, .NoteTitle = "Poziv kupcu", .TIP_ID = 1, .NoteDate = Now})
        Dim lCounts As New List(Of Integer)
        lShown = BoxesConfirmed(
            Sub()
                Using frm As New frm_EVIDENCIJE_Lista_KuDo(New BASE_FILTER With {.TIP_ID = 2, .FindString = sTag})
                    frm.Show()
                    For Each sSubject As String In {"Reklamacija " & sTag, "Ponuda prihvaćena " & sTag}
                        Dim s As String = sSubject
                        Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("NOT_SUBJECT").Value) = s)
                        Press(frm, "btnDelete")
                        lCounts.Add(Grid(frm).Rows.Count)
                    Next
                End Using
            End Sub)
        Assert.Equal({"Info", "Upit"}, lShown.ToArray())
        Assert.Equal({2, 1}, lCounts.ToArray())
        Dim dtLeft As DataTable = New DAL_DB_CRM(G_ConString).CRM_GET_NOTES_BY_FILTER(New BASE_FILTER With {.TIP_ID = 2, .FindString = sTag})
        Assert.Equal({"Reklamacija " & sTag}, dtLeft.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NOT_SUBJECT"))).ToArray())
    End Sub

    ' Somebody who may only look at a record type gets the list but no new enquiry: the card does not open.
    <Fact>
    Public Sub RecordsListRefusesNewEnquiryWithoutTheRight()
        Dim sName As String = "gl" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iUser As Integer = CInt(Scalar("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, IS_ADMIN) VALUES ('" & sName & "', 'x', 'Ana', 'Anić', 0); SELECT LAST_INSERT_ID()"))
        Scalar("INSERT INTO EVIDENCIJE_TIPOVI_USERS (ETU_ET_ID, ETU_USR_ID, ETU_CAN_ADMINISTRATE) VALUES (77, " & iUser & ", 0)")
        G_Korisnik_Logged = New BASE_User(iUser)
        Dim iCards As Integer = -1
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_EVIDENCIJE_Lista_KuDo(New BASE_FILTER With {.TIP_ID = 2, .EVID_TIP_ID = 77})
                    frm.Show()
                    iCards = WhileOpen(Of frm_CRM_Note)(Sub(f) f.Close(), Sub() Press(frm, "btnADD"))
                End Using
            End Sub)
        Assert.Equal(0, iCards)
        Assert.Equal({"Info"}, lShown.ToArray())
    End Sub

    ' A bill with the work-hours checks on (InsertAndFiskalBill, frm_BASE_DB_Get actions 211 and 210): a user who is not
    ' clocked in is refused; clocked in past the expected end, refused for that; with the shift check, a shift of today
    ' that has already ended is refused. Nothing is stored.
    <Fact>
    Public Sub BillIsRefusedOutsideWorkHoursAndShifts()
        G_Postavke_DB.RS_MODULE_ACTIVE = True
        G_Postavke_DB.RS_BILL_BLOCK_IF_NOT_LOGGRD = True
        G_Postavke_DB.RS_BILL_BLOCK_IF_EXPECTED_DATE_REACHED = True
        G_RS_LOGIRANI_KORISNICI = Nothing
        G_RS_SMJENE_DT = Nothing
        Dim iBills As Integer = CInt(Scalar("SELECT COUNT(*) FROM BILLS"))
        Dim oBill As New FIN_Bill With {.USR_ID_FACTURED = 1, .DATE_DOCUMENT = Now}
        Dim lRes As New List(Of Boolean)
        Dim iLogged As Integer = -1, iShifts As Integer = -1
        Dim lShown As List(Of String) = BoxesConfirmed(
            Sub()
                lRes.Add(InsertAndFiskalBill(oBill))
                Scalar("INSERT INTO RADNI_SATI (RS_DATE_START, RS_USER_ID, RS_DATE_EXPECTED_END, RS_TYPE_ID) VALUES (@p0, 1, @p1, 1)", Now.AddHours(-3), Now.AddHours(-1))
                G_RS_LOGIRANI_KORISNICI = Nothing
                lRes.Add(InsertAndFiskalBill(oBill))
                iLogged = G_RS_LOGIRANI_KORISNICI.Rows.Count
                G_Postavke_DB.RS_MODULE_ACTIVE = False
                G_Postavke_DB.RS_MODULE_SMJENE_ACTIVE = True
                G_Postavke_DB.RS_BILL_BLOCK_IF_NOT_IN_SMJENA = True
                Scalar("INSERT INTO RADNI_SATI (RS_DATE_START, RS_DATE_STOP, RS_USER_ID, RS_TYPE_ID) VALUES (@p0, @p0, 1, 2)", Today)
                lRes.Add(InsertAndFiskalBill(oBill))
                iShifts = G_RS_SMJENE_DT.Rows.Count
            End Sub, True)
        Assert.Equal({"Korisnik nije prijavljen u modulu 'RADNI SATI'!",
                      "Korisnikov 'Očekivani završetak rada' je prekoračen. Molimo odjavite se iz modula 'RADNI SATI'!",
                      "Korisnik nije u 'SMJENI'!"}, lShown.ToArray())
        Assert.Equal({False, False, False}, lRes.ToArray())
        Assert.Equal(1, iLogged)
        Assert.Equal(1, iShifts)
        Assert.Equal(iBills, CInt(Scalar("SELECT COUNT(*) FROM BILLS")))
    End Sub

    ' The same check when the list of clocked-in users cannot be loaded (action 211 fails, its database is not there): the
    ' load error and "not clocked in" are shown and the bill is refused.
    <Fact>
    Public Sub BillIsRefusedWhenTheClockedInUsersCannotBeLoaded()
        G_Postavke_DB.RS_MODULE_ACTIVE = True
        G_Postavke_DB.RS_BILL_BLOCK_IF_NOT_LOGGRD = True
        G_RS_LOGIRANI_KORISNICI = Nothing
        Dim sMain As String = G_ConString, bRes As Boolean = True
        Dim oBill As New FIN_Bill With {.USR_ID_FACTURED = 1, .DATE_DOCUMENT = Now}
        Dim lShown As List(Of String)
        Try
            G_ConString = New SqlConnectionStringBuilder(sMain) With {.InitialCatalog = "nema_" & Guid.NewGuid().ToString("N").Substring(0, 6)}.ConnectionString
            lShown = BoxesConfirmed(Sub() bRes = InsertAndFiskalBill(oBill), True)
        Finally
            G_ConString = sMain
        End Try
        Assert.False(bRes)
        Assert.Equal(2, lShown.Count)
        Assert.Equal("Korisnik nije prijavljen u modulu 'RADNI SATI'!", lShown(1))
    End Sub

    ' The article-swap document's grid settings: code hidden and description shown go to the grid at once and to
    ' the local settings file; the screen opens again with them; a settings folder that is gone is reported,
    ' and Cancel then leaves the grid as it was.
    <Fact>
    Public Sub GridSettingsShowAndHideColumnsAndKeepThemInTheSettingsFile()
        G_Postavke_LOCAL.Show_SIFRA = True
        G_Postavke_LOCAL.Show_OPIS = False
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_RM_ZAMJENA_ARTIKALA
                    frm.Show()
                    frm.SetMode(3)
                    Dim oBand As UltraGridBand = Grid(frm, "grdStavke").DisplayLayout.Bands(0)
                    Assert.False(oBand.Columns("CODE").Hidden)
                    Assert.True(oBand.Columns("OPIS").Hidden)
                    Assert.Equal(1, WhileOpen(Of frm_GRID_SETTINGS)(Sub(f)
                                                                        CType(C(f, "cbSifra"), CheckBox).Checked = False
                                                                        CType(C(f, "cbOpis"), CheckBox).Checked = True
                                                                        Press(f, "btnOK")
                                                                    End Sub, Sub() Press(frm, "btnGridSettings")))
                    Assert.True(oBand.Columns("CODE").Hidden)
                    Assert.False(oBand.Columns("OPIS").Hidden)
                    Dim oSaved As BASE_Postavke_Local = modFile_GetObject_Deserialized(G_ApplicationPath & G_ConfigFile)
                    Assert.False(oSaved.Show_SIFRA)
                    Assert.True(oSaved.Show_OPIS)

                    ' Opened again from the saved settings; the folder is gone, so OK is refused, and Cancel closes.
                    G_Postavke_LOCAL = oSaved
                    Directory.Delete(G_ApplicationPath, True)
                    Dim bShownSifra As Boolean = True, bShownOpis As Boolean = False
                    Assert.Equal(1, WhileOpen(Of frm_GRID_SETTINGS)(Sub(f)
                                                                        bShownSifra = CType(C(f, "cbSifra"), CheckBox).Checked
                                                                        bShownOpis = CType(C(f, "cbOpis"), CheckBox).Checked
                                                                        CType(C(f, "cbSifra"), CheckBox).Checked = True
                                                                        Press(f, "btnOK")
                                                                        Assert.True(f.Visible)
                                                                        Press(f, "btnCANCEL")
                                                                    End Sub, Sub() Press(frm, "btnGridSettings")))
                    Assert.False(bShownSifra)
                    Assert.True(bShownOpis)
                    Assert.True(oBand.Columns("CODE").Hidden)
                    Assert.False(File.Exists(G_ApplicationPath & G_ConfigFile))
                End Using
            End Sub)
        Assert.Single(lShown)
    End Sub

    ' The delivery note's own grid settings screen (frm_GRID_SETTINGS_RM): code shown and description hidden reach
    ' its grid and the settings file.
    <Fact>
    Public Sub DeliveryNoteGridSettingsReachItsGrid()
        G_Postavke_LOCAL.Show_SIFRA = False
        G_Postavke_LOCAL.Show_OPIS = True
        Dim lHidden As New List(Of Boolean)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_RM_OTPREMNICA
                    frm.Show()
                    frm.SetMode(3)
                    Dim oBand As UltraGridBand = Grid(frm, "grdStavke").DisplayLayout.Bands(0)
                    lHidden.AddRange({oBand.Columns("CODE").Hidden, oBand.Columns("OPIS").Hidden})
                    Assert.Equal(1, WhileOpen(Of frm_GRID_SETTINGS_RM)(Sub(f)
                                                                           CType(C(f, "cbSifra"), CheckBox).Checked = True
                                                                           CType(C(f, "cbOpis"), CheckBox).Checked = False
                                                                           Press(f, "btnOK")
                                                                       End Sub, Sub() Press(frm, "btnGridSettings")))
                    lHidden.AddRange({oBand.Columns("CODE").Hidden, oBand.Columns("OPIS").Hidden})
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({True, False, False, True}, lHidden.ToArray())
        Dim oSaved As BASE_Postavke_Local = modFile_GetObject_Deserialized(G_ApplicationPath & G_ConfigFile)
        Assert.True(oSaved.Show_SIFRA)
        Assert.False(oSaved.Show_OPIS)
    End Sub

    ' The service order's grid settings screen (frm_SER_GRID_SETTINGS): code hidden, extra description and worker shown
    ' reach the order's item grid.
    <Fact>
    Public Sub ServiceOrderGridSettingsReachItsGrid()
        G_Postavke_LOCAL.Show_SIFRA = True
        G_Postavke_LOCAL.Show_OPIS_DODATNI = False
        G_Postavke_LOCAL.SHOW_DJELATNIK = False
        Dim lHidden As New List(Of Boolean)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_SER_ServisniNalog_BASE
                    frm.Show()
                    frm.SetMode(3)
                    Dim oCols As ColumnsCollection = Grid(frm, "grdStavke").DisplayLayout.Bands(0).Columns
                    lHidden.AddRange({oCols("CODE").Hidden, oCols("DESCRIPTION_ADDITIONAL").Hidden, oCols("USER_ASIGNED").Hidden})
                    Assert.Equal(1, WhileOpen(Of frm_SER_GRID_SETTINGS)(Sub(f)
                                                                            CType(C(f, "cbSifra"), CheckBox).Checked = False
                                                                            CType(C(f, "cbOpis2"), CheckBox).Checked = True
                                                                            CType(C(f, "cbDjelatnik"), CheckBox).Checked = True
                                                                            Press(f, "btnOK")
                                                                        End Sub, Sub() Press(frm, "btnGridSettings")))
                    lHidden.AddRange({oCols("CODE").Hidden, oCols("DESCRIPTION_ADDITIONAL").Hidden, oCols("USER_ASIGNED").Hidden})
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({False, True, True, True, False, False}, lHidden.ToArray())
        Dim oSaved As BASE_Postavke_Local = modFile_GetObject_Deserialized(G_ApplicationPath & G_ConfigFile)
        Assert.True(oSaved.SHOW_DJELATNIK)
    End Sub

    ' The service-order actions (frm_ITEM_LIST 2) and titles (3) share one table: two actions and a title are added, each list
    ' shows its own; a user who is not an administrator confirms a deletion and is refused, the administrator deletes.
    <Fact>
    Public Sub ServiceActionsAndTitlesAreAddedAndOnlyAnAdministratorDeletes()
        G_SER_RADNJE = Nothing
        Dim lRows As New List(Of Integer)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                For Each o As Object() In {New Object() {2, New String() {"Zamjena ulja", "Dijagnostika"}}, New Object() {3, New String() {"Mali servis"}}}
                    Using frm As New frm_ITEM_LIST(False, CInt(o(0)), True)
                        frm.Show()
                        For Each sNaziv As String In CType(o(1), String())
                            Dim s As String = sNaziv
                            Assert.Equal(1, WhileOpen(Of frm_ITEM_NAZIV)(Sub(f)
                                                                             C(f, "txtNaziv").Text = s
                                                                             Press(f, "btnSave")
                                                                         End Sub, Sub() Press(frm, "btnAdd")))
                            Assert.Equal(s, Grid(frm).ActiveRow.Cells("SNR_NAME").Value)
                        Next
                        lRows.Add(Grid(frm).Rows.Count)
                    End Using
                Next
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({2, 1}, lRows.ToArray())

        Dim iUser As Integer = CInt(Scalar("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, IS_ADMIN) VALUES (@p0, 'x', 'Ivo', 'Ivić', 0); SELECT LAST_INSERT_ID()", "sr" & Guid.NewGuid().ToString("N").Substring(0, 6)))
        lRows.Clear()
        lShown = BoxesConfirmed(
            Sub()
                For Each oUser As BASE_User In {New BASE_User(iUser), New BASE_User(1)}
                    G_Korisnik_Logged = oUser
                    Using frm As New frm_ITEM_LIST(False, 2, True)
                        frm.Show()
                        Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SNR_NAME").Value) = "Dijagnostika")
                        Press(frm, "btnDelete")
                        lRows.Add(Grid(frm).Rows.Count)
                    End Using
                Next
            End Sub)
        Assert.Equal({"Upit", "Info", "Upit"}, lShown.ToArray())
        Assert.Equal({2, 1}, lRows.ToArray())
        Dim dt As DataTable = New DAL_DB_SERVIS(G_ConString).SERVISNINALOZI_RADNJE_GetAll()
        Assert.Equal({"Mali servis|False", "Zamjena ulja|True"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("SNR_NAME") & "|" & CBool(r("SNR_IS_RADNJA"))).ToArray())
    End Sub

    ' The cost centres (frm_ITEM_LIST 12, card frm_MJESTO_TROSKA): a centre typed with its name and code is stored; the
    ' card opened again from the list shows both, with its buttons below the code field, not over it.
    <Fact>
    Public Sub CostCentreCardShowsItsNameAgain()
        Dim sNaziv As String = "Radiona " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim lCard As New List(Of String)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(False, 12, True)
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_MJESTO_TROSKA)(Sub(f)
                                                                        C(f, "txtNaziv").Text = sNaziv
                                                                        C(f, "txtSifra").Text = "R7"
                                                                        Press(f, "btnSave")
                                                                    End Sub, Sub() Press(frm, "btnAdd")))
                    Assert.Equal(1, WhileOpen(Of frm_MJESTO_TROSKA)(Sub(f)
                                                                        lCard.Add(C(f, "txtNaziv").Text & "|" & C(f, "txtSifra").Text)
                                                                        lCard.Add(CStr(C(f, "btnSave").Top >= C(f, "chkProfitni").Bottom))
                                                                        f.Close()
                                                                    End Sub, Sub() Press(frm, "btnDetail")))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal("R7", CStr(Scalar("SELECT MT_SIFRA_VANJSKA FROM MJESTA_TROSKA WHERE MT_NAZIV = @p0", sNaziv)))
        Assert.Equal({sNaziv & "|R7", "True"}, lCard.ToArray())
    End Sub

    ' The code list of machine locations (frm_ITEM_LIST 17, names edited in frm_ITEM_NAZIV): two are added, an empty
    ' name is refused, one is renamed from the list and one deleted after the question; the machine types (18) the same way.
    <Fact>
    Public Sub MachineLocationAndTypeListsAddRenameAndDelete()
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(False, 17, True)
                    frm.Show()
                    For Each sNaziv As String In {"Hala A", "Dvorište", ""}
                        Dim s As String = sNaziv
                        Assert.Equal(1, WhileOpen(Of frm_ITEM_NAZIV)(Sub(f)
                                                                         C(f, "txtNaziv").Text = s
                                                                         Press(f, "btnSave")
                                                                         If s = "" Then
                                                                             Assert.True(f.Visible)
                                                                             Press(f, "btnClose")
                                                                         End If
                                                                     End Sub, Sub() Press(frm, "btnAdd")))
                    Next
                    Assert.Equal(2, Grid(frm).Rows.Count)
                    Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SOL_NAZIV").Value) = "Hala A")
                    Dim sShown As String = ""
                    Assert.Equal(1, WhileOpen(Of frm_ITEM_NAZIV)(Sub(f)
                                                                     sShown = C(f, "txtNaziv").Text
                                                                     C(f, "txtNaziv").Text = "Hala A1"
                                                                     Press(f, "btnSave")
                                                                 End Sub, Sub() Press(frm, "btnDetail")))
                    Assert.Equal("Hala A", sShown)
                    Assert.Equal("Hala A1", Grid(frm).ActiveRow.Cells("SOL_NAZIV").Value)
                End Using
                Using frm As New frm_ITEM_LIST(False, 18, True)
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_ITEM_NAZIV)(Sub(f)
                                                                     C(f, "txtNaziv").Text = "Kompresor"
                                                                     Press(f, "btnSave")
                                                                 End Sub, Sub() Press(frm, "btnAdd")))
                    Assert.Equal("Kompresor", Grid(frm).ActiveRow.Cells("SOT_NAZIV").Value)
                End Using
            End Sub)
        Assert.Equal({"Info"}, lShown.ToArray())
        Dim iRows As Integer = -1
        lShown = BoxesConfirmed(Sub()
                                    Using frm As New frm_ITEM_LIST(False, 17, True)
                                        frm.Show()
                                        Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SOL_NAZIV").Value) = "Dvorište")
                                        Press(frm, "btnDelete")
                                        iRows = Grid(frm).Rows.Count
                                    End Using
                                End Sub)
        Assert.Equal({"Upit"}, lShown.ToArray())
        Assert.Equal(1, iRows)
        Dim dt As DataTable = New DAL_DB_SERVIS(G_ConString).STROJEVIOPREMA_LOKACIJE_GetAll()
        Assert.Equal({"Hala A1"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("SOL_NAZIV"))).ToArray())
        Assert.Equal("Kompresor", New DAL_DB_SERVIS(G_ConString).STROJEVIOPREMA_TIP_GetAll().Rows(0)("SOT_NAZIV"))
    End Sub

    ' frm_ITEM_LIST's layout handler: the key columns of a code list show only while "detail" is ticked.
    <Fact>
    Public Sub ItemListShowsKeyColumnsOnlyInDetail()
        Dim lHidden As New List(Of Boolean)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(True, 12, True)
                    frm.Show()
                    Dim oCols As ColumnsCollection = Grid(frm).DisplayLayout.Bands(0).Columns
                    lHidden.Add(oCols("MT_ID").Hidden)
                    CType(C(frm, "cbDetail"), CheckBox).Checked = True
                    lHidden.Add(oCols("MT_ID").Hidden)
                    lHidden.Add(oCols("MT_NAZIV").Hidden)
                    CType(C(frm, "cbDetail"), CheckBox).Checked = False
                    lHidden.Add(oCols("MT_ID").Hidden)
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({True, False, False, True}, lHidden.ToArray())
    End Sub

    ' The search of an item list (43, articles with a normative) takes a name with an apostrophe as plain text: the
    ' article is found and no error is shown.
    <Fact>
    Public Sub ItemListSearchFindsANameWithAnApostrophe()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iArt As Integer = CInt(Scalar("INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV) VALUES (@p0, @p1); SELECT LAST_INSERT_ID()", "A" & sTag, "O'Neil " & sTag))
        Scalar("INSERT INTO NORMATIVS (NORM_NAME, NORM_ARTIKAL_ID) VALUES (@p0, @p1)", "Normativ", iArt)
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(True, 43, False)
                    frm.Show()
                    C(frm, "txtFind").Text = "O'Neil " & sTag
                    Assert.Equal({iArt}, Grid(frm).Rows.Cast(Of UltraGridRow).Select(Function(r) CInt(r.Cells("ART_ID").Value)).ToArray())
                End Using
            End Sub)
        Assert.Empty(lShown)
    End Sub

    ' frm_ITEM_LIST's lists 13, 16, 14, 31, 37, 43, 54 and 65, each opened as the program opens it, on rows the test inserts.
    ' The service area's lists of machines: a technology's machines (frm_ITEM_LIST 13, TEHNOLOGIJE_STROJEVI_GetByTehID)
    ' opened as the operation screen opens it (frm_SER_OPERACIJA: chooser for the operation's technology) show only that
    ' technology's machines and hand back the chosen one; opened with its administration, a machine is added from the
    ' machine list (16, as picker: the search finds by mark, active machines only), a link is deleted after the question.
    ' The machine list (16) opened as the service order's operations open it (chooser) shows the active machines; opened
    ' with its administration it shows every machine, and one is deleted there.
    <Fact>
    Public Sub ServiceAndArticleCodeListsLoadChooseAddAndDelete()
        Dim sTag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iTeh As Integer = CInt(Scalar("INSERT INTO TEHNOLOGIJE (TEH_NAZIV) VALUES (@p0); SELECT LAST_INSERT_ID()", "Tokarenje " & sTag))
        Dim iOther As Integer = CInt(Scalar("INSERT INTO TEHNOLOGIJE (TEH_NAZIV) VALUES (@p0); SELECT LAST_INSERT_ID()", "Glodanje " & sTag))
        Dim dMachine As New Dictionary(Of String, Integer)
        For Each o As String() In {New String() {"Tokarilica", "T1", "1"}, New String() {"Glodalica", "G1", "1"}, New String() {"Bušilica", "B1", "1"}, New String() {"Stara bušilica", "B2", "0"}}
            dMachine(o(1)) = CInt(Scalar("INSERT INTO STROJEVIOPREMA (SO_NAZIV, SO_OZNAKA, SO_SERIJSKI_BROJ, SO_ACTIVE) VALUES (@p0, @p1, @p2, @p3); SELECT LAST_INSERT_ID()",
                                         o(0), o(1) & "-" & sTag, "SN-" & o(1), CInt(o(2))))
        Next
        For Each o As Object() In {New Object() {iTeh, "T1"}, New Object() {iTeh, "G1"}, New Object() {iOther, "B1"}}
            Scalar("INSERT INTO TEHNOLOGIJE_STROJEVI (TS_TEH_ID, TS_STROJ_ID) VALUES (@p0, @p1)", o(0), dMachine(CStr(o(1))))
        Next
        Dim Names As Func(Of Form, String()) = Function(f) Grid(f).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("SO_NAZIV").Value)).OrderBy(Function(x) x).ToArray()
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(True, 13, False, 800, 0, iTeh)
                    frm.Show()
                    Assert.Equal({"Glodalica", "Tokarilica"}, Names(frm))
                    Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SO_NAZIV").Value) = "Tokarilica")
                    Press(frm, "btnChose")
                    Assert.Equal(dMachine("T1"), frm.CHOSED_ID)
                    Assert.Equal("Tokarilica - T1-" & sTag, frm.CHOSED_NAME)
                End Using
            End Sub)
        Assert.Empty(lShown)

        Dim lPicked As New List(Of String)
        lShown = BoxesConfirmed(
            Sub()
                Using frm As New frm_ITEM_LIST(False, 13, True, 800, 0, iTeh)
                    frm.Show()
                    Assert.Equal(2, WhileOpen(Of frm_ITEM_LIST)(Sub(f)
                                                                    If f Is frm Then Exit Sub
                                                                    C(f, "txtFind").Text = "B"
                                                                    lPicked.AddRange(Names(f))
                                                                    Grid(f).ActiveRow = Grid(f).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SO_OZNAKA").Value) = "B1-" & sTag)
                                                                    Press(f, "btnChose")
                                                                End Sub, Sub() Press(frm, "btnAdd")))
                    Assert.Equal({"Bušilica", "Glodalica", "Tokarilica"}, Names(frm))
                    Assert.Equal(dMachine("B1"), CInt(Grid(frm).ActiveRow.Cells("TS_STROJ_ID").Value))
                    Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SO_NAZIV").Value) = "Glodalica")
                    Press(frm, "btnDelete")
                    Assert.Equal({"Bušilica", "Tokarilica"}, Names(frm))
                End Using
                Using frm As New frm_ITEM_LIST(True, 16, False)
                    frm.Show()
                    Assert.Equal({"Bušilica", "Glodalica", "Tokarilica"}, Names(frm).Intersect({"Bušilica", "Glodalica", "Stara bušilica", "Tokarilica"}).ToArray())
                End Using
                Using frm As New frm_ITEM_LIST(False, 16, True)
                    frm.Show()
                    Assert.Equal({"Bušilica", "Glodalica", "Stara bušilica", "Tokarilica"}, Names(frm).Intersect({"Bušilica", "Glodalica", "Stara bušilica", "Tokarilica"}).ToArray())
                    Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SO_OZNAKA").Value) = "B2-" & sTag)
                    Press(frm, "btnDelete")
                    Assert.DoesNotContain("Stara bušilica", Names(frm))
                End Using
            End Sub)
        Assert.Equal({"Upit", "Upit"}, lShown.ToArray())
        ' The picker found both machines marked B.., but offered only the active one.
        Assert.Equal({"Bušilica"}, lPicked.Where(Function(x) x.Contains("ušilica")).ToArray())
        Dim dt As DataTable = New DAL_DB_SERVIS(G_ConString).TEHNOLOGIJE_STROJEVI_GetByTehID(iTeh)
        Assert.Equal({dMachine("T1"), dMachine("B1")}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("TS_STROJ_ID"))).OrderBy(Function(x) x).ToArray())
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM STROJEVIOPREMA WHERE SO_ID = @p0", dMachine("B2"))))

        ' The technology's workers (14, TEHNOLOGIJE_USERS_GetByTehID): the operation screen's chooser shows the linked worker
        ' and hands back the user; with administration a user is added from the user list, and only an administrator deletes.
        Dim dUser As New Dictionary(Of String, Integer)
        For Each sLast As String In {"Radnik", "Majstor"}
            dUser(sLast) = CInt(Scalar("INSERT INTO USERS (USER_NAME, USER_PASSWORD, FIRST_NAME, LAST_NAME, IS_ADMIN, USER_ACTIVE, USR_IS_ACTIVE) VALUES (@p0, 'x', 'Tin', @p1, 0, 1, 1); SELECT LAST_INSERT_ID()",
                                       "tu" & sLast.Substring(0, 2) & sTag, sLast & sTag))
        Next
        Scalar("INSERT INTO TEHNOLOGIJE_USERS (TU_TEH_ID, TU_USER_ID) VALUES (@p0, @p1)", iTeh, dUser("Radnik"))
        Scalar("INSERT INTO TEHNOLOGIJE_USERS (TU_TEH_ID, TU_USER_ID) VALUES (@p0, @p1)", iOther, dUser("Majstor"))
        Dim Workers As Func(Of Form, String()) = Function(f) Grid(f).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("USER_ASIGN").Value)).OrderBy(Function(x) x).ToArray()
        lShown = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(True, 14, False, 600, 0, iTeh, False, False, Nothing, Nothing, "", False, "", False, False)
                    frm.Show()
                    Assert.Equal({"Tin Radnik" & sTag}, Workers(frm))
                    Grid(frm).ActiveRow = Grid(frm).Rows(0)
                    Press(frm, "btnChose")
                    Assert.Equal(dUser("Radnik"), frm.CHOSED_ID)
                    Assert.Equal("Tin Radnik" & sTag, frm.CHOSED_NAME)
                End Using
            End Sub)
        Assert.Empty(lShown)
        Dim lRows As New List(Of Integer)
        lShown = BoxesConfirmed(
            Sub()
                Using frm As New frm_ITEM_LIST(False, 14, True, 550, 0, iTeh)
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_BASE_UserList_1)(Sub(f)
                                                                          C(f, "txtFind").Text = "Majstor" & sTag
                                                                          Grid(f).ActiveRow = Grid(f).Rows(0)
                                                                          Press(f, "btnChose")
                                                                      End Sub, Sub() Press(frm, "btnAdd")))
                    Assert.Equal({"Tin Majstor" & sTag, "Tin Radnik" & sTag}, Workers(frm))
                    Assert.Equal(dUser("Majstor"), CInt(Grid(frm).ActiveRow.Cells("TU_USER_ID").Value))
                    For Each oUser As BASE_User In {New BASE_User(dUser("Radnik")), New BASE_User(1)}
                        G_Korisnik_Logged = oUser
                        Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("USER_ASIGN").Value) = "Tin Radnik" & sTag)
                        Press(frm, "btnDelete")
                        lRows.Add(Grid(frm).Rows.Count)
                    Next
                End Using
            End Sub)
        G_Korisnik_Logged = New BASE_User(1)
        Assert.Equal({"Upit", "Info", "Upit"}, lShown.ToArray())
        Assert.Equal({2, 1}, lRows.ToArray())
        Assert.Equal({dUser("Majstor")}, New DAL_DB_SERVIS(G_ConString).TEHNOLOGIJE_USERS_GetByTehID(iTeh).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("TU_USER_ID"))).ToArray())

        ' Equipment names (31, EQUIPMENT_NAMES_LIST_GetAll, names edited in frm_ITEM_NAZIV): opened for one kind of equipment
        ' (the option), two names are added (an empty one refused), one renamed, one deleted; a name of another kind stays
        ' out of the list; the chooser hands back the chosen name.
        G_EQUIPMENT_NAMES_LIST = Nothing
        Dim iKind As Integer = 7
        Scalar("INSERT INTO EQUIPMENT_NAMES_LIST (ENL_NAME, ENL_TYPE_ID) VALUES (@p0, 8)", "Laser " & sTag)
        Dim EqNames As Func(Of Form, String()) = Function(f) Grid(f).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("ENL_NAME").Value)).OrderBy(Function(x) x).ToArray()
        lShown = BoxesConfirmed(
            Sub()
                Using frm As New frm_ITEM_LIST(False, 31, True, 550, iKind)
                    frm.Show()
                    For Each sNaziv As String In {"Autoklav " & sTag, "Sterilizator " & sTag, ""}
                        Dim sN As String = sNaziv
                        Assert.Equal(1, WhileOpen(Of frm_ITEM_NAZIV)(Sub(f)
                                                                         C(f, "txtNaziv").Text = sN
                                                                         Press(f, "btnSave")
                                                                         If sN = "" Then
                                                                             Assert.True(f.Visible)
                                                                             Press(f, "btnClose")
                                                                         End If
                                                                     End Sub, Sub() Press(frm, "btnAdd")))
                    Next
                    Assert.Equal({"Autoklav " & sTag, "Sterilizator " & sTag}, EqNames(frm))
                    Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("ENL_NAME").Value) = "Autoklav " & sTag)
                    Assert.Equal(1, WhileOpen(Of frm_ITEM_NAZIV)(Sub(f)
                                                                     C(f, "txtNaziv").Text = "Autoklav B " & sTag
                                                                     Press(f, "btnSave")
                                                                 End Sub, Sub() Press(frm, "btnDetail")))
                    Assert.Equal("Autoklav B " & sTag, Grid(frm).ActiveRow.Cells("ENL_NAME").Value)
                    Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("ENL_NAME").Value) = "Sterilizator " & sTag)
                    Press(frm, "btnDelete")
                    Assert.Equal({"Autoklav B " & sTag}, EqNames(frm))
                End Using
                Using frm As New frm_ITEM_LIST(True, 31, False, 550, iKind)
                    frm.Show()
                    Grid(frm).ActiveRow = Grid(frm).Rows(0)
                    Press(frm, "btnChose")
                    Assert.Equal("Autoklav B " & sTag, frm.CHOSED_NAME)
                End Using
            End Sub)
        Assert.Equal({"Info", "Upit"}, lShown.ToArray())
        Assert.Equal({"Autoklav B " & sTag & "|7", "Laser " & sTag & "|8"}, New DAL_DB_SERVIS(G_ConString).EQUIPMENT_NAMES_LIST_GetAll().Rows.Cast(Of DataRow).Select(Function(r) r("ENL_NAME") & "|" & r("ENL_TYPE_ID")).ToArray())

        ' A piece of equipment's service orders (37, SRV_SERVISNI_NALOZI_Get_By_Filter_T5): only its own orders are listed,
        ' the search finds by number, one is deleted after the question.
        Dim gEq As Guid = Guid.NewGuid(), gOtherEq As Guid = Guid.NewGuid()
        For Each o As Object() In {New Object() {"SN-1/" & sTag, gEq}, New Object() {"SN-2/" & sTag, gEq}, New Object() {"SN-3/" & sTag, gOtherEq}}
            Scalar("INSERT INTO SERVISNINALOZI (SN_LABEL, SN_EQ_ID, SN_DATE_CREATED) VALUES (@p0, @p1, NOW())", o(0), o(1).ToString())
        Next
        Dim Labels As Func(Of Form, String()) = Function(f) Grid(f).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("SN_LABEL").Value)).OrderBy(Function(x) x).ToArray()
        Dim lLabels As New List(Of String())
        lShown = BoxesConfirmed(
            Sub()
                Using frm As New frm_ITEM_LIST(False, 37, True, 550, 0, 0, False, False, Nothing, gEq)
                    frm.Show()
                    lLabels.Add(Labels(frm))
                    C(frm, "txtFind").Text = "SN-2"
                    lLabels.Add(Labels(frm))
                    C(frm, "txtFind").Text = ""
                    Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SN_LABEL").Value) = "SN-1/" & sTag)
                    Press(frm, "btnDelete")
                    lLabels.Add(Labels(frm))
                End Using
            End Sub)
        Assert.Equal({"Upit"}, lShown.ToArray())
        Assert.Equal({"SN-1/" & sTag, "SN-2/" & sTag}, lLabels(0))
        Assert.Equal({"SN-2/" & sTag}, lLabels(1))
        Assert.Equal({"SN-2/" & sTag}, lLabels(2))
        Assert.Equal(2L, CLng(Scalar("SELECT COUNT(*) FROM SERVISNINALOZI WHERE SN_LABEL LIKE @p0", "SN-_/" & sTag)))

        ' Articles with a normative (43, NORMATIVS_GetARTIKLI_WITH_NORMATIV_T2; chooser only, as the service order opens it):
        ' an article with two normatives is listed once, one without none; the search finds by code; the choice comes back.
        Dim dArt As New Dictionary(Of String, Integer)
        For Each sCode As String In {"N1", "N2", "N3"}
            dArt(sCode) = CInt(Scalar("INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV) VALUES (@p0, @p1); SELECT LAST_INSERT_ID()", sCode & sTag, "Proizvod " & sCode & " " & sTag))
        Next
        For Each sCode As String In {"N1", "N1", "N2"}
            Scalar("INSERT INTO NORMATIVS (NORM_NAME, NORM_ARTIKAL_ID) VALUES (@p0, @p1)", "Normativ " & sCode, dArt(sCode))
        Next
        Dim lArt As New List(Of String)
        lShown = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(True, 43, False)
                    frm.Show()
                    lArt.AddRange(Grid(frm).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("ART_NAZIV").Value)).Where(Function(x) x.EndsWith(sTag)))
                    C(frm, "txtFind").Text = "N2" & sTag
                    Assert.Equal(1, Grid(frm).Rows.Count)
                    Grid(frm).ActiveRow = Grid(frm).Rows(0)
                    Press(frm, "btnChose")
                    Assert.Equal(dArt("N2"), frm.CHOSED_ID)
                    Assert.Equal("Proizvod N2 " & sTag, frm.CHOSED_NAME)
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({"Proizvod N1 " & sTag, "Proizvod N2 " & sTag}, lArt.ToArray())

        ' An article's warehouse locations (54, FIN_ARTIKLILOKACIJE_GetbyArtikalID), opened as the article card opens it: the
        ' linked location is listed, a second is added from the locations list (53, picker), only an administrator deletes.
        G_SKLADISTA_LOKACIJE = Nothing
        Dim iSkl As Integer = CInt(Scalar("INSERT INTO SKLADISTA (SKL_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Skladište " & sTag))
        Dim dLok As New Dictionary(Of String, Integer)
        For Each sLok As String In {"Polica A", "Polica B"}
            dLok(sLok) = CInt(Scalar("INSERT INTO SKLADISTA_LOKACIJE (SL_NAZIV, SL_SKLAD_ID) VALUES (@p0, @p1); SELECT LAST_INSERT_ID()", sLok & " " & sTag, iSkl))
        Next
        Scalar("INSERT INTO ARTIKLI_LOKACIJE (AL_ART_ID, AL_SL_ID) VALUES (@p0, @p1)", dArt("N3"), dLok("Polica A"))
        Scalar("INSERT INTO ARTIKLI_LOKACIJE (AL_ART_ID, AL_SL_ID) VALUES (@p0, @p1)", dArt("N1"), dLok("Polica B"))
        Dim Places As Func(Of Form, String()) = Function(f) Grid(f).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("SL_NAZIV").Value)).OrderBy(Function(x) x).ToArray()
        Dim lPlaces As New List(Of String())
        lRows.Clear()
        lShown = BoxesConfirmed(
            Sub()
                Using frm As New frm_ITEM_LIST(False, 54, True, 550, dArt("N3"), 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
                    frm.Show()
                    lPlaces.Add(Places(frm))
                    Assert.Equal(2, WhileOpen(Of frm_ITEM_LIST)(Sub(f)
                                                                    If f Is frm Then Exit Sub
                                                                    Grid(f).ActiveRow = Grid(f).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SL_NAZIV").Value) = "Polica B " & sTag)
                                                                    Press(f, "btnChose")
                                                                End Sub, Sub() Press(frm, "btnAdd")))
                    lPlaces.Add(Places(frm))
                    For Each oUser As BASE_User In {New BASE_User(dUser("Radnik")), New BASE_User(1)}
                        G_Korisnik_Logged = oUser
                        Grid(frm).ActiveRow = Grid(frm).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("SL_NAZIV").Value) = "Polica A " & sTag)
                        Press(frm, "btnDelete")
                        lRows.Add(Grid(frm).Rows.Count)
                    Next
                End Using
            End Sub)
        G_Korisnik_Logged = New BASE_User(1)
        Assert.Equal({"Upit", "Info", "Upit"}, lShown.ToArray())
        Assert.Equal({"Polica A " & sTag}, lPlaces(0))
        Assert.Equal({"Polica A " & sTag, "Polica B " & sTag}, lPlaces(1))
        Assert.Equal({2, 1}, lRows.ToArray())
        Assert.Equal({dLok("Polica B")}, New DAL_DB_FINANCE(G_ConString).ARTIKLI_LOKACIJE_GetBy_ART_ID(New BASE_FILTER With {.ARTIKL_ID = dArt("N3")}).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("AL_SL_ID"))).ToArray())

        ' Articles without fiscal data (65, FIN_ARTIKLI_GET_NO_FIS_DATA, chooser) of the settings' group FIS_AG_ID: an article
        ' without KPD code and one without tax are listed, a complete one and one of another group are not.
        Dim iTax As Integer = CInt(Scalar("INSERT INTO TAXES (TAX_NAME, TAX_VALUE) VALUES (@p0, 25); SELECT LAST_INSERT_ID()", "PDV " & sTag))
        Dim iGroup As Integer = CInt(Scalar("INSERT INTO ARTIKAL_GRUPE (AG_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Fiskal " & sTag))
        Dim iOtherGroup As Integer = CInt(Scalar("INSERT INTO ARTIKAL_GRUPE (AG_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Ostalo " & sTag))
        For Each o As Object() In {New Object() {"F1", iGroup, DBNull.Value, iTax}, New Object() {"F2", iGroup, "01.11.11", DBNull.Value},
                                   New Object() {"F3", iGroup, "01.11.12", iTax}, New Object() {"F4", iOtherGroup, DBNull.Value, DBNull.Value}}
            Scalar("INSERT INTO ARTIKLI (ART_SIFRA, ART_NAZIV, ART_GROUP_ID, ART_SIFRA_KPD, ART_TAXES_ID) VALUES (@p0, @p1, @p2, @p3, @p4)", o(0) & sTag, "Roba " & o(0) & " " & sTag, o(1), o(2), o(3))
        Next
        G_Postavke_DB.FIS_AG_ID = iGroup
        lArt.Clear()
        lShown = MessageBoxesOf(
            Sub()
                Using frm As New frm_ITEM_LIST(True, 65, False)
                    frm.Show()
                    lArt.AddRange(Grid(frm).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("ART_NAZIV").Value)))
                    C(frm, "txtFind").Text = "F2" & sTag
                    Grid(frm).ActiveRow = Grid(frm).Rows(0)
                    Press(frm, "btnChose")
                    Assert.Equal("Roba F2 " & sTag, frm.CHOSED_NAME)
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal({"Roba F1 " & sTag, "Roba F2 " & sTag}, lArt.ToArray())
    End Sub

    Private Shared Function Chk(ByVal frm As Form, ByVal sName As String) As CheckBox
        Return CType(C(frm, sName), CheckBox)
    End Function

    Private Shared Function Num(ByVal frm As Form, ByVal sName As String) As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return CType(C(frm, sName), Infragistics.Win.UltraWinEditors.UltraNumericEditor)
    End Function

    ''' <summary>Reads the local settings file again, as the program does when it starts.</summary>
    Private Shared Sub ReloadLocalSettings()
        G_Postavke_LOCAL = CType(modFile_GetObject_Deserialized(G_ApplicationPath & G_ConfigFile), BASE_Postavke_Local)
    End Sub

    ' The local settings screens of reservations, production, service, salon, memberships and warehouse: a switch
    ' (and a number) changed on each is saved by its OK / Spremi to the local settings file; read again from the
    ' file, each screen shows what was saved. Reservations refuse working hours that end before they start; a
    ' warehouse picked on production's screen, or an order type on the service's, and then cancelled is not kept.
    <Fact>
    Public Sub LocalSettingsScreensSaveTheirSwitchesToTheSettingsFile()
        Dim sFile As String = G_ApplicationPath & G_ConfigFile
        Dim iSkl As Integer = CInt(Scalar("INSERT INTO SKLADISTA (SKL_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Proizvodnja " & Tag()))
        G_SKLADISTA = Nothing
        Dim iPrimke As Integer = G_Postavke_LOCAL.PROIZVODNJA_SKLAD_ID_PRIMKE
        Dim iVrsta As Integer = CInt(Scalar("INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME) VALUES (@p0); SELECT LAST_INSERT_ID()", "Vrsta " & Tag()))
        Dim iVrstaBefore As Integer = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID
        Dim lShown As List(Of String) = MessageBoxesOf(
            Sub()
                Using frm As New frm_ADMIN_REZERVACIJE_LOCAL
                    frm.Show()
                    Num(frm, "numDayHourStart").Value = 20
                    Num(frm, "numDayHourStop").Value = 8
                    Press(frm, "btnOK")
                    Assert.False(File.Exists(sFile))
                    Assert.Equal(0.0, G_Postavke_LOCAL.REZ_DAYLY_HOUR_START)
                    Num(frm, "numDayHourStart").Value = 7
                    Num(frm, "numDayHourStop").Value = 19
                    Chk(frm, "cbREZ_MANDATORY_RESOURCE").Checked = True
                    Press(frm, "btnOK")
                End Using
                Assert.True(File.Exists(sFile))
                Using frm As New frm_ADMIN_PROIZVODNJA_LOCAL
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_RM_SkladisteLista)(Sub(l) ProductionOperationsTests.PickRow(l, "SKL_ID", iSkl, "btnOK"), Sub() Press(frm, "btnListSkladistePrimke")))
                    Press(frm, "btnCANCEL")
                End Using
                Assert.Equal(iPrimke, G_Postavke_LOCAL.PROIZVODNJA_SKLAD_ID_PRIMKE)
                Using frm As New frm_ADMIN_LOCAL_SERVIS_ORIG
                    frm.Show()
                    Assert.Equal(1, WhileOpen(Of frm_SER_VrstaLista_ORG)(Sub(l) ProductionOperationsTests.PickRow(l, "SNV_ID", iVrsta, "btnOK"), Sub() Press(frm, "btnListNalogType")))
                    Press(frm, "btnCANCEL")
                End Using
                Assert.Equal(iVrstaBefore, G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID)
                Using frm As New frm_ADMIN_PROIZVODNJA_LOCAL
                    frm.Show()
                    Chk(frm, "cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE").Checked = True
                    Press(frm, "btnOK")
                End Using
                Using frm As New frm_ADMIN_LOCAL_SERVIS_ORIG
                    frm.Show()
                    Chk(frm, "cb_NALOG_NO_PRICE").Checked = True
                    Num(frm, "numSER_OFFSET_DATE_PLAN_END").Value = 3
                    Press(frm, "btnOK")
                End Using
                Using frm As New frm_ADMIN_SALON_LOCAL
                    frm.Show()
                    Chk(frm, "cb_SALON_SO_USE").Checked = True
                    Press(frm, "btnOK")
                End Using
                Using frm As New frm_ADMIN_LOCAL_CLANARINE
                    frm.Show()
                    Chk(frm, "cb_MEM_POSJETE_ACTIVE").Checked = True
                    Press(frm, "btnOK")
                End Using
                Using frm As New frm_ADMIN_LOCAL_ROBNO
                    frm.Show()
                    CType(C(frm, "fldRM_DEFAULT_SKLADISTE_ID"), NumericUpDown).Value = 4
                    Chk(frm, "fldRM_HAVE_PURCHASE_ORDER").Checked = True
                    Press(frm, "btnSave")
                End Using
            End Sub)
        Assert.Equal({"Info", "Info"}, lShown.ToArray())
        G_Postavke_LOCAL = New BASE_Postavke_Local
        ReloadLocalSettings()
        With G_Postavke_LOCAL
            Assert.Equal({7.0, 19.0}, {.REZ_DAYLY_HOUR_START, .REZ_DAYLY_HOUR_STOP})
            Assert.True(.REZ_MANDATORY_RESOURCE AndAlso .PROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE AndAlso .NALOG_NO_PRICE AndAlso .SALON_SO_USE AndAlso .MEM_POSJETE_ACTIVE AndAlso .RM_HAVE_PURCHASE_ORDER)
            Assert.Equal(3, .SER_OFFSET_DATE_PLAN_END)
            Assert.Equal(4, .RM_DEFAULT_SKLADISTE_ID)
        End With
        lShown = MessageBoxesOf(
            Sub()
                Using frm As New frm_ADMIN_REZERVACIJE_LOCAL
                    frm.Show()
                    Assert.True(Chk(frm, "cbREZ_MANDATORY_RESOURCE").Checked)
                    Assert.Equal(7.0, CDbl(Num(frm, "numDayHourStart").Value))
                End Using
                Using frm As New frm_ADMIN_PROIZVODNJA_LOCAL
                    frm.Show()
                    Assert.True(Chk(frm, "cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE").Checked)
                End Using
                Using frm As New frm_ADMIN_LOCAL_SERVIS_ORIG
                    frm.Show()
                    Assert.True(Chk(frm, "cb_NALOG_NO_PRICE").Checked)
                    Assert.Equal(3.0, CDbl(Num(frm, "numSER_OFFSET_DATE_PLAN_END").Value))
                End Using
                Using frm As New frm_ADMIN_SALON_LOCAL
                    frm.Show()
                    Assert.True(Chk(frm, "cb_SALON_SO_USE").Checked)
                End Using
                Using frm As New frm_ADMIN_LOCAL_CLANARINE
                    frm.Show()
                    Assert.True(Chk(frm, "cb_MEM_POSJETE_ACTIVE").Checked)
                End Using
                Using frm As New frm_ADMIN_LOCAL_ROBNO
                    frm.Show()
                    Assert.Equal(4D, CType(C(frm, "fldRM_DEFAULT_SKLADISTE_ID"), NumericUpDown).Value)
                    Assert.True(Chk(frm, "fldRM_HAVE_PURCHASE_ORDER").Checked)
                End Using
            End Sub)
        Assert.Empty(lShown)
    End Sub

    ' The system settings of the service and membership modules (DB_SETTINGS): paths, switches and the service
    ' warehouse saved by the service screen (frm_BASE_DB_Get action 12), the loyalty points by the membership
    ' screen, which refuses loyalty without the article the points are paid with; read again, both screens show
    ' the saved values.
    <Fact>
    Public Sub ServiceAndMembershipSystemSettingsAreSavedToTheDatabase()
        Dim sFolder As String = G_ApplicationPath.TrimEnd(Path.DirectorySeparatorChar)
        Try
            Dim lShown As List(Of String) = MessageBoxesOf(
                Sub()
                    Using frm As New frm_Admin_SYSTEM_SERVIS
                        frm.Show()
                        frm.RefreshData()
                        CType(C(frm, "txtSER_NALAZ_PATH"), TextBox).Text = sFolder
                        Chk(frm, "chkSER_PRINT_BARCODE").Checked = True
                        Chk(frm, "chkSER_IS_SASIJA_UNIQUE").Checked = True
                        CType(C(frm, "neSkladiste"), NumericUpDown).Value = 6
                        Press(frm, "btnSave")
                        Assert.True(frm.IsChanged)
                    End Using
                    Using frm As New frm_ADMIN_SYSTEM_CLANARINE
                        frm.Show()
                        Chk(frm, "fldMEM_HAVE_LOYALTY").Checked = True
                        CType(C(frm, "fldMEM_LOYALTY_ART_ID"), NumericUpDown).Value = 0
                        CType(C(frm, "fldMEM_LOYALTY_EARNED_POINT_RATIO"), NumericUpDown).Value = 2.5D
                        Assert.False(frm.SaveSettings())
                        Assert.False(frm.IsChanged)
                        CType(C(frm, "fldMEM_LOYALTY_ART_ID"), NumericUpDown).Value = 11
                        CType(C(frm, "fldMEM_LOYALTY_POINT_SPENT_RATIO"), NumericUpDown).Value = 0.5D
                        Assert.True(frm.SaveSettings())
                    End Using
                End Sub)
            Assert.Equal({"Info", "Info", "Info"}, lShown.ToArray())
            G_Postavke_DB = New BASE_Postavke_System
            With G_Postavke_DB
                Assert.Equal(sFolder, .SER_NALAZ_PATH)
                Assert.True(.SER_PRINT_BARCODE AndAlso .SER_IS_SASIJA_UNIQUE AndAlso .MEM_HAVE_LOYALTY)
                Assert.Equal(6, .SER_SKLADISTE_ID)
                Assert.Equal(11, .MEM_LOYALTY_ART_ID)
                Assert.Equal({2.5, 0.5}, {.MEM_LOYALTY_EARNED_POINT_RATIO, .MEM_LOYALTY_POINT_SPENT_RATIO})
            End With
            lShown = MessageBoxesOf(
                Sub()
                    Using frm As New frm_Admin_SYSTEM_SERVIS
                        frm.Show()
                        frm.LoadData()
                        Assert.Equal(sFolder, CType(C(frm, "txtSER_NALAZ_PATH"), TextBox).Text)
                        Assert.True(Chk(frm, "chkSER_PRINT_BARCODE").Checked)
                        Assert.False(Chk(frm, "chkSER_HAVE_OPERACIJE").Checked)
                        Assert.Equal(6D, CType(C(frm, "neSkladiste"), NumericUpDown).Value)
                    End Using
                    Using frm As New frm_ADMIN_SYSTEM_CLANARINE
                        frm.Show()
                        Assert.True(Chk(frm, "fldMEM_HAVE_LOYALTY").Checked)
                        Assert.Equal(11D, CType(C(frm, "fldMEM_LOYALTY_ART_ID"), NumericUpDown).Value)
                    End Using
                End Sub)
            Assert.Empty(lShown)
        Finally
            Scalar("UPDATE DB_SETTINGS SET MEM_HAVE_LOYALTY = 0, SER_PRINT_BARCODE = 0, SER_IS_SASIJA_UNIQUE = 0, SER_SKLADISTE_ID = NULL, SER_NALAZ_PATH = NULL")
            G_Postavke_DB = New BASE_Postavke_System
        End Try
    End Sub

    ' The finance settings: the local screen keeps its switches and the default unit in the local settings file and
    ' the POS entry switch in the fiscal settings file; the system screen (opened from the sales settings menu, which loads it first,
    ' then Edit) refuses editing to a user who is no administrator, and for the administrator saves the payment days
    ' and the automatic discount to DB_SETTINGS (action 12). Read again, both screens show the saved values.
    <Fact>
    Public Sub FinanceLocalAndSystemSettingsAreSavedAndShownAgain()
        ' A computer set up before has a real tax as the default tax of dependent costs (0, no tax, is left unselected).
        G_Postavke_LOCAL.FIN_URA_ZAVISNI_DEFAULT_TAX_ID = 1
        Dim iValuta As Integer = CInt(Scalar("SELECT IFNULL(FIN_BILL_VALUTA, 0) FROM DB_SETTINGS"))
        Try
            Dim lShown As List(Of String) = BoxesConfirmed(
                Sub()
                    Using frm As New frm_ADMIN_LOCAL_FINANCE(False)
                        frm.Show()
                        Chk(frm, "cb_FORM_BILL_MAXIMIZE").Checked = True
                        Chk(frm, "cbEnterKolicina").Checked = True
                        CType(C(frm, "txtAeticleMjera"), Control).Text = "kom"
                        Press(frm, "btnOK")
                    End Using
                End Sub, True)
            ' The grid stand-in's UltraComboEditor.Items of a bound combo wraps each item once more (ValueListItemsCollection.Add(object)),
            ' so the screen's own search for the default tax (LoadControls) shows this error; nothing else may be shown.
            Assert.Empty(lShown.Where(Function(s) Not s.StartsWith("Operator '=' is not defined for type 'ValueListItem'")))
            G_Postavke_LOCAL = New BASE_Postavke_Local
            ReloadLocalSettings()
            varConfig_FISKALIZACIJA = Nothing
            Init_Config_Fiskalizacija()
            Assert.True(G_Postavke_LOCAL.FIN_MAXIMIZE_BILL_FORM)
            Assert.Equal(1.0, G_Postavke_LOCAL.FIN_URA_ZAVISNI_DEFAULT_TAX_ID)
            Assert.Equal("kom", G_Postavke_LOCAL.FIN_ART_DEF_JM)
            Assert.True(varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS)

            Dim bAdmin As Boolean = G_Korisnik_Logged.IsAdmin
            lShown = BoxesConfirmed(
                Sub()
                    Using frm As New frm_ADMIN_LOCAL_FINANCE(False)
                        frm.Show()
                        Assert.True(Chk(frm, "cb_FORM_BILL_MAXIMIZE").Checked)
                        Assert.True(Chk(frm, "cbEnterKolicina").Checked)
                        Assert.Equal("kom", C(frm, "txtAeticleMjera").Text)
                    End Using
                    ' Opened from the sales settings menu, as the program opens it.
                    Using oMenu As New frm_ADMIN_CHOSE_VELE
                        oMenu.Show()
                        Assert.Equal(1, WhileOpen(Of frm_ADMIN_SYSTEM_FINANCE_orig)(
                            Sub(frm)
                                Try
                                    G_Korisnik_Logged.IsAdmin = False
                                    Press(frm, "btnEdit")
                                    Assert.False(C(frm, "btnSave").Visible AndAlso C(frm, "btnSave").Enabled)
                                Finally
                                    G_Korisnik_Logged.IsAdmin = bAdmin
                                End Try
                                G_Korisnik_Logged.IsAdmin = True
                                Press(frm, "btnEdit")
                                CType(C(frm, "numBillValuta"), NumericUpDown).Value = iValuta + 7
                                Chk(frm, "cbFIN_AUTO_RABAT").Checked = True
                                Press(frm, "btnSave")
                                G_Korisnik_Logged.IsAdmin = bAdmin
                                Press(frm, "btnClose")
                            End Sub, Sub() Press(oMenu, "btnSystemFinance")))
                    End Using
                    G_Postavke_DB = New BASE_Postavke_System
                    Using frm As New frm_ADMIN_SYSTEM_FINANCE_orig
                        frm.RefreshData()
                        frm.Show()
                        Assert.Equal(CDbl(iValuta + 7), CDbl(CType(C(frm, "numBillValuta"), NumericUpDown).Value))
                        Assert.True(Chk(frm, "cbFIN_AUTO_RABAT").Checked)
                    End Using
                End Sub, True)
            Assert.Equal({"Korisnik nema ovlasti za izmjenu!"}, lShown.Select(Function(s) s.Split(CChar(vbLf))(0).Trim()).Where(Function(s) Not s.StartsWith("Operator '=' is not defined for type 'ValueListItem'")).ToArray())
            Assert.Equal(iValuta + 7, G_Postavke_DB.FIN_BILL_VALUTA)
            Assert.True(G_Postavke_DB.FIN_AUTO_RABAT)
        Finally
            Scalar("UPDATE DB_SETTINGS SET FIN_BILL_VALUTA = @p0, FIN_AUTO_RABAT = 0", iValuta)
            G_Postavke_DB = New BASE_Postavke_System
            varConfig_FISKALIZACIJA = Nothing
        End Try
    End Sub

    ' The system finance screen shows the stored "debt on bill" setting (FIN_AUTO_DEBT_ON_BILL) in its check box, which
    ' its save writes back. (No tax groups: the stand-in's bound combo items cannot be compared with the default tax.)
    <Fact>
    Public Sub SystemFinanceScreenShowsTheStoredDebtOnBillSetting()
        Dim oTaxes As DataTable = G_TaxGroups
        Dim bDebt As Boolean = CBool(Scalar("SELECT IFNULL(FIN_AUTO_DEBT_ON_BILL, 0) FROM DB_SETTINGS"))
        Scalar("UPDATE DB_SETTINGS SET FIN_AUTO_DEBT_ON_BILL = 1")
        Dim bShown As Boolean = False
        Try
            G_TaxGroups = New DataTable
            G_TaxGroups.Columns.Add("TAX_ID", GetType(Integer))
            G_TaxGroups.Columns.Add("TAX_NAME", GetType(String))
            Dim lShown As List(Of String) = BoxesConfirmed(
                Sub()
                    Using frm As New frm_ADMIN_SYSTEM_FINANCE_orig
                        frm.RefreshData()
                        frm.Show()
                        bShown = Chk(frm, "cbFIN_AUTO_DEBT_ON_BILL").Checked
                    End Using
                End Sub, True)
            Assert.Empty(lShown)
            Assert.True(bShown)
        Finally
            Scalar("UPDATE DB_SETTINGS SET FIN_AUTO_DEBT_ON_BILL = @p0", bDebt)
            G_TaxGroups = oTaxes
            G_Postavke_DB = New BASE_Postavke_System
        End Try
    End Sub

    ''' <summary>
    ''' The interface combo of the POS printer screen is bound with ValueMember set twice and no DisplayMember; the real
    ''' combo then shows the ValueMember (the interface names the screen compares its Text with). The stand-in hands the
    ''' first ValueMember on to its ComboBox, which keeps it as DisplayMember (shows 10/20/30/40): shown as the real one.
    ''' </summary>
    Private Shared Sub ShowInterfaceNames(ByVal frm As Form)
        CType(C(frm, "cmbSucelje").Controls(0), ComboBox).DisplayMember = "Interface_name"
    End Sub

    ' The POS printer screen (opened as the program opens it: LoadData, then Edit): the COM interface without a
    ' printer type is refused and nothing is stored; the file interface with the special-character correction and
    ' 4 empty lines is saved to the printer settings file and shown again. The cash-desk screen takes the cash desk
    ' picked in the cash-desk list and keeps it in the local settings file.
    <Fact>
    Public Sub PosPrinterAndCashDeskSettingsAreSavedAndShownAgain()
        Dim sPrinterFile As String = G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_PrintInfo
        Dim sDesk As String = "Blagajna " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Scalar("INSERT INTO BLAGAJNE (BLG_NAME) VALUES (@p0)", sDesk)
        Dim iDesk As Integer = CInt(Scalar("SELECT BLG_ID FROM BLAGAJNE WHERE BLG_NAME = @p0", sDesk))
        ' Not read yet: the screen's LoadData reads the printer settings file (none yet: the default, file interface).
        varConfig_InfoObjPrintMain = Nothing
        Try
            Dim lShown As List(Of String) = BoxesConfirmed(
                Sub()
                    Using frm As New frm_ADMIN_POS_PRINTER
                        ShowInterfaceNames(frm)
                        frm.LoadData()
                        frm.Show()
                        Press(frm, "btnEdit")
                        C(frm, "cmbSucelje").Text = "COM"
                        Press(frm, "btnSave")
                        Assert.False(File.Exists(sPrinterFile))
                        C(frm, "cmbSucelje").Text = "DATOTEKA"
                        Chk(frm, "cbSpecCharCorrection").Checked = True
                        C(frm, "txt_BrojPraznihLinija").Text = "4"
                        Press(frm, "btnSave")
                    End Using
                    Using frm As New frm_ADMIN_LOCAL_BLAGAJNA
                        frm.Show()
                        Assert.Equal(1, WhileOpen(Of frm_BLG_BlagajnaLista)(
                            Sub(f)
                                C(f, "txtFind").Text = sDesk
                                Dim grd As UltraGrid = Grid(f)
                                Assert.Equal(1, grd.Rows.Count)
                                grd.ActiveRow = grd.Rows(0)
                                Press(f, "btnOK")
                            End Sub, Sub() Press(frm, "btnListBlagajne")))
                        Assert.Equal(sDesk, C(frm, "lblBlagajna").Text)
                        Press(frm, "btnOK")
                    End Using
                End Sub, True)
            Assert.Equal({"Odaberite tip pisača.", "Promjene uspješno pohranjene."}, lShown.ToArray())
            ' Read again from the printer settings file, as the program's start does.
            varConfig_InfoObjPrintMain = CType(modFile_GetObject_Deserialized(sPrinterFile), cls_settings_printer_info)
            Assert.Equal(30, varConfig_InfoObjPrintMain.CurrentPRINTER_INTERFACE)
            Assert.True(varConfig_InfoObjPrintMain.CurrentPRINTER_CORRECT_CHARS)
            Assert.Equal(4, varConfig_InfoObjPrintMain.CurrentPRINTER_BR_PRAZNIH_LINIJA)
            G_Postavke_LOCAL = New BASE_Postavke_Local
            ReloadLocalSettings()
            Assert.Equal(iDesk, G_Postavke_LOCAL.BLAGAJNA_ID)
            lShown = MessageBoxesOf(
                Sub()
                    Using frm As New frm_ADMIN_POS_PRINTER
                        ShowInterfaceNames(frm)
                        frm.LoadData()
                        frm.Show()
                        Assert.True(Chk(frm, "cbSpecCharCorrection").Checked)
                        Assert.Equal("4", C(frm, "txt_BrojPraznihLinija").Text)
                        Assert.Equal("DATOTEKA", C(frm, "cmbSucelje").Text)
                    End Using
                    Using frm As New frm_ADMIN_LOCAL_BLAGAJNA
                        frm.Show()
                        Assert.Equal(sDesk, C(frm, "lblBlagajna").Text)
                    End Using
                End Sub)
            Assert.Empty(lShown)
        Finally
            varConfig_InfoObjPrintMain = Nothing
        End Try
    End Sub

    ' The POS printer screen: the file interface is saved; then the Windows-driver interface with a width that is no
    ' number is refused with the error (no "saved" message) and the printer settings file keeps the file interface.
    <Fact>
    Public Sub PosPrinterDriverSettingsWithAWidthThatIsNoNumberAreNotSaved()
        Dim sPrinterFile As String = G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_PrintInfo
        varConfig_InfoObjPrintMain = Nothing
        Try
            Dim lShown As List(Of String) = BoxesConfirmed(
                Sub()
                    Using frm As New frm_ADMIN_POS_PRINTER
                        ShowInterfaceNames(frm)
                        frm.LoadData()
                        frm.Show()
                        Press(frm, "btnEdit")
                        C(frm, "cmbSucelje").Text = "DATOTEKA"
                        C(frm, "txt_BrojPraznihLinija").Text = "4"
                        Press(frm, "btnSave")
                        Press(frm, "btnEdit")
                        C(frm, "cmbSucelje").Text = "DRIVER"
                        ' An installed printer to pick (there is none here); it cannot print, so the screen says so.
                        frm.Printers_Windows_DTable.Rows.Add("Pisac")
                        CType(C(frm, "cmbNnazivPrinteraDriver").Controls(0), ComboBox).DisplayMember = "Printer_name"
                        C(frm, "cmbNnazivPrinteraDriver").Text = "Pisac"
                        For Each sName As String In {"txt_font_normal", "txt_font_bold_1", "txt_font_bold_2"}
                            C(frm, sName).Text = "Arial"
                        Next
                        For Each sName As String In {"txt_size_font_normal", "txt_size_font_bold_1", "txt_size_font_bold_2"}
                            C(frm, sName).Text = "10"
                        Next
                        C(frm, "txtWidth").Text = "široko"
                        C(frm, "txtLeftMargin").Text = "0"
                        Press(frm, "btnSave")
                    End Using
                End Sub, True)
            Assert.Equal(1, lShown.Where(Function(s) s = "Promjene uspješno pohranjene.").Count())
            Assert.Contains("široko", lShown.Last())
            varConfig_InfoObjPrintMain = CType(modFile_GetObject_Deserialized(sPrinterFile), cls_settings_printer_info)
            Assert.Equal(30, varConfig_InfoObjPrintMain.CurrentPRINTER_INTERFACE)
            Assert.Equal(4, varConfig_InfoObjPrintMain.CurrentPRINTER_BR_PRAZNIH_LINIJA)
        Finally
            varConfig_InfoObjPrintMain = Nothing
        End Try
    End Sub

    ' The maintenance screen: a user who is neither administrator nor allowed the recapitulation reports is refused
    ' when it opens; its tools are off on a computer without the maintenance plan. With the plan, "DB REINDEX"
    ' rebuilds the database's tables (frm_BASE_DB_Get _DB_REINDEX, FIX_DB_REINDEX) and keeps their rows, and the
    ' retail-price group change is refused to a user without the article right.
    <Fact>
    Public Sub MaintenanceScreenRebuildsTheTablesAndRefusesWhatTheUserMayNotDo()
        Dim oUser As BASE_User = G_Korisnik_Logged
        Dim sDesk As String = "Blagajna " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Scalar("INSERT INTO BLAGAJNE (BLG_NAME) VALUES (@p0)", sDesk)
        Dim iRows As Integer = CInt(Scalar("SELECT COUNT(*) FROM BLAGAJNE"))
        Dim dBuilt As Date = CDate(Scalar("SELECT CREATE_TIME FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'BLAGAJNE'"))
        ' The rebuild is seen in the table's creation time (whole seconds): the next second is waited for.
        While CDate(Scalar("SELECT NOW()")) <= dBuilt
            Threading.Thread.Sleep(200)
        End While
        Try
            Dim lShown As List(Of String) = BoxesConfirmed(
                Sub()
                    G_Korisnik_Logged = New BASE_User(1) With {.IsAdmin = False, .USR_CAN_VIEW_REKAP_REPORTS = False, .USR_CAN_ADMINISTRATE_ARTICALS = False}
                    G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE = False
                    Using frm As New frm_ADMIN_ODRZAVANJE
                        frm.Show()
                        Assert.Equal(DialogResult.Cancel, frm.DialogResult)
                        Assert.False(C(frm, "btnDB_REINDEX").Enabled)
                    End Using
                    G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = True
                    G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE = True
                    Using frm As New frm_ADMIN_ODRZAVANJE
                        frm.Show()
                        Assert.Equal(DialogResult.None, frm.DialogResult)
                        Press(frm, "btnMPC_GROUP_CHANGE")
                        Press(frm, "btnDB_REINDEX")
                    End Using
                End Sub, True)
            Assert.Equal({"Korisnik nema ovlasti za odabranu opciju!", "Korisnik nema prava za odabranu opciju.", "Gotovo!"}, lShown.Select(Function(s) s.Split(CChar(vbCr), CChar(vbLf))(0).Trim()).ToArray())
            Assert.True(CDate(Scalar("SELECT CREATE_TIME FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'BLAGAJNE'")) > dBuilt)
            Assert.Equal(iRows, CInt(Scalar("SELECT COUNT(*) FROM BLAGAJNE")))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM BLAGAJNE WHERE BLG_NAME = @p0", sDesk)))
        Finally
            G_Korisnik_Logged = oUser
        End Try
    End Sub
End Class

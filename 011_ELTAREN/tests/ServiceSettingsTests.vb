' Drives the service module's system settings dialog from its main window against the shared test
' database and checks what Spremi writes to DB_SETTINGS. The constructor sets the global state the
' window reads when it starts: an application folder with a saved local settings file, the
' connection string, a logged user and the loaded DB settings. Each test shows frm_Main_SERVIS,
' opens its ADMIN page and starts the picker's row with ID 1, which leads to the settings dialog.
' It then reads the dialog or types into it, and saves. Each Finally resets the DB_SETTINGS
' columns that its test changed.
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The service module's own settings page, as the service main window opens it (Postavke, "Postavke servisa - sustav").
''' </summary>
Public Class ServiceSettingsTests
    Implements IClassFixture(Of StartDatabase)

    ''' <summary>What the splash leaves behind a good check: the local settings file (the module's start reads it again), DB_SETTINGS, a logged user.</summary>
    Public Sub New(ByVal oDB As StartDatabase)
        ' The folder must exist before Save writes the local settings file into it.
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "service_settings_" & Tag()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8, .ConnectionString = oDB.ConnString}
        G_Postavke_LOCAL.Save()
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
    End Sub

    ' Postavke > "Postavke servisa - sustav" of the service main window: the dialog shows the stored settings (work
    ' orders with operations, the service warehouse), and Spremi with nothing changed keeps them.
    <Fact>
    Public Sub SystemSettings_ShowAndKeepTheStoredOnes()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Servis " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        ' Values are written straight to the database so that the dialog's display can be compared
        ' against known stored values.
        Scalar("UPDATE DB_SETTINGS SET SER_HAVE_OPERACIJE = 1, SER_SKLADISTE_ID = " & oSkl.ID)
        ' The settings are reloaded so that the globals hold what was just stored.
        G_Postavke_DB = New BASE_Postavke_System
        ' The service module is marked as registered in the licence.
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Servis_Registered = True}
        Dim bShown As Boolean, iShown As Integer
        Try
            Dim lShown As List(Of String) = MessagesOf(
                Sub()
                    Using frm As New frm_Main_SERVIS
                        frm.Show()
                        ' WhileOpen runs its second action, which opens the page, and handles the
                        ' first settings dialog that appears. The assertion expects exactly one
                        ' such dialog.
                        Assert.Equal(1, WhileOpen(Of frm_Admin_SYSTEM_SERVIS)(
                            Sub(s)
                                bShown = Ctl(Of CheckBox)(s, "chkSER_HAVE_OPERACIJE").Checked
                                iShown = CInt(Ctl(Of NumericUpDown)(s, "neSkladiste").Value)
                                Press(s, "btnSave")
                                s.Close()
                            End Sub,
                            Sub() Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(
                                Sub(f)
                                    ' grdItems is read through reflection with non-public flags
                                    ' included, so it is found even if the property is not public.
                                    Dim grd As UltraGrid = CType(f.GetType().GetProperty("grdItems", Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), UltraGrid)
                                    ' Starting row ID 1 is what opens frm_Admin_SYSTEM_SERVIS,
                                    ' which the outer WhileOpen waits for.
                                    grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ID").Value) = 1)
                                    f.StartActiveRowOption()
                                End Sub, Sub() frm.ShowPage("ADMIN")))))
                        ' This flag lets Close finish the main window.
                        frm.var_IsFormCLOSE_OK = True
                        frm.Close()
                    End Using
                End Sub, "Izlaz bez snimanja promjena?")
            Assert.Contains("Postavljeno!", lShown)
            Assert.True(bShown)
            Assert.Equal(oSkl.ID, iShown)
            ' With warehouse ID 7 stored, the query returns "7|1".
            Assert.Equal(CStr(oSkl.ID) & "|1", CStr(Scalar("SELECT CONCAT(SER_SKLADISTE_ID, '|', SER_HAVE_OPERACIJE) FROM DB_SETTINGS")))
        Finally
            ' Resetting both columns means other tests on the shared database start with no
            ' operations and no service warehouse.
            Scalar("UPDATE DB_SETTINGS SET SER_HAVE_OPERACIJE = 0, SER_SKLADISTE_ID = NULL")
            G_Postavke_DB = New BASE_Postavke_System
        End Try
    End Sub

    ' The service warehouse typed into its number field (no spin arrow) and Spremi: DB_SETTINGS keeps the typed number.
    <Fact>
    Public Sub SystemSettings_StoreTheTypedWarehouse()
        Dim oSkl As New RM_Skladiste With {.NAZIV = "Servis " & Tag(), .IS_ROBNO = True}
        oSkl.Insert()
        G_LicenceStruct = New LicenceInformation With {.licence_valid = True, .IS_Servis_Registered = True}
        Try
            Dim lShown As List(Of String) = MessagesOf(
                Sub()
                    Using frm As New frm_Main_SERVIS
                        frm.Show()
                        Assert.Equal(1, WhileOpen(Of frm_Admin_SYSTEM_SERVIS)(
                            Sub(s)
                                ' The text goes into the NumericUpDown's inner TextBox, so the
                                ' value comes only from typed text and never from the spin arrows.
                                Dim oBox As TextBox = C(s, "neSkladiste").Controls.OfType(Of TextBox).First()
                                oBox.SelectAll()
                                oBox.SelectedText = oSkl.ID.ToString()
                                Press(s, "btnSave")
                                s.Close()
                            End Sub,
                            Sub() Assert.Equal(1, WhileOpen(Of frm_BASE_ChoseFORM)(
                                Sub(f)
                                    Dim grd As UltraGrid = CType(f.GetType().GetProperty("grdItems", Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), UltraGrid)
                                    grd.ActiveRow = grd.Rows.Cast(Of UltraGridRow).First(Function(r) CInt(r.Cells("ID").Value) = 1)
                                    f.StartActiveRowOption()
                                End Sub, Sub() frm.ShowPage("ADMIN")))))
                        frm.var_IsFormCLOSE_OK = True
                        frm.Close()
                    End Using
                End Sub, "Izlaz bez snimanja promjena?")
            Assert.Contains("Postavljeno!", lShown)
            ' The check reads the database directly, not G_Postavke_DB.
            Assert.Equal(oSkl.ID, CInt(Scalar("SELECT SER_SKLADISTE_ID FROM DB_SETTINGS")))
        Finally
            Scalar("UPDATE DB_SETTINGS SET SER_SKLADISTE_ID = NULL")
            G_Postavke_DB = New BASE_Postavke_System
        End Try
    End Sub

End Class

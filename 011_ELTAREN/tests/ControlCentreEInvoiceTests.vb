''' <summary>
''' The retail control centre's fiscalisation menu: its e-invoice settings item opens the computer's finance settings
''' on their e-invoice page, where the intermediary and the default business process are chosen; its MONRI menu opens
''' the card terminal's settings and transactions.
''' </summary>
Public Class ControlCentreEInvoiceTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
    End Sub

    ' "FISKALIZACIJA 2 - Postavke" of the control centre's fiscalisation menu (tool FIS2_SETTINGS) opens the local
    ' finance settings showing only their e-invoice page.
    <Fact>
    Public Sub FiscalisationMenuOpensTheEInvoiceSettings()
        Dim lTabs As New List(Of String), iOpened As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
                    frm.Show()
                    Application.DoEvents()
                    iOpened = WhileOpen(Of frm_ADMIN_LOCAL_FINANCE)(
                        Sub(f)
                            lTabs.AddRange(Ctl(Of Infragistics.Win.UltraWinTabControl.UltraTabControl)(f, "UltraTabControl2").Tabs.Cast(Of Infragistics.Win.UltraWinTabControl.UltraTab).Where(Function(t) t.Visible).Select(Function(t) t.Text))
                            f.Close()
                        End Sub,
                        Sub() ClickTool(frm, "FIS2_SETTINGS"))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(1, iOpened)
        Assert.Equal(New String() {"eRačun"}, lTabs.ToArray())
    End Sub

    ' The MONRI menu's items open the card terminal's settings and today's card transactions.
    <Fact>
    Public Sub MonriMenuOpensTerminalSettingsAndTransactions()
        Dim iSettings As Integer = 0, iList As Integer = 0
        Dim lShown As List(Of String) = MessagesOf(
            Sub()
                Using frm As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
                    frm.Show()
                    Application.DoEvents()
                    iSettings = WhileOpen(Of frm_Admin_MONRI)(Sub(f) f.Close(), Sub() ClickTool(frm, "MONRI_POSTAVKE"))
                    iList = WhileOpen(Of frm_IZV_MONRI_Transactions)(Sub(f) f.Close(), Sub() ClickTool(frm, "MONRI_TRANSAKCIJE"))
                End Using
            End Sub)
        Assert.Empty(lShown)
        Assert.Equal(1, iSettings)
        Assert.Equal(1, iList)
    End Sub

    ''' <summary>A click on the form's (the control centre's, the stock-take's) menu tool <paramref name="sKey"/>.</summary>
    Friend Shared Sub ClickTool(ByVal frm As Form, ByVal sKey As String)
        Dim oBar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager = CType(frm.GetType().GetProperty("UltraToolbarsManager1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
        GetType(Infragistics.Win.UltraWinToolbars.UltraToolbarsManager).GetMethod("OnToolClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oBar, {New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(oBar.Tools(sKey))})
    End Sub

End Class

' Shows a history table in an Infragistics grid. A caller passes a DataTable to LoadDATA, which
' binds it to grdHistory, and the grid's InitializeLayout handler then applies the shared grid
' colors, sets captions and unhides six columns by name. The Load handler sets the grid's
' background and font from shared variables.
Imports DRATATO.Mod_Main
Imports ELTAREN.mod_Functions
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Public Class frm_CAMP_CampaignItem_History

#Region "*** Form Extensions ***"

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Escape closes the form and returns at once, so ShowPrecaci never receives that key.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        ELTAREN.mod_Functions.ShowPrecaci(e)

    End Sub

#End Region


#Region "*** Functions ***"
    Public Sub LoadDATA(ByVal dtRes As DataTable)
        Try

            ' The bound table must contain CompanyName, DATE_MODIFIED, STATUS_NAME, BUSINESS_NAME,
            ' Korisnik and Kontakt, because the layout handler looks these columns up by name.
            grdHistory.DataSource = dtRes
            grdHistory.UpdateData()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "*** Grid Settings ***"

    Private Sub grdClanskeIskaznice_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdHistory.InitializeLayout

        Try
            ' The shared color settings are applied first, so the captions and visibility set
            ' below are applied after them.
            DRATATO.mod_GUI.GridSettingsColors(grdHistory, True)

            grdHistory.DisplayLayout.Bands(0).Columns("CompanyName").Header.Caption = "Ime firme"
            grdHistory.DisplayLayout.Bands(0).Columns("DATE_MODIFIED").Header.Caption = "Datum Statusa"
            grdHistory.DisplayLayout.Bands(0).Columns("STATUS_NAME").Header.Caption = "Status"
            grdHistory.DisplayLayout.Bands(0).Columns("BUSINESS_NAME").Header.Caption = "Grupa"

            ' Only these six columns are made visible here; other columns keep whatever visibility
            ' they already have.
            grdHistory.DisplayLayout.Bands(0).Columns("DATE_MODIFIED").Hidden = False
            grdHistory.DisplayLayout.Bands(0).Columns("Korisnik").Hidden = False
            grdHistory.DisplayLayout.Bands(0).Columns("CompanyName").Hidden = False
            grdHistory.DisplayLayout.Bands(0).Columns("Kontakt").Hidden = False
            grdHistory.DisplayLayout.Bands(0).Columns("STATUS_NAME").Hidden = False
            grdHistory.DisplayLayout.Bands(0).Columns("BUSINESS_NAME").Hidden = False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region

#Region "*** Form Settings ***"


    Private Sub frm_CAMP_CampaignItem_History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The grid uses the read-only background color but the edit font.
        grdHistory.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdHistory.Font = Var_Font_Mode_Edit

    End Sub

#End Region

End Class

#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' A closing (FIN_Zatvaranje) card, the base of the card of each closing type (frm_FIN_Zatvaranje_RN, _QUICK, ...,
''' opened by ShowZatvaranjeDetail): shows the linked documents (ShowDocuments, per type) and who entered it; date,
''' amount and description are edited and saved (FIN_Zatvaranje.Update) or the closing is deleted. ISChanged tells the
''' caller to reload.
''' </summary>
Public Class frm_FIN_ZATVARANJE_BASE

    Public ISChanged As Boolean = False
    Public m_Zatvaranje As FIN_Zatvaranje

    Public Sub LoadData(ByVal oZat As FIN_Zatvaranje)
        m_Zatvaranje = oZat
        ShowDocuments(oZat)
        lblUser.Text = "Unio: " & If(oZat.USER_NAZIV, "")
        If oZat.DATUM > dtDatum.MinDate Then dtDatum.Value = oZat.DATUM
        txtIznos.Text = DoubleToString(oZat.IZNOS)
        txtOpis.Text = If(oZat.OPIS, "")
    End Sub

    ''' <summary>The documents the closing links, in lblDoc1 / lblDoc2; each closing type shows its own.</summary>
    Protected Overridable Sub ShowDocuments(ByVal oZat As FIN_Zatvaranje)
        lblDoc1.Text = "Račun: " & If(oZat.BILL_NAME, "")
        lblDoc2.Text = If(oZat.TRANSACTION_ID > 0, "Transakcija: " & oZat.TRANSACTION_ID, "")
    End Sub

    Private Sub frm_FIN_ZATVARANJE_BASE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

    ''' <summary>Saves date, amount and description; refuses an amount that is not a positive number.</summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim dIznos As Double
            If Not Double.TryParse(txtIznos.Text.Trim, dIznos) OrElse dIznos <= 0 Then
                MessageBox.Show("Unesite ispravan iznos!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtIznos.Focus()
                Exit Sub
            End If
            m_Zatvaranje.DATUM = dtDatum.Value
            m_Zatvaranje.IZNOS = Math.Round(dIznos, 2)
            m_Zatvaranje.OPIS = txtOpis.Text.Trim
            m_Zatvaranje.Update()
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If MessageBox.Show("Obrisati zatvaranje?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            m_Zatvaranje.Delete()
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

Imports DRATATO

''' <summary>
''' Group change of retail prices: every active article of the chosen article group gets its MPC
''' changed by the percentage, rounded to the chosen decimals (FIN_ARTIKLI_GROUP_MPC_CHANGE). A change
''' without a group or of 0 % is refused; the change is asked to be confirmed.
''' </summary>
Public Class frm_ALATI_Group_MPC_CHNGE

    Public m_GroupID As Integer = 0
    Public m_Changed As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnGrupa_Click(sender As Object, e As EventArgs) Handles btnGrupa.Click
        Try
            Dim frm As New frm_FIN_ArtikalGrupaLista(True)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                m_GroupID = frm.CHOSED_ID
                lblGrupa.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Changes the prices of group iGroupID by dPercent; returns the number of articles changed.</summary>
    Public Function ChangePrices(ByVal iGroupID As Integer, ByVal dPercent As Double, ByVal iDecimals As Integer) As Integer
        Dim oDB As New DAL_DB_FINANCE(G_ConString)
        m_Changed = oDB.FIN_ARTIKLI_GROUP_MPC_CHANGE(iGroupID, dPercent, iDecimals, G_Korisnik_Logged.ID)
        Return m_Changed
    End Function

    Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnChange.Click
        If m_GroupID <= 0 Then
            MessageBox.Show("Odaberite grupu artikala!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If nePercent.Value = 0 Then
            MessageBox.Show("Unesite postotak promjene!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ActiveControl = nePercent
            Exit Sub
        End If
        If MessageBox.Show("Promijeniti MPC svih aktivnih artikala grupe " & lblGrupa.Text & " za " & nePercent.Value.ToString & " %?", "Upit",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            Dim n As Integer = ChangePrices(m_GroupID, CDbl(nePercent.Value), CInt(neDecimals.Value))
            MessageBox.Show("Promijenjeno artikala: " & n.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_ALATI_Group_MPC_CHNGE_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class

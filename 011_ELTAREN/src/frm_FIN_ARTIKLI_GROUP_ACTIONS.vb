' Changes every article of one chosen article group in a single run, with one of four actions
' picked from a list. The two group buttons go through ChoseGroup and keep the source and target
' group IDs in m_GroupID and m_NewGroupID, which stay 0 until a group is picked. The action list
' enables only the control its action needs. btnRun checks these choices, asks for confirmation,
' then reads the whole article table and updates the matching articles one by one, counting them.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Group actions on the articles of one article group (maintenance window): move them to another group, set their
''' tax, activate or deactivate them. Each article is loaded and saved through FIN_Artical; the count is reported.
''' </summary>
Public Class frm_FIN_ARTIKLI_GROUP_ACTIONS

    ''' <summary>
    ''' Source group; it is 0 until a group is picked, and btnRun refuses to run while it is 0.
    ''' </summary>
    Private m_GroupID As Integer
    ''' <summary>
    ''' Target group for the move action only; the other actions ignore it.
    ''' </summary>
    Private m_NewGroupID As Integer

    Private Sub frm_FIN_ARTIKLI_GROUP_ACTIONS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Var_Color_FormBackground
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            cmbAction.DropDownStyle = ComboBoxStyle.DropDownList
            cmbAction.Items.AddRange(New Object() {"Premjesti u drugu grupu", "Postavi porez", "Aktiviraj artikle", "Deaktiviraj artikle"})
            ' Setting the index raises SelectedIndexChanged, which enables the target group button
            ' and disables the tax list, as the move action needs.
            cmbAction.SelectedIndex = 0
            cmbTax.DropDownStyle = ComboBoxStyle.DropDownList
            cmbTax.DisplayMember = "TAX_NAME"
            cmbTax.ValueMember = "TAX_ID"
            cmbTax.DataSource = New DRATATO.DAL_DB_BASE_MODUL(G_ConString).BASE_TAXES_GetAll()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when the list is cancelled or nothing is chosen, and then leaves the label
    ''' unchanged, so callers keep their earlier group.
    ''' </summary>
    Private Function ChoseGroup(ByVal lbl As Label) As Integer
        Dim oList As New frm_FIN_ArtikalGrupaLista(True)
        Dim iID As Integer = 0
        If oList.ShowDialog() = DialogResult.OK AndAlso oList.CHOSED_ID > 0 Then
            iID = oList.CHOSED_ID
            lbl.Text = oList.CHOSED_NAME
        End If
        oList.Dispose()
        Return iID
    End Function

    Private Sub btnGrupa_Click(sender As Object, e As EventArgs) Handles btnGrupa.Click
        Try
            Dim iID As Integer = ChoseGroup(lblGrupa)
            If iID > 0 Then m_GroupID = iID
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnNovaGrupa_Click(sender As Object, e As EventArgs) Handles btnNovaGrupa.Click
        Try
            Dim iID As Integer = ChoseGroup(lblNovaGrupa)
            If iID > 0 Then m_NewGroupID = iID
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cmbAction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAction.SelectedIndexChanged
        btnNovaGrupa.Enabled = cmbAction.SelectedIndex = 0
        cmbTax.Enabled = cmbAction.SelectedIndex = 1
    End Sub

    ''' <summary>Runs the chosen action on every article of the group; refuses a missing group, a missing or same target group and a missing tax.</summary>
    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        Try
            Dim iAction As Integer = cmbAction.SelectedIndex
            If m_GroupID = 0 Then
                MessageBox.Show("Odaberite grupu artikala!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The move needs a target group that differs from the source: source 5 with target 5
            ' or target 0 is refused.
            If iAction = 0 And (m_NewGroupID = 0 Or m_NewGroupID = m_GroupID) Then
                MessageBox.Show("Odaberite novu grupu različitu od postojeće!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If iAction = 1 And cmbTax.SelectedValue Is Nothing Then
                MessageBox.Show("Odaberite porez!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("Izvršiti akciju '" & cmbAction.Text & "' nad artiklima grupe '" & lblGrupa.Text & "'?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

            Dim iCount As Integer = 0
            Dim dt As DataTable = New DAL_DB_FINANCE(G_ConString).FIN_ARTIKLI_GetAll()
            For Each oRow As DataRow In dt.Rows
                ' Articles are filtered here by ART_GROUP_ID rather than in the query, so every
                ' article row is read but only the source group's are changed.
                If CInt(GetValue(oRow, "ART_GROUP_ID")) <> m_GroupID Then Continue For
                Dim oArt As New FIN_Artical(CInt(GetValue(oRow, "ART_ID")))
                Select Case iAction
                    Case 0 : oArt.GROUP_ID = m_NewGroupID
                    Case 1 : oArt.TAXES_ID = CInt(cmbTax.SelectedValue)
                    Case 2 : oArt.ISACTIVE = True
                    Case 3 : oArt.ISACTIVE = False
                End Select
                oArt.Update()
                ' If an update throws, the loop stops at that article, the articles already
                ' updated stay saved and no count is shown.
                iCount += 1
            Next
            lblInfo.Text = "Obrađeno artikala: " & iCount
            MessageBox.Show("Obrađeno artikala: " & iCount, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Touch-screen article group (tab of the POS touch screen, FIN_ArticalGrupaTOUCH): name, order and business
''' premises. SetMode(3) makes a new group; LoadData edits one. ISChanged and m_Grupa go back to frm_ITEM_LIST.
''' </summary>
Public Class frm_FIN_ArtikalTouchGrupa

    Public ISChanged As Boolean = False
    Public m_Grupa As New FIN_ArticalGrupaTOUCH

    Public Sub SetMode(ByVal iMode As Integer)
        If iMode = 3 Then
            m_Grupa = New FIN_ArticalGrupaTOUCH
            Me.Text = "Nova touch grupa"
        End If
    End Sub

    Public Sub LoadData(ByVal oGrupa As FIN_ArticalGrupaTOUCH)
        m_Grupa = oGrupa
        txtNaziv.Text = If(oGrupa.NAZIV, "")
        txtOrder.Text = oGrupa.ORDER.ToString
        Me.Text = "Touch grupa: " & txtNaziv.Text
    End Sub

    Private Sub frm_FIN_ArtikalTouchGrupa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Var_Color_FormBackground
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Dim dt As DataTable = New DAL_DB_FINANCE(G_ConString).FIN_POSLOVNIPROSTOR_GetAll()
            Dim oRow As DataRow = dt.NewRow
            oRow("PP_ID") = 0
            oRow("PP_OZNAKA") = "-"
            dt.Rows.InsertAt(oRow, 0)
            cmbPP.DropDownStyle = ComboBoxStyle.DropDownList
            cmbPP.DisplayMember = "PP_OZNAKA"
            cmbPP.ValueMember = "PP_ID"
            cmbPP.DataSource = dt
            cmbPP.SelectedValue = m_Grupa.PP_ID
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Saves the group; refuses an empty name and an order that is not a whole number.</summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim iOrder As Integer
            If txtNaziv.Text.Trim = "" Then
                MessageBox.Show("Unesite naziv grupe!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNaziv.Focus()
                Exit Sub
            End If
            If txtOrder.Text.Trim <> "" AndAlso Not Integer.TryParse(txtOrder.Text.Trim, iOrder) Then
                MessageBox.Show("Redoslijed mora biti cijeli broj!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtOrder.Focus()
                Exit Sub
            End If
            m_Grupa.NAZIV = txtNaziv.Text.Trim
            m_Grupa.ORDER = iOrder
            m_Grupa.PP_ID = If(cmbPP.SelectedValue Is Nothing OrElse IsDBNull(cmbPP.SelectedValue), 0, CInt(cmbPP.SelectedValue))
            If m_Grupa.ID = 0 Then
                m_Grupa.Insert()
                ' The insert stores name and premises; the order goes in with the update.
                If iOrder <> 0 Then m_Grupa.Update()
            Else
                m_Grupa.Update()
            End If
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

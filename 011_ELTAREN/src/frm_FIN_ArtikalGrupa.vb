''' <summary>
''' Article group card (ShowArticalGroupDetail, frm_FIN_ArtikalGrupaLista's add): name, main group and
''' code prefix of a FIN_ArticalGrupa; saving inserts a new group or updates the loaded one.
''' </summary>
Public Class frm_FIN_ArtikalGrupa

    ''' <summary>
    ''' Set by btnSave after a successful save, so the caller knows to reload; it stays False on
    ''' cancel or error.
    ''' </summary>
    Public ISChanged As Boolean = False
    Public m_Grupa As FIN_ArticalGrupa

    ''' <summary>
    ''' Must be called before the dialog is shown, because the main-group picker and Save both write
    ''' into m_Grupa, which is Nothing until this runs.
    ''' </summary>
    Public Sub LoadData(ByVal oGrupa As FIN_ArticalGrupa)
        m_Grupa = oGrupa
        txtNaziv.Text = If(oGrupa.NAZIV, "")
        lblNadGrupa.Text = If(oGrupa.NAD_GRUPA_NAZIV, "")
        txtSifraPrefix.Text = If(oGrupa.SIFRA_PREFIX, "")
        ' ID 0 marks a group not yet stored; btnSave uses the same test to choose Insert over
        ' Update.
        Me.Text = If(oGrupa.ID = 0, "Nova grupa artikala", "Grupa artikala: " & txtNaziv.Text)
    End Sub

    Private Sub btnListNadGrupa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListNadGrupa.Click
        Try
            Dim oList As New frm_ITEM_LIST(True, 4, False)
            ' Cancelling the picker leaves the previous main group in place; the label is for
            ' display, and m_Grupa carries the ID that is saved.
            If oList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Grupa.NAD_GRUPA_ID = oList.CHOSED_ID
                m_Grupa.NAD_GRUPA_NAZIV = oList.CHOSED_NAME
                lblNadGrupa.Text = oList.CHOSED_NAME
            End If
            oList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' A name of only spaces is refused; the name and the prefix are stored trimmed, and
            ' the prefix may be empty.
            If txtNaziv.Text.Trim = "" Then
                MessageBox.Show("Unesite naziv grupe!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNaziv.Focus()
                Exit Sub
            End If
            m_Grupa.NAZIV = txtNaziv.Text.Trim
            m_Grupa.SIFRA_PREFIX = txtSifraPrefix.Text.Trim
            If m_Grupa.ID = 0 Then
                m_Grupa.Insert()
            Else
                m_Grupa.Update()
            End If
            ISChanged = True
            ' Setting DialogResult closes the modal form; after an exception neither flag is set
            ' and the card stays open.
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_FIN_ArtikalGrupa_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

End Class

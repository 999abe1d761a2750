''' <summary>
''' Card of a payment device (FIS_NaplatniUredjaj): marking, the business premises it belongs to, the automatic
''' cash deposit and whether it is active. Snimi stores it (Insert for a new device, else Update) and sets ISChanged.
''' </summary>
Public Class frm_FIS_NaplatniUredjaj

    ''' <summary>
    ''' The caller reads this after the dialog closes. It is set only after Insert or Update
    ''' succeeds, so a cancelled or failed save leaves it False.
    ''' </summary>
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' The caller's device object is edited in place. LoadData must run before any button is used,
    ''' because every handler dereferences it.
    ''' </summary>
    Private m_Uredjaj As FIS_NaplatniUredjaj

    Public Sub LoadData(ByVal oUredjaj As FIS_NaplatniUredjaj)
        m_Uredjaj = oUredjaj
        txtOznaka.Text = m_Uredjaj.OZNAKA
        txtPoslovniProstor.Text = m_Uredjaj.POSLOVNI_PROSTOR
        ' Shown with thousands and decimal separators of the current culture. Double.TryParse
        ' accepts that form back on save, so 1500 shown as 1,500.00 reads again as 1500.
        txtAutoPolog.Text = m_Uredjaj.NU_AUTO_POLOG.ToString("#,##0.00")
        chkActive.Checked = m_Uredjaj.IS_ACTIVE
        Me.Text = If(m_Uredjaj.ID > 0, "Naplatni uređaj " & m_Uredjaj.OZNAKA, "Novi naplatni uređaj")
    End Sub

    Private Sub btnListaPP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaPP.Click
        Try
            Dim frm As New frm_FIS_PoslovniProstorLista(True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                ' The picked premises is written to the object at once, before Snimi. Its ID is
                ' what the save check requires.
                m_Uredjaj.POSLOVNI_PROSTOR_ID = frm.CHOSED_ID
                m_Uredjaj.POSLOVNI_PROSTOR = frm.CHOSED_NAME
                txtPoslovniProstor.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' An empty auto-deposit field saves as 0. Only non-empty text that fails to parse is
            ' rejected.
            Dim dPolog As Double = 0
            If txtOznaka.Text.Trim = "" Then
                MessageBox.Show("Upišite oznaku naplatnog uređaja.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtOznaka.Focus()
                Exit Sub
            End If
            ' The premises can only be set through the picker, so the check reads the object's ID
            ' rather than a text box.
            If m_Uredjaj.POSLOVNI_PROSTOR_ID <= 0 Then
                MessageBox.Show("Odaberite poslovni prostor naplatnog uređaja.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If txtAutoPolog.Text.Trim <> "" AndAlso Not Double.TryParse(txtAutoPolog.Text, dPolog) Then
                MessageBox.Show("Automatski polog nije broj.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtAutoPolog.Focus()
                Exit Sub
            End If
            m_Uredjaj.OZNAKA = txtOznaka.Text.Trim
            m_Uredjaj.NU_AUTO_POLOG = dPolog
            m_Uredjaj.IS_ACTIVE = chkActive.Checked
            ' An ID above 0 means the device is already stored.
            If m_Uredjaj.ID > 0 Then m_Uredjaj.Update() Else m_Uredjaj.Insert()
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

End Class

''' <summary>
''' Advance (akontacija) of a travel order (PN_Akontacija): amount, currency and its rate. SetMode(3) with SetPN_ID
''' opens a new advance of the order, LoadData a stored one; Snimi stores it and sets ISChanged.
''' </summary>
Public Class frm_PN_Akontacija

    ''' <summary>
    ''' Callers read this after ShowDialog and reload their grid only when it is True; it stays
    ''' False after a cancel or a failed validation.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private m_mode As Integer
    Private m_Akontacija As New PN_Akontacija

    Public Sub SetMode(ByVal iMode As Integer)
        m_mode = iMode
        ' Mode 3 replaces the whole object, so SetPN_ID must be called after SetMode(3); a PN_ID
        ' set earlier would be lost.
        If m_mode = 3 Then
            m_Akontacija = New PN_Akontacija
            ' A new advance starts at a rate of 1, so an amount entered without choosing a
            ' currency is taken at face value.
            m_Akontacija.TECAJ = 1
            LoadControls()
        End If
    End Sub

    Public Sub SetPN_ID(ByVal iPN_ID As Integer)
        m_Akontacija.PN_ID = iPN_ID
    End Sub

    Public Sub LoadData(ByVal oAkontacija As PN_Akontacija)
        m_mode = 2
        m_Akontacija = oAkontacija
        LoadControls()
    End Sub

    Private Sub LoadControls()
        txtIznos.Text = m_Akontacija.IZNOS.ToString("#,##0.00")
        txtValuta.Text = m_Akontacija.VALUTA
        txtTecaj.Text = m_Akontacija.TECAJ.ToString("#,##0.000000")
        Me.Text = If(m_Akontacija.ID > 0, "Akontacija", "Nova akontacija")
    End Sub

    Private Sub btnListaValuta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaValuta.Click
        Try
            Dim frm As New DRATATO.frm_BASE_ValutaLista_O(True)
            ' The currency is taken only on OK with a positive ID. The rate box is filled only
            ' when the chosen currency has a rate above zero; otherwise the typed rate stays. The
            ' rate is written to the object only on save.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_VALUTA_ID > 0 Then
                m_Akontacija.VALUTA_ID = frm.CHOSED_VALUTA_ID
                m_Akontacija.VALUTA = frm.CHOSED_VALUTA_NAME
                txtValuta.Text = frm.CHOSED_VALUTA_NAME
                If frm.CHOSED_VALUTA_TECAJ > 0 Then txtTecaj.Text = frm.CHOSED_VALUTA_TECAJ.ToString("#,##0.000000")
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim dIznos, dTecaj As Double
            ' The checks run in order: amount, then rate, then travel order. Any failure keeps the
            ' dialog open with ISChanged False. TryParse uses the current culture and accepts
            ' group separators, so text formatted as 1,234.50 by LoadControls parses back to
            ' 1234.5.
            If Not Double.TryParse(txtIznos.Text, dIznos) OrElse dIznos <= 0 Then
                MessageBox.Show("Upišite iznos akontacije veći od nule.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtIznos.Focus()
                Exit Sub
            End If
            If Not Double.TryParse(txtTecaj.Text, dTecaj) OrElse dTecaj <= 0 Then
                MessageBox.Show("Upišite tečaj veći od nule.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtTecaj.Focus()
                Exit Sub
            End If
            ' A PN_ID of 0 or less means the advance has no stored travel order to belong to.
            If m_Akontacija.PN_ID <= 0 Then
                MessageBox.Show("Putni nalog nije snimljen.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Akontacija.IZNOS = dIznos
            m_Akontacija.TECAJ = dTecaj
            ' An ID above zero marks a stored advance, which is updated; a new one is inserted.
            If m_Akontacija.ID > 0 Then m_Akontacija.Update() Else m_Akontacija.Insert()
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

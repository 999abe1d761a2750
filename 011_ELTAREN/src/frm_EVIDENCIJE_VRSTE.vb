''' <summary>
''' Card of a kind of record (cls_EVIDENCIJA_VRSTA) under a record type: name and the period of validity in days.
''' SetMode(3) starts a new kind under the type given to the constructor; LoadData opens a present one.
''' </summary>
Public Class frm_EVIDENCIJE_VRSTE

    ''' <summary>
    ''' Set only after a successful save, just before the window closes; it stays False on cancel or
    ''' on a refused save.
    ''' </summary>
    Public ISChanged As Boolean = False
    Public m_VrstaEvidencije As New cls_EVIDENCIJA_VRSTA
    ''' <summary>
    ''' Type ID from the constructor; it fills TIP_ID of a new kind and of a loaded kind whose
    ''' TIP_ID is 0.
    ''' </summary>
    Private m_TIP_ID As Integer

    Public Sub New(ByVal iTIP_ID As Integer)
        InitializeComponent()
        m_TIP_ID = iTIP_ID
    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        If mode = enumFormMode.ADD_ACTION Then
            m_VrstaEvidencije = New cls_EVIDENCIJA_VRSTA
            m_VrstaEvidencije.TIP_ID = m_TIP_ID
            LoadData(m_VrstaEvidencije)
        End If
    End Sub

    Public Sub LoadData(ByVal oVrsta As cls_EVIDENCIJA_VRSTA)
        m_VrstaEvidencije = oVrsta
        If m_VrstaEvidencije.TIP_ID = 0 Then m_VrstaEvidencije.TIP_ID = m_TIP_ID
        txtNaziv.Text = oVrsta.NAZIV
        txtPeriod.Text = oVrsta.PERIOD_COUNT_DANA.ToString
        Me.Text = If(oVrsta.ID > 0, "Vrsta evidencije " & oVrsta.NAZIV, "Nova vrsta evidencije")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim iPeriod As Integer = 0
            If txtNaziv.Text.Trim = "" Then
                MessageBox.Show("Upišite naziv.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNaziv.Focus()
                Exit Sub
            End If
            ' An empty period passes and is saved as 0, since iPeriod keeps its starting value;
            ' text such as "12a" is refused.
            If txtPeriod.Text.Trim <> "" AndAlso Not Integer.TryParse(txtPeriod.Text, iPeriod) Then
                MessageBox.Show("Period nije cijeli broj.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtPeriod.Focus()
                Exit Sub
            End If
            m_VrstaEvidencije.NAZIV = txtNaziv.Text.Trim
            m_VrstaEvidencije.PERIOD_COUNT_DANA = iPeriod
            ' A positive ID means the kind already exists and is updated; otherwise it is
            ' inserted, as for the new kind SetMode creates.
            If m_VrstaEvidencije.ID > 0 Then m_VrstaEvidencije.Update() Else m_VrstaEvidencije.Insert()
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

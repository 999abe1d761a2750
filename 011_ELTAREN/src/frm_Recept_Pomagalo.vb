''' <summary>
''' Card of a medical aid (FIN_ReceptPomagalo) sold on prescriptions: code, name, prices and tax. SetMode(3) starts a
''' new aid; LoadData opens a present one. Save stores it (Insert or Update) and sets ISChanged.
''' </summary>
Public Class frm_Recept_Pomagalo

    ''' <summary>
    ''' Set to True only after a successful Insert or Update, so the caller can check it after the
    ''' form closes to decide whether to reload.
    ''' </summary>
    Public ISChanged As Boolean = False
    Public m_Pomagalo As New FIN_ReceptPomagalo

    Public Sub New()
        InitializeComponent()
        ' The tax list is bound here, before any LoadData call, so that the SelectedValue
        ' assignment there finds the matching TAX_ID.
        Dim db As New DAL_DB_BASE_MODUL(G_ConString)
        cmbPorez.DataSource = db.BASE_TAXES_GetAll()
        cmbPorez.DisplayMember = "TAX_VALUE"
        cmbPorez.ValueMember = "TAX_ID"
    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        ' Any other mode leaves the form as it is.
        If mode = enumFormMode.ADD_ACTION Then
            m_Pomagalo = New FIN_ReceptPomagalo
            m_Pomagalo.IS_ACTIVE = True
            LoadData(m_Pomagalo)
        End If
    End Sub

    Public Sub LoadData(ByVal oPomagalo As FIN_ReceptPomagalo)
        m_Pomagalo = oPomagalo
        txtSifra.Text = oPomagalo.SIFRA
        txtNaziv.Text = oPomagalo.NAZIV
        txtVPC.Text = oPomagalo.CIJENA_VPC.ToString("#,##0.00")
        txtMPC.Text = oPomagalo.CIJENA_MPC.ToString("#,##0.00")
        ' A TAXES_ID of 0 or less keeps whatever tax the combo already shows.
        If oPomagalo.TAXES_ID > 0 Then cmbPorez.SelectedValue = oPomagalo.TAXES_ID
        chkActive.Checked = oPomagalo.IS_ACTIVE <> 0
        ' MPC is derived from VPC and the tax by txtVPC_ValueChanged, so it is not typed in
        ' directly.
        txtMPC.ReadOnly = True
        Me.Text = If(oPomagalo.ID > 0, "Pomagalo " & oPomagalo.NAZIV, "Novo pomagalo")
    End Sub

    Private Function TaxValue() As Double
        Dim drv As DataRowView = TryCast(cmbPorez.SelectedItem, DataRowView)
        ' With no tax selected the rate is 0 and MPC equals VPC.
        If drv Is Nothing Then Return 0
        Return CDbl(drv("TAX_VALUE"))
    End Function

    ''' <summary>
    ''' Runs on price edits and tax changes: VPC 100 with tax 25 shows 125.00. Text that does not
    ''' parse leaves MPC as it was.
    ''' </summary>
    Private Sub txtVPC_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtVPC.TextChanged, cmbPorez.SelectedIndexChanged
        Dim dVPC As Double
        If Double.TryParse(txtVPC.Text, dVPC) Then txtMPC.Text = Math.Round(dVPC * (1 + TaxValue() / 100), 2).ToString("#,##0.00")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim dVPC As Double
            If txtSifra.Text.Trim = "" OrElse txtNaziv.Text.Trim = "" Then
                MessageBox.Show("Upišite šifru i naziv pomagala.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Double.TryParse accepts group separators, so the "#,##0.00" text written by LoadData
            ' parses back.
            If Not Double.TryParse(txtVPC.Text, dVPC) Then
                MessageBox.Show("Cijena nije broj.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtVPC.Focus()
                Exit Sub
            End If
            If cmbPorez.SelectedValue Is Nothing Then
                MessageBox.Show("Odaberite porez.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Pomagalo.SIFRA = txtSifra.Text.Trim
            m_Pomagalo.NAZIV = txtNaziv.Text.Trim
            m_Pomagalo.CIJENA_VPC = dVPC
            m_Pomagalo.TAXES_ID = CInt(cmbPorez.SelectedValue)
            m_Pomagalo.PDV = TaxValue()
            ' MPC is recomputed from the parsed VPC and the tax rather than read from the text
            ' box.
            m_Pomagalo.CIJENA_MPC = Math.Round(dVPC * (1 + m_Pomagalo.PDV / 100), 2)
            m_Pomagalo.IS_ACTIVE = If(chkActive.Checked, 1, 0)
            ' A new aid has an ID of 0 and is inserted.
            If m_Pomagalo.ID > 0 Then m_Pomagalo.Update() Else m_Pomagalo.Insert()
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

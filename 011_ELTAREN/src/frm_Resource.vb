''' <summary>
''' Resource card (RES_Resource: room, device, place): name, location, partner, capacity, active/private and
''' description. New(iTipID, sTipNaziv) starts a new resource of that type; LoadData shows a present one.
''' "Spremi" stores it (Insert / Update) and sets ISChanged; a resource without a name is refused.
''' </summary>
Public Class frm_Resource

    ''' <summary>
    ''' Set only after a successful Insert or Update in btnSave_Click and never cleared, so the
    ''' caller can read it after the card closes to decide whether to reload its list.
    ''' </summary>
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' Protected so a derived card can read it in its own ShowData; LoadData replaces it, and
    ''' btnListCompany_Click and btnSave_Click change it in place.
    ''' </summary>
    Protected m_Resource As RES_Resource

    Public Sub New(ByVal iTipID As Integer, ByVal sTipNaziv As String)
        InitializeComponent()
        ' The type's ID is not set here, so ShowData and btnSave_Click treat the resource as new
        ' for as long as its ID is not above 0.
        m_Resource = New RES_Resource With {.TIP_ID = iTipID, .TIP_Name = sTipNaziv, .IsActive = True}
        Try
            Dim oDAL As New DAL_DB_RESOURCE(G_ConString)
            Dim dt As DataTable = oDAL.RES_RESOURCELOCATIONS_GetALL()
            ' The blank row with RL_ID 0 is inserted at index 0, so a resource with LOCATION_ID 0
            ' shows an empty choice and is saved back as 0.
            Dim oRow As DataRow = dt.NewRow
            oRow("RL_ID") = 0
            oRow("RL_NAZIV") = ""
            dt.Rows.InsertAt(oRow, 0)
            cmbLocation.DisplayMember = "RL_NAZIV"
            cmbLocation.ValueMember = "RL_ID"
            cmbLocation.DataSource = dt
        Catch ex As Exception
            ' When the locations fail to load, DataSource stays unset and ShowData skips the
            ' location combo.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' ShowData is Overridable and is called from this constructor, so an override runs before
        ' the derived constructor body; frm_Resource_CAR checks that lblKM is not Nothing for this
        ' reason.
        ShowData()
    End Sub

    Public Sub LoadData(ByVal oResource As RES_Resource)
        m_Resource = oResource
        ShowData()
    End Sub

    Protected Overridable Sub ShowData()
        lblTip.Text = "Vrsta: " & If(m_Resource.TIP_Name, "")
        txtNaziv.Text = If(m_Resource.NAZIV, "")
        If cmbLocation.DataSource IsNot Nothing Then cmbLocation.SelectedValue = m_Resource.LOCATION_ID
        lblCompany.Text = If(m_Resource.COMPANY_NAME, "")
        ' NumericUpDown rejects values outside its range, so the value is held between 0 and
        ' Maximum; with Maximum 100, -3 shows as 0 and 250 as 100.
        neNumeric.Value = CDec(Math.Min(neNumeric.Maximum, Math.Max(0, m_Resource.NUMERIC)))
        cbActive.Checked = m_Resource.IsActive
        cbPrivate.Checked = m_Resource.IsPrivate
        txtOpis.Text = If(m_Resource.Description, "")
        Text = If(m_Resource.ID > 0, "Resurs - " & m_Resource.NAZIV, "Novi resurs")
    End Sub

    Private Sub btnListCompany_Click(sender As Object, e As EventArgs) Handles btnListCompany.Click
        Dim frm As New frm_BASE_CompanyList(1, True, False)
        If frm.ShowDialog = DialogResult.OK AndAlso frm.grdItems.ActiveRow IsNot Nothing Then
            ' The company is only held on m_Resource here and reaches the database on the next
            ' Spremi.
            m_Resource.COMPANY_ID = GetValue(frm.grdItems.ActiveRow, "COMPANY_ID")
            m_Resource.COMPANY_NAME = GetValue(frm.grdItems.ActiveRow, "CompanyName")
            lblCompany.Text = m_Resource.COMPANY_NAME
        End If
        frm.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtNaziv.Text.Trim = "" Then
            MessageBox.Show("Unesite naziv resursa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            m_Resource.NAZIV = txtNaziv.Text.Trim
            ' SelectedValue is Nothing when the locations never loaded, and that case is stored as
            ' 0.
            m_Resource.LOCATION_ID = If(cmbLocation.SelectedValue Is Nothing, 0, CInt(cmbLocation.SelectedValue))
            m_Resource.LOCATION = cmbLocation.Text
            m_Resource.NUMERIC = CDbl(neNumeric.Value)
            m_Resource.IsActive = cbActive.Checked
            m_Resource.IsPrivate = cbPrivate.Checked
            m_Resource.Description = txtOpis.Text.Trim
            ' ID above 0 chooses Update, otherwise Insert.
            If m_Resource.ID > 0 Then m_Resource.Update() Else m_Resource.Insert()
            ISChanged = True
            ' Shown again so the title changes from "Novi resurs" once the stored resource has an
            ' ID above 0.
            ShowData()
            MessageBox.Show("Spremljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
    End Sub

End Class

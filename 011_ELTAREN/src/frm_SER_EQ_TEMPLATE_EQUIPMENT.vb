''' <summary>
''' Card of an equipment template (EQ_EquipmentTemplate) of a type (1 equipment, 2 part group, 3 vessel): name,
''' activity and its properties (grid, read only). SetMode(3) starts a new template of the type given to the constructor.
''' </summary>
Public Class frm_SER_EQ_TEMPLATE_EQUIPMENT

    Public ISChanged As Boolean = False
    Public m_EquipmentTemplate As New EQ_EquipmentTemplate
    ''' <summary>
    ''' Template type given to the constructor. SetMode falls back to type 1 when it is 0 or
    ''' negative: New(0) yields type 1, and New(3) yields a vessel template.
    ''' </summary>
    Private m_TYPE_ID As Integer

    Public Sub New(ByVal iTYPE_ID As Integer)
        InitializeComponent()
        m_TYPE_ID = iTYPE_ID
    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        If mode = enumFormMode.ADD_ACTION Then
            m_EquipmentTemplate = New EQ_EquipmentTemplate
            m_EquipmentTemplate.TYPE_ID = If(m_TYPE_ID > 0, m_TYPE_ID, 1)
            m_EquipmentTemplate.IS_ACTIVE = True
            LoadData(m_EquipmentTemplate)
        End If
    End Sub

    Public Sub LoadData(ByVal oTemplate As EQ_EquipmentTemplate)
        m_EquipmentTemplate = oTemplate
        txtNaziv.Text = oTemplate.NAME
        chkActive.Checked = oTemplate.IS_ACTIVE
        ' The grid shows the template's properties table, or nothing when it is empty.
        grdProperties.DataSource = oTemplate.DT_PROPERTIES
        Me.Text = If(oTemplate.ID.Equals(Guid.Empty), "Novi predložak opreme", "Predložak opreme " & oTemplate.NAME)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            If txtNaziv.Text.Trim = "" Then
                MessageBox.Show("Upišite naziv predloška.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNaziv.Focus()
                Exit Sub
            End If
            With m_EquipmentTemplate
                .NAME = txtNaziv.Text.Trim
                .IS_ACTIVE = chkActive.Checked
                ' An empty ID marks a new template. Its key is generated here before Insert, and
                ' the creator and creation date are set only in this case.
                If .ID.Equals(Guid.Empty) Then
                    .ID = Guid.NewGuid
                    .USER_ID_CREATED = G_Korisnik_Logged.ID
                    .DATE_CREATED = Now
                    .Insert()
                Else
                    .Update()
                End If
            End With
            ' Tells the calling form that data changed and its list should be reloaded.
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

''' <summary>
''' Card of a piece of equipment (EQ_Equipment): its template, additional name, order, activity, description and the
''' values of its template's properties (grid, column PROPERTY_VALUE). A new piece takes a new Guid as its key before
''' Insert (EQ_Equipment.Insert reloads by ID). The part and vessel cards inherit this card.
''' </summary>
Public Class frm_SER_EQ_EQUIPMENT

    Public ISChanged As Boolean = False
    Public m_Equipment As New EQ_Equipment
    Protected m_TemplateType As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>sName: additional name of a new piece; gTemplateID / sTemplateName: its template (or part group).</summary>
    Public Sub New(ByVal sName As String, ByVal gTemplateID As Guid, ByVal sTemplateName As String)
        InitializeComponent()
        m_Equipment.NAME_ADITIONAL = sName
        m_Equipment.TEMPLATE_ID = gTemplateID
        m_Equipment.TEMPLATE_NAME = sTemplateName
    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        If mode = enumFormMode.ADD_ACTION Then
            m_Equipment.ID = Guid.Empty
            m_Equipment.IS_ACTIVE = True
            m_Equipment.DATE_CREATED = Now
            m_Equipment.USER_ID_CREATED = G_Korisnik_Logged.ID
            LoadData(m_Equipment)
        End If
    End Sub

    Public Sub LoadData(ByVal oEquipment As EQ_Equipment)
        m_Equipment = oEquipment
        With oEquipment
            txtTemplate.Text = .TEMPLATE_NAME
            txtNaziv.Text = .NAME_ADITIONAL
            txtGlavna.Text = .EQUIPMENT_MAIN_NAME
            txtGlavna.ReadOnly = True
            txtOrder.Text = .ORDER.ToString
            chkActive.Checked = .IS_ACTIVE
            txtOpis.Text = .DESCRIPTION
            btnListTemplate.Enabled = .ID.Equals(Guid.Empty)
            grdProperties.DataSource = .dtPROPERTIES
            Me.Text = If(.ID.Equals(Guid.Empty), "Nova oprema", .NAME_FOOL)
        End With
    End Sub

    Private Sub btnListTemplate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListTemplate.Click
        Try
            Dim frm As New frm_ITEM_LIST(True, 32, False, 550, m_TemplateType)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso Not frm.CHOSED_ID_G.Equals(Guid.Empty) Then
                m_Equipment.TEMPLATE_ID = frm.CHOSED_ID_G
                m_Equipment.TEMPLATE_NAME = frm.CHOSED_NAME
                txtTemplate.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim iOrder As Integer = 0
            If m_Equipment.TEMPLATE_ID.Equals(Guid.Empty) Then
                MessageBox.Show("Odaberite predložak opreme.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If txtOrder.Text.Trim <> "" AndAlso Not Integer.TryParse(txtOrder.Text, iOrder) Then
                MessageBox.Show("Redoslijed nije cijeli broj.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtOrder.Focus()
                Exit Sub
            End If
            With m_Equipment
                .NAME_ADITIONAL = txtNaziv.Text.Trim
                .ORDER = iOrder
                .IS_ACTIVE = chkActive.Checked
                .DESCRIPTION = txtOpis.Text.Trim
                If .ID.Equals(Guid.Empty) Then
                    .ID = Guid.NewGuid
                    .Insert()
                Else
                    If Not .EQUIPMENT_MAIN_PART_ID.Equals(Guid.Empty) Then .Update_Activity_ORDER()
                    .Update()
                End If
            End With
            SavePropertyValues()
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Stores the property values edited in the grid (rows the user changed).</summary>
    Private Sub SavePropertyValues()
        grdProperties.UpdateData()  ' a value still being typed (the active row's edit) is committed first
        Dim dt As DataTable = TryCast(grdProperties.DataSource, DataTable)
        If dt Is Nothing OrElse Not dt.Columns.Contains("PROPERTY_ID") Then Exit Sub
        For Each oRow As DataRow In dt.Rows
            If oRow.RowState = DataRowState.Modified OrElse oRow.RowState = DataRowState.Added Then
                Dim oValue As New EQ_EquipmentPropertyValue(oRow)
                oValue.EQUIPMENT_ID = m_Equipment.ID
                oValue.InsertOrUpdate()
            End If
        Next
    End Sub

End Class

''' <summary>
''' Card of an action (SER_RADNJA) done on a service order or on a piece of equipment: title, date and description.
''' SetMode(3) starts a new action; Load_SN_Data / Load_Equipment_Data tie it to an order or equipment; LoadData opens
''' a present one. A new action takes a new Guid (ID_UQ) before Insert.
''' </summary>
Public Class frm_RADNJA_DETAIL

    Public ISChanged As Boolean = False
    ''' <summary>
    ''' SetMode and LoadData replace this object, so Load_SN_Data and Load_Equipment_Data must be
    ''' called after them. Any links set earlier are lost along with the old object.
    ''' </summary>
    Public m_Radnja As New SER_RADNJA

    Public Sub SetMode(ByVal mode As Integer)
        If mode = enumFormMode.ADD_ACTION Then
            m_Radnja = New SER_RADNJA
            m_Radnja.DATE_DOCUMENT = Today
            LoadData(m_Radnja)
        End If
    End Sub

    Public Sub Load_SN_Data(ByVal iSN_ID As Integer)
        Dim oNalog As New SER_Nalog(iSN_ID)
        m_Radnja.SERVISNI_NALOG_ID = oNalog.ID
        m_Radnja.SERVISNI_NALOG_ID_U = oNalog.ID_U
        m_Radnja.SERVISNI_NALOG_LABEL = oNalog.BROJNALOGA
        txtNalog.Text = oNalog.BROJNALOGA
    End Sub

    Public Sub Load_Equipment_Data(ByVal gEQ_ID As Guid)
        Dim oEquipment As New EQ_Equipment(gEQ_ID)
        m_Radnja.EQUIPMENT_ID = oEquipment.ID
        m_Radnja.EQUIPMENT_NAME = oEquipment.NAME_FOOL
        ' Equipment with no parent (Guid.Empty) counts as its own main equipment.
        m_Radnja.EQUIPMENT_MAIN_ID = If(oEquipment.EQUIPMENT_MAIN_ID.Equals(Guid.Empty), oEquipment.ID, oEquipment.EQUIPMENT_MAIN_ID)
        m_Radnja.EQUIPMENT_MAIN_NAME = oEquipment.EQUIPMENT_MAIN_NAME
        txtOprema.Text = oEquipment.NAME_FOOL
    End Sub

    Public Sub LoadData(ByVal oRadnja As SER_RADNJA)
        m_Radnja = oRadnja
        txtTitle.Text = oRadnja.TITLE
        ' A default date below the picker's minimum would make this assignment throw, so in that
        ' case the picker keeps its current value instead.
        If oRadnja.DATE_DOCUMENT > DateTimePicker.MinimumDateTime Then dtDatum.Value = oRadnja.DATE_DOCUMENT
        txtNalog.Text = oRadnja.SERVISNI_NALOG_LABEL
        txtOprema.Text = oRadnja.EQUIPMENT_NAME
        ' The order and the equipment change only through Load_SN_Data and Load_Equipment_Data,
        ' never by typing.
        txtNalog.ReadOnly = True
        txtOprema.ReadOnly = True
        txtOpis.Text = oRadnja.DESCRIPTION
        ' The caption uses the same empty-ID_UQ test as btnSave to tell a new action from a saved
        ' one.
        Me.Text = If(oRadnja.ID_UQ.Equals(Guid.Empty), "Nova radnja", "Radnja " & oRadnja.TITLE)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            If txtTitle.Text.Trim = "" Then
                MessageBox.Show("Upišite naslov radnje.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtTitle.Focus()
                Exit Sub
            End If
            m_Radnja.TITLE = txtTitle.Text.Trim
            m_Radnja.DATE_DOCUMENT = dtDatum.Value.Date
            m_Radnja.DESCRIPTION = txtOpis.Text.Trim
            ' An empty ID_UQ marks an action that was never saved. Giving it a Guid before Insert
            ' makes a second save of the same object go through Update.
            If m_Radnja.ID_UQ.Equals(Guid.Empty) Then
                m_Radnja.ID_UQ = Guid.NewGuid
                m_Radnja.DATE_CREATED = Now
                m_Radnja.USER_ID_CREATED = G_Korisnik_Logged.ID
                m_Radnja.Insert()
            Else
                m_Radnja.Update()
            End If
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

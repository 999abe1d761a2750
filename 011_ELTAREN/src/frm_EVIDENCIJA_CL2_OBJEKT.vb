''' <summary>
''' Card of a record (cls_EVIDENCIJA) kept on an object: a vehicle, a user or a machine. A new record is made for the
''' object given to the constructor; LoadData opens a present one. Save stores it (Insert or Update) and sets ISChanged.
''' The classes 1 and 3 to 6 open the same card (their forms inherit it).
''' </summary>
Public Class frm_EVIDENCIJA_CL2_OBJEKT

    ''' <summary>
    ''' Set to True after a save, just before the form closes.
    ''' </summary>
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' The record being edited; derived forms read its ID and LABEL for their title.
    ''' </summary>
    Public m_EVIDENCIJA As cls_EVIDENCIJA

    Public Sub New()
        InitializeComponent()
        SetNew(New cls_EVIDENCIJA)
    End Sub

    ''' <summary>
    ''' Any argument may be Nothing; each one given sets its own id and name on the new record.
    ''' </summary>
    Public Sub New(ByVal oUser As BASE_User, ByVal oStroj As SER_STROJEVIOPREMA, ByVal oVozilo As cls_Vozilo)
        InitializeComponent()
        Dim oNew As New cls_EVIDENCIJA
        ' In a single-line If, the colon-joined statements all belong to the If, so the id and the
        ' name are set together only when the object is given.
        If oUser IsNot Nothing Then oNew.USER_ID_OBJ = oUser.ID : oNew.USER_OBJ = oUser.NAZIV
        If oStroj IsNot Nothing Then oNew.STROJ_ID_OBJ = oStroj.SO_ID : oNew.STROJ_OBJ = oStroj.SO_NAZIV
        If oVozilo IsNot Nothing Then oNew.VOZILO_ID_OBJ = oVozilo.ID : oNew.VOZILO_OBJ = oVozilo.NAZIV
        SetNew(oNew)
    End Sub

    Private Sub SetNew(ByVal oNew As cls_EVIDENCIJA)
        ' A new record is dated today, marked as OK and opened with editing allowed.
        oNew.DATUM_DOCUMENTA = Today
        oNew.IS_OK = True
        LoadData(oNew, True)
    End Sub

    Public Sub LoadData(ByVal oEvidencija As cls_EVIDENCIJA, ByVal bCAN_ADMINISTRATE As Boolean)
        m_EVIDENCIJA = oEvidencija
        With m_EVIDENCIJA
            ' The object text is the first non-empty name, checked in the order vehicle, machine,
            ' user.
            txtObjekt.Text = If(.VOZILO_OBJ <> "", .VOZILO_OBJ, If(.STROJ_OBJ <> "", .STROJ_OBJ, .USER_OBJ))
            txtObjekt.ReadOnly = True
            txtVrsta.Text = .EVIDENCIJA_VRSTA
            SetDate(dtDatumDokumenta, .DATUM_DOCUMENTA)
            ' The check box lets the validity date stay empty; if it is unchecked, a save stores
            ' Nothing.
            dtValjanostDo.ShowCheckBox = True
            SetDate(dtValjanostDo, .DATUM_VALJANOST_DO)
            txtBrojCertifikata.Text = .BROJ_CERTIFIKATA
            txtBrojZiga.Text = .BROJ_ZIGA
            txtOdradio.Text = .USER_ODRADIO
            chkIsOk.Checked = .IS_OK
            txtOpis.Text = .OPIS
            Me.Text = If(.ID > 0, "Evidencija " & .LABEL, "Nova evidencija")
        End With
        ' Without bCAN_ADMINISTRATE, the save button and both pickers are disabled, so edits
        ' cannot be stored.
        btnSave.Enabled = bCAN_ADMINISTRATE
        btnListVrsta.Enabled = bCAN_ADMINISTRATE
        btnListOdradio.Enabled = bCAN_ADMINISTRATE
    End Sub

    Private Shared Sub SetDate(ByVal dt As DateTimePicker, ByVal d As Date)
        ' Dates at or below DateTimePicker.MinimumDateTime, such as an unset Date.MinValue, cannot
        ' be shown; today is shown unchecked instead.
        If d > DateTimePicker.MinimumDateTime Then
            dt.Value = d
            dt.Checked = True
        Else
            dt.Value = Today
            dt.Checked = False
        End If
    End Sub

    Private Sub btnListVrsta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListVrsta.Click
        Try
            ' The type picker is narrowed by the record's TIP_ID.
            Dim frm As New frm_ITEM_LIST(True, 19, False, 550, 0, m_EVIDENCIJA.TIP_ID)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                m_EVIDENCIJA.EV_ID = frm.CHOSED_ID
                m_EVIDENCIJA.EVIDENCIJA_VRSTA = frm.CHOSED_NAME
                txtVrsta.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListOdradio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListOdradio.Click
        Try
            Dim frm As New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_USER_ID > 0 Then
                m_EVIDENCIJA.USER_ID_ODRADIO = frm.CHOSED_USER_ID
                m_EVIDENCIJA.USER_ODRADIO = frm.CHOSED_USER
                txtOdradio.Text = frm.CHOSED_USER
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' A record type must be chosen before anything is stored.
            If m_EVIDENCIJA.EV_ID <= 0 Then
                MessageBox.Show("Odaberite vrstu evidencije.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            With m_EVIDENCIJA
                .DATUM_DOCUMENTA = dtDatumDokumenta.Value.Date
                ' An unchecked box stores Nothing (Date.MinValue), which SetDate shows as
                ' unchecked again when the record is reopened.
                .DATUM_VALJANOST_DO = If(dtValjanostDo.Checked, dtValjanostDo.Value.Date, Nothing)
                .BROJ_CERTIFIKATA = txtBrojCertifikata.Text.Trim
                .BROJ_ZIGA = txtBrojZiga.Text.Trim
                .IS_OK = chkIsOk.Checked
                .OPIS = txtOpis.Text.Trim
                ' Update for a stored record (ID > 0), otherwise Insert.
                If .ID > 0 Then .Update() Else .Insert()
            End With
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

' Edits the shared local settings object G_Postavke_LOCAL and saves it to the config file. Load
' fills check boxes, labels, port number boxes and speed combos from that object, then passes the
' labels, combos and port boxes through the SET_GUI_ helpers. The file pickers, the list dialogs
' and the clear menu write straight into G_Postavke_LOCAL as well as the label, so those edits
' stay in memory even after Cancel. Check box values go back into the object only in SetData,
' which OK calls before serializing the whole object to G_ApplicationPath & G_ConfigFile.
Imports DRATATO

Public Class frm_ADMIN_LOCAL_CLANARINE
    ''' <summary>
    ''' Read only by the clear menu handler; when it equals 2 the menu clears nothing.
    ''' </summary>
    Private m_mode As Integer
    Private m_PostavkeLocal As BASE_Postavke_Local
    ''' <summary>
    ''' -1 is the "nothing chosen" marker for these colour fields.
    ''' </summary>
    Private m_COLL_OK As Integer = -1
    ''' <summary>
    ''' SetData writes this into Color_NEGATIVE_STANJE only when it is no longer -1.
    ''' </summary>
    Private m_COLL_ERROR As Integer = -1

    Private Sub uctrlNewTeam_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Order matters: LoadControls binds the speed list to the combos before LoadData sets
        ' their Value from the stored speeds.
        LoadStaticStrings()
        LoadControls()
        LoadData()
        SET_GUI_LABEL_VALUE(Me.lblMEW_AUDIO_BYE, False)
        SET_GUI_LABEL_VALUE(Me.lblMEW_AUDIO_ERROR, False)
        SET_GUI_LABEL_VALUE(Me.lblMEW_AUDIO_HELLO, False)
        SET_GUI_LABEL_VALUE(Me.lblMEW_AUDIO_INVALID, False)
        SET_GUI_LABEL_VALUE(Me.lblClanarinaTip, False)
        SET_GUI_LABEL_VALUE(Me.lblMEM_DEFAULT_MEASUREMENT_TYPE, False)

        SET_GUI_COMBO(Me.cmbPortSpeed_IZLAZ, True, False)
        SET_GUI_COMBO(Me.cmbPortSpeed_ULAZ, True, False)
        SET_GUI_COMBO(Me.cmbPortSpeed_VRATA, True, False)

        SET_GUI_TEXTBOX(Me.txt_port_nr_IZLAZ, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_port_nr_ULAZ, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_port_nr_VRATA, True, False, False)

        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

    End Sub
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form at once; every other key is passed to ShowPrecaci.
        If e.KeyCode = Keys.Escape Then Me.Close() : Exit Sub
        ShowPrecaci(e)
    End Sub
    ''' <summary>
    ''' Builds a one-column Int32 table named COMspeed holding the eight serial baud rates 1200 to
    ''' 115200, in ascending order.
    ''' </summary>
    Public Function Get_COM_Speed_DataTable() As DataTable
        Dim dtData As DataTable
        dtData = New DataTable
        Try
            dtData.Columns.Add("COMspeed", System.Type.GetType("System.Int32"))
            dtData.Rows.Add(1200)
            dtData.Rows.Add(2400)
            dtData.Rows.Add(4800)
            dtData.Rows.Add(9600)
            dtData.Rows.Add(19200)
            dtData.Rows.Add(38400)
            dtData.Rows.Add(57600)
            dtData.Rows.Add(115200)

            Return dtData

        Catch ex As Exception
            ' On failure the error is logged with this code and the table is still returned with
            ' whatever rows were added, possibly none.
            ErrorFileWrite("1200307" & vbCrLf & ex.ToString)
            Return dtData
        End Try
    End Function

    Public Sub LoadControls()
        Try

            Dim DTpl_players_pozicije As DataTable
            DTpl_players_pozicije = Get_COM_Speed_DataTable()


            ' The same table instance is the DataSource of all three speed combos.
            cmbPortSpeed_ULAZ.DataSource = DTpl_players_pozicije
            cmbPortSpeed_IZLAZ.DataSource = DTpl_players_pozicije
            cmbPortSpeed_VRATA.DataSource = DTpl_players_pozicije


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Public Sub LoadStaticStrings()

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    Public Sub ClearAllTextBoxes()
    End Sub
    Public Sub LoadData()
        Try

            ' The audio paths, port numbers and speeds are all read from G_Postavke_LOCAL; only
            ' the first check box goes through this field.
            m_PostavkeLocal = G_Postavke_LOCAL
            cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.Checked = m_PostavkeLocal.MEM_POSJETE_CONTACT_LIST_ACTIVE
            cb_MEM_POSJETE_ACTIVE.Checked = G_Postavke_LOCAL.MEM_POSJETE_ACTIVE
            cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.Checked = G_Postavke_LOCAL.MEM_SHOW_DATUM_VALIDITY_LJECNICKI
            cbMEM_VIRMAN_ISPIS_VALUTA.Checked = G_Postavke_LOCAL.MEM_VIRMAN_ISPIS_VALUTA
            cb_MEM_AUTO_PRINT_AND_CLOSE.Checked = G_Postavke_LOCAL.MEM_AUTO_PRINT_AND_CLOSE

            lblClanarinaTip.Text = G_Postavke_LOCAL.MEM_CLANARINA_TIP

            lblMEW_AUDIO_HELLO.Text = G_Postavke_LOCAL.MEM_AUDIO_HELLO
            lblMEW_AUDIO_BYE.Text = G_Postavke_LOCAL.MEM_AUDIO_BYE
            lblMEW_AUDIO_ERROR.Text = G_Postavke_LOCAL.MEM_AUDIO_ERROR
            lblMEW_AUDIO_INVALID.Text = G_Postavke_LOCAL.MEM_AUDIO_INVALID

            txt_port_nr_IZLAZ.Text = G_Postavke_LOCAL.MEM_COM_PORT_IZLAZ
            txt_port_nr_ULAZ.Text = G_Postavke_LOCAL.MEM_COM_PORT_ULAZ
            txt_port_nr_VRATA.Text = G_Postavke_LOCAL.MEM_COM_PORT_VRATA

            cmbPortSpeed_IZLAZ.Value = G_Postavke_LOCAL.MEM_COM_SPEED_IZLAZ
            cmbPortSpeed_ULAZ.Value = G_Postavke_LOCAL.MEM_COM_SPEED_ULAZ
            cmbPortSpeed_VRATA.Value = G_Postavke_LOCAL.MEM_COM_SPEED_VRATA

            ' The label is filled from the stored ID, because the settings object keeps the ID but
            ' no name for the measurement type.
            lblMEM_DEFAULT_MEASUREMENT_TYPE.Text = GetMeasurementTypeByID_ID(G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID)

            ' An ID that resolves to no name is reset to 0 in memory. For example, stored ID 5
            ' with no match gives an empty label and ID 0. The reset reaches the file only if OK
            ' is pressed.
            If lblMEM_DEFAULT_MEASUREMENT_TYPE.Text = "" Then
                G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID = 0
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Copies the check boxes back into G_Postavke_LOCAL. Labels chosen through the pickers and
    ''' list dialogs are already in the object, so this method does not touch them.
    ''' </summary>
    Public Sub SetData()
        Try
            G_Postavke_LOCAL.MEM_VIRMAN_ISPIS_VALUTA = cbMEM_VIRMAN_ISPIS_VALUTA.Checked
            G_Postavke_LOCAL.MEM_POSJETE_CONTACT_LIST_ACTIVE = cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.Checked
            G_Postavke_LOCAL.MEM_POSJETE_ACTIVE = cb_MEM_POSJETE_ACTIVE.Checked
            G_Postavke_LOCAL.MEM_SHOW_DATUM_VALIDITY_LJECNICKI = cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.Checked
            G_Postavke_LOCAL.MEM_AUTO_PRINT_AND_CLOSE = cb_MEM_AUTO_PRINT_AND_CLOSE.Checked
            ' -1 leaves the stored colour as it was.
            If m_COLL_ERROR = -1 Then
                'nista
            Else
                G_Postavke_LOCAL.Color_NEGATIVE_STANJE = m_COLL_ERROR
            End If

        Catch ex As Exception
            ' The error is reported here and not rethrown, so btnOK_Click still goes on to save
            ' after a failure in this method.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCANCEL.Click
        ' Setting DialogResult closes a modally shown form. Picker and clear-menu changes already
        ' made to G_Postavke_LOCAL are not rolled back.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            SetData()
            ' The whole settings object is serialized, including the in-memory changes made by the
            ' picker buttons and the clear menu.
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub KopirajToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            ' The control the context menu was opened on is found through the menu item's owner
            ' strip.
            Dim toolsMenu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim strip As ContextMenuStrip = CType(toolsMenu.Owner, ContextMenuStrip)

            ' Passing False means the copied text is not kept on the clipboard after the
            ' application exits. Any error, such as a missing source control, is silently ignored.
            Clipboard.SetDataObject(strip.SourceControl.Text, False)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub CancelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then

        Else

            ' The same menu is shared by several labels, so the source control decides which
            ' setting is cleared.
            Dim toolsMenu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim strip As ContextMenuStrip = CType(toolsMenu.Owner, ContextMenuStrip)

            If strip.SourceControl.Equals(lblMEW_AUDIO_BYE) Then
                G_Postavke_LOCAL.MEM_AUDIO_BYE = ""
                lblMEW_AUDIO_BYE.Text = ""
            ElseIf strip.SourceControl.Equals(lblMEW_AUDIO_HELLO) Then
                G_Postavke_LOCAL.MEM_AUDIO_HELLO = ""
                lblMEW_AUDIO_HELLO.Text = ""
            ElseIf strip.SourceControl.Equals(lblMEW_AUDIO_ERROR) Then
                G_Postavke_LOCAL.MEM_AUDIO_ERROR = ""
                lblMEW_AUDIO_ERROR.Text = ""
            ElseIf strip.SourceControl.Equals(lblMEW_AUDIO_INVALID) Then
                G_Postavke_LOCAL.MEM_AUDIO_INVALID = ""
                lblMEW_AUDIO_INVALID.Text = ""
            ElseIf strip.SourceControl.Equals(lblClanarinaTip) Then
                ' The membership type keeps both an ID and a name, so both are cleared here.
                G_Postavke_LOCAL.MEM_CLANARINA_TIP_ID = 0
                G_Postavke_LOCAL.MEM_CLANARINA_TIP = ""
                lblClanarinaTip.Text = ""
            ElseIf strip.SourceControl.Equals(lblMEM_DEFAULT_MEASUREMENT_TYPE) Then
                ' For the measurement type only the ID is stored; the name shown comes from the
                ' lookup in LoadData.
                G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID = 0
                lblMEM_DEFAULT_MEASUREMENT_TYPE.Text = ""
            End If
        End If
    End Sub

    Private Sub btnMEM_AUDIO_HELLO_Click(sender As System.Object, e As System.EventArgs) Handles btnMEM_AUDIO_HELLO.Click
        Try
            Dim OFD As OpenFileDialog
            OFD = New OpenFileDialog
            OFD.Filter = "wav File(*.wav)|*.wav|All files (*.*)|*.*"

            ' If the dialog is cancelled, the setting and label stay unchanged.
            If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' Paths longer than 100 characters are rejected with a message, and the previous
                ' path is kept. For example, a 101-character path leaves MEM_AUDIO_HELLO as it
                ' was.
                If OFD.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' The setting and label are updated together. Exceptions in this handler are
                ' swallowed without a message.
                G_Postavke_LOCAL.MEM_AUDIO_HELLO = OFD.FileName
                lblMEW_AUDIO_HELLO.Text = OFD.FileName

            Else
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the hello picker, including the 100-character limit, but it writes
    ''' MEM_AUDIO_BYE.
    ''' </summary>
    Private Sub btnMEM_AUDIO_BYE_Click(sender As System.Object, e As System.EventArgs) Handles btnMEM_AUDIO_BYE.Click
        Try
            Dim OFD As OpenFileDialog
            OFD = New OpenFileDialog
            OFD.Filter = "wav File(*.wav)|*.wav|All files (*.*)|*.*"

            If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If OFD.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                G_Postavke_LOCAL.MEM_AUDIO_BYE = OFD.FileName
                lblMEW_AUDIO_BYE.Text = OFD.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the hello picker, but it writes MEM_AUDIO_ERROR.
    ''' </summary>
    Private Sub btnMEM_AUDIO_ERRROR_Click(sender As System.Object, e As System.EventArgs) Handles btnMEM_AUDIO_ERRROR.Click
        Try
            Dim OFD As OpenFileDialog
            OFD = New OpenFileDialog
            OFD.Filter = "wav File(*.wav)|*.wav|All files (*.*)|*.*"

            If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If OFD.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                G_Postavke_LOCAL.MEM_AUDIO_ERROR = OFD.FileName
                lblMEW_AUDIO_ERROR.Text = OFD.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListClanarinaTip_Click(sender As System.Object, e As System.EventArgs) Handles btnListClanarinaTip.Click
        Try
            ' The Using block disposes the list form only after CHOSED_NAME and CHOSED_ID have
            ' been read from it.
            Using frm As New frm_MEM_ClanarinaTipLista(True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Both name and ID are taken only when the dialog returns OK and a grid row is
                ' active; otherwise the current type is kept.
                If Not frm.grdImputs.ActiveRow Is Nothing Then
                    G_Postavke_LOCAL.MEM_CLANARINA_TIP = frm.CHOSED_NAME
                    G_Postavke_LOCAL.MEM_CLANARINA_TIP_ID = frm.CHOSED_ID
                    lblClanarinaTip.Text = frm.CHOSED_NAME
                End If
            End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the hello picker, but it writes MEM_AUDIO_INVALID.
    ''' </summary>
    Private Sub btnMEW_AUDIO_INVALID_Click(sender As System.Object, e As System.EventArgs) Handles btnMEW_AUDIO_INVALID.Click
        Try
            Dim OFD As OpenFileDialog
            OFD = New OpenFileDialog
            OFD.Filter = "wav File(*.wav)|*.wav|All files (*.*)|*.*"

            If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If OFD.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                G_Postavke_LOCAL.MEM_AUDIO_INVALID = OFD.FileName
                lblMEW_AUDIO_INVALID.Text = OFD.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListMjerenjaVrsta_Click(sender As System.Object, e As System.EventArgs) Handles btnListMjerenjaVrsta.Click
        Try

            ' The list form is opened with the argument set this screen uses for choosing a
            ' measurement type.
            Using frm As New frm_ITEM_LIST(True, 63, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    ' Only the ID goes into settings; on the next load, LoadData rebuilds the
                    ' label text from it through GetMeasurementTypeByID_ID.
                    G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID = frm.CHOSED_ID
                    lblMEM_DEFAULT_MEASUREMENT_TYPE.Text = frm.CHOSED_NAME
                End If
            End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class

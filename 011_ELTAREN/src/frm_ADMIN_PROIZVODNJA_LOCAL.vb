' Edits the local production settings: the storage for receipts, the storage for issue notes, a
' default status, a default material and one checkbox flag. On load, the current values are copied
' from G_Postavke_LOCAL into m_PostavkeLocal and shown in labels. The picker buttons and the
' context-menu clear item change only that copy. OK writes the copy and the checkbox back to
' G_Postavke_LOCAL and serializes the whole settings object to the config file under the
' application path. Cancel and Escape leave the global settings as they were.
Imports DRATATO
Imports DRATATO.mod_GUI
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Language
Imports Infragistics.Win

Public Class frm_ADMIN_PROIZVODNJA_LOCAL
#Region "Variables"
    ''' <summary>
    ''' Only read by the clear menu item, where the value 2 makes clearing do nothing.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Created by LoadData. The picker, clear and OK handlers all dereference it, so LoadData must
    ''' have run before any of them.
    ''' </summary>
    Private m_PostavkeLocal As BASE_Postavke_Local
#End Region
#Region "Controls"
#Region "Load"
    ''' <summary>
    ''' Strings and controls are prepared before LoadData fills the labels. The colours and label
    ''' styling are applied afterwards, so they cover whatever LoadData set.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        LoadControls()
        LoadData()
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        BackColor = Var_Color_FormBackground


        SET_GUI_LABEL_VALUE(lblSkladisteIzdatnice, False)
        SET_GUI_LABEL_VALUE(lblSkladistePrimke, False)
        SET_GUI_LABEL_VALUE(lblStatus, False)
        SET_GUI_LABEL_VALUE(lblMT_IZDATNICA, False)
    End Sub
    ''' <summary>
    ''' Escape closes the form without calling SetData, so no edits reach the global settings. Every
    ''' other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub
    Public Sub LoadControls()
        Try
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
            ' All edits in this dialog go through m_PostavkeLocal, a copy of the picked fields that
            ' SetData hands back on OK; the labels only show names.
            m_PostavkeLocal = New BASE_Postavke_Local With {.PROIZVODNJA_SKLAD_ID_PRIMKE = G_Postavke_LOCAL.PROIZVODNJA_SKLAD_ID_PRIMKE, .PROIZVODNJA_SKLAD_ID_IZDATNICE = G_Postavke_LOCAL.PROIZVODNJA_SKLAD_ID_IZDATNICE,
                .PROIZVODNJA_STATUS_ID_DEFAULT = G_Postavke_LOCAL.PROIZVODNJA_STATUS_ID_DEFAULT, .PROIZVODNJA_STATUS_DEFAULT = G_Postavke_LOCAL.PROIZVODNJA_STATUS_DEFAULT,
                .PROIZVODNJA_MT_ID_DEFAULT = G_Postavke_LOCAL.PROIZVODNJA_MT_ID_DEFAULT, .PROIZVODNJA_MT_DEFAULT = G_Postavke_LOCAL.PROIZVODNJA_MT_DEFAULT}

            ' Only IDs are kept for the two storages, so their names are looked up by ID each time
            ' the form loads. Status and material keep their names next to their IDs, so those
            ' labels show the stored name directly.
            lblSkladistePrimke.Text = GetSkladisteName_BySklad_ID(m_PostavkeLocal.PROIZVODNJA_SKLAD_ID_PRIMKE)
            lblSkladisteIzdatnice.Text = GetSkladisteName_BySklad_ID(m_PostavkeLocal.PROIZVODNJA_SKLAD_ID_IZDATNICE)
            lblStatus.Text = m_PostavkeLocal.PROIZVODNJA_STATUS_DEFAULT
            lblMT_IZDATNICA.Text = m_PostavkeLocal.PROIZVODNJA_MT_DEFAULT
            ' The flag is not part of the working copy: the control itself holds the edited value
            ' until SetData reads it back.
            cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.Checked = G_Postavke_LOCAL.PROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Copies the working copy and the checkbox into the global settings without saving them.
    ''' btnOK_Click writes them to disk afterwards. Each ID is copied together with its stored name,
    ''' so an ID and its label text cannot drift apart.
    ''' </summary>
    Public Sub SetData()
        Try

            G_Postavke_LOCAL.PROIZVODNJA_SKLAD_ID_IZDATNICE = m_PostavkeLocal.PROIZVODNJA_SKLAD_ID_IZDATNICE
            G_Postavke_LOCAL.PROIZVODNJA_SKLAD_ID_PRIMKE = m_PostavkeLocal.PROIZVODNJA_SKLAD_ID_PRIMKE
            G_Postavke_LOCAL.PROIZVODNJA_STATUS_ID_DEFAULT = m_PostavkeLocal.PROIZVODNJA_STATUS_ID_DEFAULT
            G_Postavke_LOCAL.PROIZVODNJA_STATUS_DEFAULT = m_PostavkeLocal.PROIZVODNJA_STATUS_DEFAULT
            G_Postavke_LOCAL.PROIZVODNJA_MT_ID_DEFAULT = m_PostavkeLocal.PROIZVODNJA_MT_ID_DEFAULT
            G_Postavke_LOCAL.PROIZVODNJA_MT_DEFAULT = m_PostavkeLocal.PROIZVODNJA_MT_DEFAULT


            G_Postavke_LOCAL.PROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE = cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.Checked


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
#End Region
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        ' When the form is shown modally, setting DialogResult closes it. SetData is skipped, so
        ' the global settings keep their values from before the dialog opened.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' SetData must come first so that the serialized object already holds the edits.
            ' SetData shows its own error and returns normally, so the save still runs after a
            ' failed copy.
            SetData()
            modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
#End Region
    Private m_COLL_OK As Integer = -1
    Private m_COLL_ERROR As Integer = -1
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Forms Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub KopirajToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim myMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim myContextMenuStrip As ContextMenuStrip = CType(myMenuItem.Owner, ContextMenuStrip)
            ' Copies the text of whichever control opened the context menu. Any failure here is
            ' ignored without a message.
            Clipboard.SetDataObject(myContextMenuStrip.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        ' The clear item is shared by all four labels. SourceControl tells which selection to
        ' reset.
        If m_mode = 2 Then Exit Sub

        Dim myMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim myContextMenuStrip As ContextMenuStrip = CType(myMenuItem.Owner, ContextMenuStrip)
        ' A cleared selection is stored as ID 0 with an empty name. For example, right-clicking
        ' the status label sets PROIZVODNJA_STATUS_ID_DEFAULT to 0 and PROIZVODNJA_STATUS_DEFAULT
        ' to "". Storage entries have no name field, so only their ID and the label are reset.
        If myContextMenuStrip.SourceControl.Equals(lblSkladistePrimke) Then
            m_PostavkeLocal.PROIZVODNJA_SKLAD_ID_PRIMKE = 0
            lblSkladistePrimke.Text = ""
        ElseIf myContextMenuStrip.SourceControl.Equals(lblSkladisteIzdatnice) Then
            m_PostavkeLocal.PROIZVODNJA_SKLAD_ID_IZDATNICE = 0
            lblSkladisteIzdatnice.Text = ""
        ElseIf myContextMenuStrip.SourceControl.Equals(lblStatus) Then
            m_PostavkeLocal.PROIZVODNJA_STATUS_ID_DEFAULT = 0
            m_PostavkeLocal.PROIZVODNJA_STATUS_DEFAULT = ""
            lblStatus.Text = ""
        ElseIf myContextMenuStrip.SourceControl.Equals(lblMT_IZDATNICA) Then
            m_PostavkeLocal.PROIZVODNJA_MT_ID_DEFAULT = 0
            m_PostavkeLocal.PROIZVODNJA_MT_DEFAULT = ""
            lblMT_IZDATNICA.Text = ""
        End If
    End Sub

    Private Sub btnListSkladistePrimke_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListSkladistePrimke.Click
        Try
            ' The list is disposed by Using whether or not a choice is made. Cancelling it leaves
            ' the previous storage in place.
            Using list As frm_RM_SkladisteLista = New frm_RM_SkladisteLista(True, 3)
                If list.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Only a positive ID counts as a choice. If OK returns an ID of 0 or less, the
                    ' label and working copy stay as they were.
                    If list.CHOSED_ID > 0 Then
                        lblSkladistePrimke.Text = list.CHOSED_NAME
                        m_PostavkeLocal.PROIZVODNJA_SKLAD_ID_PRIMKE = list.CHOSED_ID
                    End If
                End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub
    Private Sub btnListSkladisteIzdatnice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListSkladisteIzdatnice.Click
        Try
            ' Same picker as the receipt storage, but the result is written to the issue-note
            ' storage fields.
            Using list As frm_RM_SkladisteLista = New frm_RM_SkladisteLista(True, 3)
                If list.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If list.CHOSED_ID > 0 Then
                        lblSkladisteIzdatnice.Text = list.CHOSED_NAME
                        m_PostavkeLocal.PROIZVODNJA_SKLAD_ID_IZDATNICE = list.CHOSED_ID
                    End If
                End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub
    Private Sub btnStatus_Click(sender As System.Object, e As System.EventArgs) Handles btnStatus.Click
        Try
            Using list As frm_WO_WorkOrderStatusLista = New frm_WO_WorkOrderStatusLista(True)
                If list.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Unlike the storage pickers, this one tests the grid's active row instead of
                    ' the returned ID. Any highlighted row is accepted, and its ID and name are
                    ' both stored.
                    If list.grdItems.ActiveRow IsNot Nothing Then
                        lblStatus.Text = list.CHOSED_NAME
                        m_PostavkeLocal.PROIZVODNJA_STATUS_ID_DEFAULT = list.CHOSED_ID
                        m_PostavkeLocal.PROIZVODNJA_STATUS_DEFAULT = list.CHOSED_NAME
                    End If
                End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub
    Private Sub btnListMT_Click(sender As System.Object, e As System.EventArgs) Handles btnListMT.Click
        Try
            ' Opens the catalogue list for material items. As with the status picker, a
            ' highlighted row on OK is taken as the choice.
            Using list As New frm_ITEM_LIST(True, CATALOG_ITEM_TYPES.MATERIAL, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                If list.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If list.grdItems.ActiveRow IsNot Nothing Then
                        lblMT_IZDATNICA.Text = list.CHOSED_NAME
                        m_PostavkeLocal.PROIZVODNJA_MT_ID_DEFAULT = list.CHOSED_ID
                        m_PostavkeLocal.PROIZVODNJA_MT_DEFAULT = list.CHOSED_NAME
                    End If
                End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub
End Class

' Edits the local cash-register settings, namely which register and which default company are
' used, along with eight other fields that pass through unchanged. LoadData copies the global
' local-settings object into a private working copy and shows the two names. The picker buttons
' and the clear command change only that copy. OK runs SetData, which writes the copied fields
' back onto the global object, and then serializes the global object to the config file. Cancel
' and Escape never call SetData, so the global settings keep their old values.
Imports DRATATO

Public Class frm_ADMIN_LOCAL_BLAGAJNA
   ''' <summary>
   ''' The context-menu clear command does nothing when this is 2. Its default value is 0.
   ''' </summary>
   Private m_mode As Integer
   Private m_PostavkeLocal As BASE_Postavke_Local
   Dim m_COLL_OK As Integer = -1
   Dim m_COLL_ERROR As Integer = -1

   ''' <summary>
   ''' Strings and controls are prepared before LoadData fills the labels, and the colours are
   ''' applied last.
   ''' </summary>
   Private Sub uctrlNewTeam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      LoadStaticStrings()
      LoadControls()
      LoadData()
      Me.pan1.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
      Me.pan2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
      mod_GUI.SET_GUI_LABEL_VALUE(Me.lblBlagajna, False)
      mod_GUI.SET_GUI_LABEL_VALUE(Me.lblCompany, False)
      Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground
   End Sub

    ''' <summary>
    ''' Escape closes the form at once. Every other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        ShowPrecaci(e)
    End Sub


    Sub LoadControls()
      Try
      Catch ex As Exception
         MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
   End Sub

   Sub LoadStaticStrings()
      Try
      Catch ex As Exception
         MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
   End Sub

   Sub ClearAllTextBoxes()
   End Sub
   Public Sub LoadData()
      Try
         ' Only the names are shown. The IDs stay in m_PostavkeLocal, a copy that SetData hands
         ' back on OK, until they are changed by a picker or by the clear command.
         Dim oLocal As BASE_Postavke_Local = mod_Global.G_Postavke_LOCAL
         ' Ten fields are copied one by one into a new object, so later edits touch only this
         ' copy. SetData writes the same ten fields back. The SER_ fields have no control on this
         ' form, so they return to the global object exactly as they were read.
         m_PostavkeLocal = New BASE_Postavke_Local With {.BLAGAJNA_ID = oLocal.BLAGAJNA_ID, .BLAGAJNA = oLocal.BLAGAJNA, .BLAGAJNA_DEFAULT_COMPANY_ID = oLocal.BLAGAJNA_DEFAULT_COMPANY_ID,
            .BLAGAJNA_DEFAULT_COMPANY = oLocal.BLAGAJNA_DEFAULT_COMPANY, .SER_DEFAULT_NALOG_SERVISER = oLocal.SER_DEFAULT_NALOG_SERVISER,
            .SER_DEFAULT_NALOG_SERVISER_ID = oLocal.SER_DEFAULT_NALOG_SERVISER_ID, .SER_DEFAULT_NALOG_STATUS = oLocal.SER_DEFAULT_NALOG_STATUS,
            .SER_DEFAULT_NALOG_STATUS_ID = oLocal.SER_DEFAULT_NALOG_STATUS_ID, .SER_DEFAULT_NALOG_VRSTA = oLocal.SER_DEFAULT_NALOG_VRSTA, .SER_DEFAULT_NALOG_VRSTA_ID = oLocal.SER_DEFAULT_NALOG_VRSTA_ID}

         lblBlagajna.Text = m_PostavkeLocal.BLAGAJNA
         lblCompany.Text = m_PostavkeLocal.BLAGAJNA_DEFAULT_COMPANY

      Catch ex As Exception
         MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try

   End Sub

   ''' <summary>
   ''' Fields are assigned in order inside one Try. If one assignment throws, the fields already
   ''' written stay changed. The error is shown here and not rethrown, so btnOK_Click still goes on
   ''' to save.
   ''' </summary>
   Sub SetData()
      Try
         DRATATO.mod_Global.G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER = m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER
         DRATATO.mod_Global.G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID = m_PostavkeLocal.SER_DEFAULT_NALOG_SERVISER_ID
         DRATATO.mod_Global.G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS
         DRATATO.mod_Global.G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID = m_PostavkeLocal.SER_DEFAULT_NALOG_STATUS_ID
         DRATATO.mod_Global.G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA = m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA
         DRATATO.mod_Global.G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID = m_PostavkeLocal.SER_DEFAULT_NALOG_VRSTA_ID
         DRATATO.mod_Global.G_Postavke_LOCAL.BLAGAJNA_ID = m_PostavkeLocal.BLAGAJNA_ID
         DRATATO.mod_Global.G_Postavke_LOCAL.BLAGAJNA = m_PostavkeLocal.BLAGAJNA
         DRATATO.mod_Global.G_Postavke_LOCAL.BLAGAJNA_DEFAULT_COMPANY_ID = m_PostavkeLocal.BLAGAJNA_DEFAULT_COMPANY_ID
         DRATATO.mod_Global.G_Postavke_LOCAL.BLAGAJNA_DEFAULT_COMPANY = m_PostavkeLocal.BLAGAJNA_DEFAULT_COMPANY

      Catch ex As Exception
         MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try

   End Sub

   Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
   End Sub

   Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
      Try
         SetData()
         ' The whole global object is saved, including fields this form never touches. The file
         ' path is the application path and the config file name joined with no separator added.
         modFile_SaveObject_Serialized(mod_Global.G_Postavke_LOCAL, mod_Global.G_ApplicationPath & mod_Global.G_ConfigFile)
      Catch ex As Exception
         MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
   End Sub

   Public Sub New()
      ' Ovaj poziv je zahtevan za Windows Form dizajnera.
      InitializeComponent()
      ' Dodajte sve inicijalizacije nakon InitializeComponent() poziva.

   End Sub

   Private Sub KopirajToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem2.Click
      Try
         Dim mnuItem As ToolStripMenuItem = sender
         Dim contextMenu As ContextMenuStrip = mnuItem.Owner
         ' Copies the Text of the control the context menu was opened on. Any failure is silently
         ' ignored.
         System.Windows.Forms.Clipboard.SetDataObject(contextMenu.SourceControl.Text, False)
      Catch ex As Exception

      End Try
   End Sub

   Private Sub CancelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelToolStripMenuItem.Click
      If m_mode = 2 Then
         Exit Sub
      End If
      Dim mnuItem As ToolStripMenuItem = sender
      Dim contextMenu As ContextMenuStrip = mnuItem.Owner

      ' Clearing sets the ID to 0 and the name to an empty string. Because the pickers accept only
      ' IDs above 0, an ID of 0 means nothing is chosen. The label shows the cleared name right
      ' away.
      If contextMenu.SourceControl.Equals(Me.lblBlagajna) Then
         m_PostavkeLocal.BLAGAJNA_ID = 0
         m_PostavkeLocal.BLAGAJNA = ""
         lblBlagajna.Text = m_PostavkeLocal.BLAGAJNA

      ElseIf contextMenu.SourceControl.Equals(Me.lblCompany) Then
         m_PostavkeLocal.BLAGAJNA_DEFAULT_COMPANY_ID = 0
         m_PostavkeLocal.BLAGAJNA_DEFAULT_COMPANY = ""
         lblCompany.Text = m_PostavkeLocal.BLAGAJNA_DEFAULT_COMPANY


      End If

   End Sub


   Private Sub btnListBlagajne_Click(sender As Object, e As EventArgs) Handles btnListBlagajne.Click
      Try
         ' The dialog is disposed when the Using block ends. The chosen ID and name are read
         ' inside the block, before that happens.
         Using myForm As New frm_BLG_BlagajnaLista(True)
         If myForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A choice is applied only when the dialog returns OK and the ID is above 0. For
            ' example, OK with ID 0 leaves the working copy and the label as they were.
            If myForm.CHOSED_ID > 0 Then
               m_PostavkeLocal.BLAGAJNA_ID = myForm.CHOSED_ID
               m_PostavkeLocal.BLAGAJNA = myForm.CHOSED_NAME
               lblBlagajna.Text = myForm.CHOSED_NAME
            End If
         End If
         End Using
      Catch ex As Exception
         DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
      End Try
   End Sub

   Private Sub btnListCompany_Click(sender As Object, e As EventArgs) Handles btnListCompany.Click
      Try
         Using myForm As New DRATATO.frm_BASE_CompanyList(1, True, False)
         If myForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Same rule as the register picker: the company name, the label and the ID change
            ' together, and only for an ID above 0.
            If myForm.CHOSED_COMPANY_ID > 0 Then
               m_PostavkeLocal.BLAGAJNA_DEFAULT_COMPANY = myForm.CHOSED_COMPANY_NAME
               lblCompany.Text = myForm.CHOSED_COMPANY_NAME
               m_PostavkeLocal.BLAGAJNA_DEFAULT_COMPANY_ID = myForm.CHOSED_COMPANY_ID
            End If
         End If
         End Using
      Catch ex As Exception
         ' Picker errors go to SHOW_EXCEPTION_MESSAGE rather than to the MessageBox used elsewhere
         ' in this form.
         DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
      End Try
   End Sub   
End Class

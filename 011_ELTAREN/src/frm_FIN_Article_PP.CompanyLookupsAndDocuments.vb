' Manages an article's links to supplier, importer, producer and group, copying an article into a
' new entry, and the article's own document folder. The context-menu handler and the company
' pickers edit m_Artical and the matching labels together, so the ID and the text on screen stay
' in step. DuplicateArtikal loads an existing article, switches m_mode to 3 and clears its
' identifiers. The document button resolves the folder through GetDocumentPath, opens the document
' list there and then calls CheckFiles. CheckFiles starts a background count whose completion
' handler redraws the button.
Imports DRATATO

Partial Public Class frm_FIN_Article_PP
    Inherits System.Windows.Forms.Form

    Private Sub PonistiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        ' In mode 2 nothing can be cleared; in every other mode the label checks below run.
        If m_mode = 2 Then Exit Sub
        Dim my_MenuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' SourceControl is the label the menu was opened on, so one handler serves all four
        ' labels; on any other control nothing changes.
        Dim my_ContextMenu As ContextMenuStrip = DirectCast(my_MenuItem.Owner, ContextMenuStrip)
        If my_ContextMenu.SourceControl.Equals(lblDobavljac) = True Then
            ' An ID of 0 marks the link as empty; only the ID and the label are reset.
            m_Artical.DOBAVLJAC_ID = 0
            lblDobavljac.Text = ""
            Exit Sub
        End If
        If my_ContextMenu.SourceControl.Equals(lblUvoznik) = True Then
            m_Artical.UVOZNIK_ID = 0
            lblUvoznik.Text = ""
            Exit Sub
        End If
        If my_ContextMenu.SourceControl.Equals(lblProizvodjac) = True Then
            ' The PROIZVODJAC name property keeps its old text; only the ID and the label are
            ' emptied.
            m_Artical.PROIZVODJAC_ID = 0
            lblProizvodjac.Text = ""
            Exit Sub
        End If
        If my_ContextMenu.SourceControl.Equals(lblGrupa) = True Then
            m_Artical.GROUP_ID = 0
            lblGrupa.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub btnListCompProiz_Click(sender As System.Object, e As System.EventArgs) Handles btnListCompProiz.Click
        Try
            Dim frmX As New frm_BASE_CompanyList(1, True, False)
            If frmX.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The choice is applied only on OK with a positive ID, so cancelling or getting 0
                ' leaves the article as it was.
                If frmX.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.PROIZVODJAC = frmX.CHOSED_COMPANY_NAME
                    lblProizvodjac.Text = frmX.CHOSED_COMPANY_NAME
                    m_Artical.PROIZVODJAC_ID = frmX.CHOSED_COMPANY_ID
                End If
            End If
            frmX.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListCompUvoznik_Click(sender As System.Object, e As System.EventArgs) Handles btnListCompUvoznik.Click
        Try
            ' This is the same picker as for the producer, but its result goes to the importer
            ' name, ID and label.
            Dim frmX As New frm_BASE_CompanyList(1, True, False)
            If frmX.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmX.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.UVOZNIK = frmX.CHOSED_COMPANY_NAME
                    lblUvoznik.Text = frmX.CHOSED_COMPANY_NAME
                    m_Artical.UVOZNIK_ID = frmX.CHOSED_COMPANY_ID
                End If
            End If
            frmX.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCoppy_Click(sender As System.Object, e As System.EventArgs) Handles btnCoppy.Click
        Try
            ' Both checks run before anything is copied, and a closed year is tested before user
            ' rights.
            If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            DuplicateArtikal(m_Artical)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub DuplicateArtikal(oArtikal As FIN_Artical)
        Try
            ' The source article fills the form first; the clearing below runs afterwards so it
            ' overrides the loaded values.
            LoadData(oArtikal)

            m_mode = 3

            Me.Text = "Unos artikla"

            SetGUI_EditMode()

            lblKalkulacija.Text = ""
            txtBarKod.Text = ""
            txtSifra.Text = ""

            ' The copy keeps its group and company links but loses its own identity. For example,
            ' copying article 42 leaves ArticleID at 0, so GetDocumentPath would then point to the
            ' folder "...\0".
            m_Artical.KALKULACIJA_ID = 0
            m_Artical.ZPC_ID = 0
            m_Artical.ArticleID = 0
            m_Artical.NORMATIV_ID = 0
            m_Artical.SIFRA = ""
            m_Artical.BAR_KOD = ""
            m_Artical.SIFRA_DOBAVLJACA = ""
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" when no base path is set or the base folder is missing. If creating the article
    ''' folder fails, it shows the failure message and returns "". Example: base "D:\Docs" or
    ''' "D:\Docs\" with ArticleID 42 gives "D:\Docs\42".
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim sPath As String = ""
        Try

            If Not G_Postavke_DB.FIN_ARTICALS_PATH.Trim = "" Then
                sPath = G_Postavke_DB.FIN_ARTICALS_PATH.Trim

                If Not DirectoryExists(G_Postavke_DB.FIN_ARTICALS_PATH.Trim) Then
                    Return ""
                End If

                If Not G_Postavke_DB.FIN_ARTICALS_PATH.Trim.EndsWith("\") Then sPath += "\"
                sPath += m_Artical.ArticleID.ToString

                If Not DirectoryExists(sPath) Then
                    Dim result = CreateDirectory(sPath)
                    ' An iCodeID of -1 reports a failed create, and sMessage holds the text that
                    ' is shown.
                    If result.iCodeID = -1 Then
                        MessageBox.Show(result.sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return ""
                    End If
                End If

                Return sPath
            End If
        Catch ex As Exception
            ' An exception after the base was copied returns the partly built sPath. For example,
            ' with base "D:\Docs" and a failure after the separator was added, the result is
            ' "D:\Docs\".
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Return sPath
    End Function

    Public Sub CheckFiles()
        Try

            ' bwFileCount is a WithEvents field, so assigning a new worker re-attaches the DoWork
            ' and RunWorkerCompleted handlers. Each call starts its own count.
            bwFileCount = New ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDokumenti_Click(sender As System.Object, e As System.EventArgs) Handles btnDokumenti.Click
        Try

            ' An empty setting is tested here so the user sees a message. GetDocumentPath returns
            ' "" without a message when the base folder is missing, and then nothing opens.
            If Not G_Postavke_DB.FIN_ARTICALS_PATH.Trim = "" Then
                Dim sPath As String = GetDocumentPath()

                If Not sPath = "" Then
                    Dim frmX As New frm_Base_DocumentLista(sPath, True, True, False)
                    frmX.ShowDialog()
                    frmX.Dispose()

                    ' The count runs again after the list closes, so the button shows any files
                    ' added or removed there.
                    CheckFiles()
                End If
            Else
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata za artikle.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        m_FileCount = 0
        Try
            If Not G_Postavke_DB.FIN_ARTICALS_PATH.Trim = "" Then
                ' The path is built from the untrimmed setting with "/" as the separator, not the
                ' form used by GetDocumentPath.
                Dim sPath As String = G_Postavke_DB.FIN_ARTICALS_PATH + "/" + m_Artical.ArticleID.ToString

                If System.IO.Directory.Exists(sPath) Then
                    ' Files in subfolders are counted too, so two files in the root plus one in a
                    ' subfolder give 3.
                    Dim iCount As Integer = System.IO.Directory.GetFiles(sPath, "*", IO.SearchOption.AllDirectories).Count
                    ' If the folder is missing or reading fails, m_FileCount stays 0.
                    m_FileCount = iCount
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' Runs after DoWork finishes and reads the count it left. For example, 3 gives the
            ' green image and "Dokumenti (3)", while 0 gives the red image and "Dokumenti ".
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = "Dokumenti (" + m_FileCount.ToString + ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = "Dokumenti "
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub nePP_IZNOS_LocationChanged(sender As Object, e As System.EventArgs) Handles nePP_IZNOS.LocationChanged

    End Sub


    Private Sub btnLokacije_Click(sender As System.Object, e As System.EventArgs) Handles btnLokacije.Click
        Try
            ' Only the current ArticleID comes from this form, and the dialog's result is not read
            ' afterwards.
            Dim frmX As New frm_ITEM_LIST(False, 54, True, 550, m_Artical.ArticleID, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            frmX.ShowDialog()
            frmX.Dispose()
        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

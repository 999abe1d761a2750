' Handlers for the article form's buttons, labels and context menus; most open a picker or detail
' dialog and write the chosen ID and name back to m_Artical and the matching label. Edit and copy
' check the user's article-administration right and the closed-year setting first. Copy reloads
' the article in mode 3 with its identity fields cleared, and Cancel then closes the form instead
' of reloading. Documents live in a per-article folder under a configured base path, and a
' background worker counts them through the shared m_FileCount field to colour the Dokumenti
' button.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.frm_BASE_CompanyList
Imports DRATATO.mod_Language
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_IO_Files
Imports DRATATO.mod_Base
Imports mod_Functions = ELTAREN.mod_Functions

Partial Public Class frm_FIN_Article_MARZA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Written by the background worker and read in RunWorkerCompleted. It is reset to zero on
    ''' each run and set to the file count only when the article folder exists.
    ''' </summary>
    Private m_FileCount As Integer

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Two gates run in order: the user's right to administer articles, then whether the year
        ' is closed. Either one stops the handler before SetMode, so the form stays in its current
        ' mode.
        If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
            MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        SetMode(1)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Mode 3 is set only by DuplicateArtikal. Reloading there would have no saved article to
        ' reload, so the form is closed instead; in every other mode RefreshData throws away
        ' unsaved edits.
        If m_mode = 3 Then
            ' 24.12.2013 If cancel click new from duplicate Article
            Me.Close()
        Else
            RefreshData()
        End If

    End Sub

    Private Sub btnListGroups_Click(sender As Object, e As EventArgs) Handles btnListGroups.Click
        Try
            Dim frm As New frm_FIN_ArtikalGrupaLista(True)

            Dim drl As DialogResult = frm.ShowDialog
            If drl = Windows.Forms.DialogResult.OK Then
                ' An OK result with no active row leaves the current group untouched. The same
                ' AG_NAME value goes both to the article and to the label so they stay in step.
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_Artical.GROUP = GetValue(frm.grdItems.ActiveRow, "AG_NAME")
                    lblGrupa.Text = GetValue(frm.grdItems.ActiveRow, "AG_NAME")
                    m_Artical.GROUP_ID = GetValue(frm.grdItems.ActiveRow, "AG_ID")
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListCompDobav.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)

            Dim drl As DialogResult = frm.ShowDialog
            If drl = Windows.Forms.DialogResult.OK Then
                ' Only a positive company ID is taken, so confirming the dialog without a company
                ' keeps the previous supplier.
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.DOBAVLJAC = frm.CHOSED_COMPANY_NAME
                    lblDobavljac.Text = frm.CHOSED_COMPANY_NAME
                    m_Artical.DOBAVLJAC_ID = frm.CHOSED_COMPANY_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            'Make an instance of the ToolStripMenuItem
            Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

            'Make an instance of the ContextMenuStrip for thisToolStripMenuItem
            Dim contextMenuSender As ContextMenuStrip = CType(item.Owner, ContextMenuStrip)

            ' Copies the text of whichever control opened the context menu. The False argument
            ' means the data does not stay on the clipboard after the application exits. Any
            ' failure, such as a menu not opened from a control, is silently ignored.
            Clipboard.SetDataObject(contextMenuSender.SourceControl.Text, False)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnKarticaArtikla_Click(sender As Object, e As EventArgs) Handles btnKarticaArtikla.Click
        Try

            ' Stock features need the Robno module licence; without it the handler returns before
            ' building the filter.
            If Not G_LicenceStruct.IS_Robno_Registered = True Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim ofilter As New BASE_FILTER
            ofilter.ARTIKL_ID = m_Artical.ArticleID
            ofilter.ARTIKL = m_Artical.NAZIV

            ' Settings are loaded lazily here on first need.
            If G_RM_POSTAVKE Is Nothing Then
                Load_Postavke_RM()
            End If

            ' A positive default card warehouse on the article wins; with 0 the filter gets the
            ' general default warehouse, for example when the article was never given one.
            If m_Artical.DEF_SKLADISTE_ID_KARTICA > 0 Then
                ofilter.SKLADISTE_ID = m_Artical.DEF_SKLADISTE_ID_KARTICA
                ofilter.SKLADISTE = GetSkladisteName_BySklad_ID(m_Artical.DEF_SKLADISTE_ID_KARTICA)
            Else
                ' 09.02.2016
                SetDefaultSkladisteToFilter(ofilter)
            End If


            Dim TF As New frm_RM_IZV_KarticaArtikla(ofilter, False)

            TF.ShowDialog()

            TF.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    Private Sub btnSkladište_Click(sender As Object, e As EventArgs) Handles btnSkladište.Click
        Try
            ' Uses the same licence gate as the article card.
            If Not G_LicenceStruct.IS_Robno_Registered = True Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim ofilter As New BASE_FILTER
            ofilter.ARTIKL_ID = m_Artical.ArticleID
            ofilter.ARTIKL = m_Artical.NAZIV
            ' Unlike the article card, this filter carries the article code (SIFRA) and no
            ' warehouse.
            ofilter.SIFRA = m_Artical.SIFRA

            Dim TF As New frm_RM_ArtikalStanje(False, ofilter)

            TF.ShowDialog()

            TF.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub cmbTAX_ValueChanged(sender As Object, e As EventArgs) Handles cmbTAX.ValueChanged
        Try
            ' Skips events raised before the form's window handle exists, for example while the
            ' combo is being filled during loading.
            If Me.IsHandleCreated Then

                If cmbTAX.SelectedIndex > -1 Then
                    ' The tax rate and the flag are stored before the recalculation and the label
                    ' update run, and SetPosebniPorezMarzaLabel reads IS_PP_MARZA, so it has to
                    ' come after that assignment. The recalculation is started as if nePriceMPC
                    ' had changed.
                    d_pdv = GetTaxValueByID(cmbTAX.Value)

                    IS_PP_MARZA = IS_TAX_PP_MARZA(cmbTAX.Value)
                    PromjeneVrijednostiNumericEditora(nePriceMPC, Nothing)
                    SetPosebniPorezMarzaLabel()
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetPosebniPorezMarzaLabel()
        Try

            ' The static margin label is shown only while the selected tax is flagged as a special
            ' margin tax.
            If IS_PP_MARZA Then
                lblStaticMarzaLabel.Visible = True

            Else
                lblStaticMarzaLabel.Visible = False
            End If

        Catch ex As Exception

        End Try

    End Sub


    Private Sub lblKalkulacija_Click(sender As Object, e As EventArgs) Handles lblKalkulacija.Click
        Try
            ' Opens the calculation document stored on the article; any error, for example after a
            ' copy has reset the ID to 0, is swallowed.
            Show_RM_DocumentDetail(m_Artical.KALKULACIJA_ID)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDobavljac_Click_1(sender As Object, e As EventArgs) Handles lblDobavljac.Click
        Try
            ' A zero ID, as left by the clear menu item or a copy, makes the click do nothing.
            If m_Artical.DOBAVLJAC_ID > 0 Then
                ShowCompanyDetail(m_Artical.DOBAVLJAC_ID)
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblUvoznik_Click(sender As Object, e As EventArgs) Handles lblUvoznik.Click
        Try
            If m_Artical.UVOZNIK_ID > 0 Then
                ShowCompanyDetail(m_Artical.UVOZNIK_ID)
            End If


        Catch ex As Exception
        End Try

    End Sub

    Private Sub lblProizvodjac_Click(sender As Object, e As EventArgs) Handles lblProizvodjac.Click
        Try
            If m_Artical.PROIZVODJAC_ID > 0 Then
                ShowCompanyDetail(m_Artical.PROIZVODJAC_ID)
            End If


        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnListCompUvoznik_Click(sender As Object, e As EventArgs) Handles btnListCompUvoznik.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)

            Dim drl As DialogResult = frm.ShowDialog
            If drl = Windows.Forms.DialogResult.OK Then
                ' Same pattern as the supplier picker: only a positive ID replaces the stored
                ' importer.
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.UVOZNIK = frm.CHOSED_COMPANY_NAME
                    lblUvoznik.Text = frm.CHOSED_COMPANY_NAME
                    m_Artical.UVOZNIK_ID = frm.CHOSED_COMPANY_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnListCompProiz_Click(sender As Object, e As EventArgs) Handles btnListCompProiz.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)

            Dim drl As DialogResult = frm.ShowDialog
            If drl = Windows.Forms.DialogResult.OK Then
                ' Same pattern for the manufacturer.
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.PROIZVODJAC = frm.CHOSED_COMPANY_NAME
                    lblProizvodjac.Text = frm.CHOSED_COMPANY_NAME
                    m_Artical.PROIZVODJAC_ID = frm.CHOSED_COMPANY_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            'Make an instance of the ToolStripMenuItem
            Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

            'Make an instance of the ContextMenuStrip for thisToolStripMenuItem
            Dim contextMenuSender As ContextMenuStrip = CType(item.Owner, ContextMenuStrip)

            Clipboard.SetDataObject(contextMenuSender.SourceControl.Text, False)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelToolStripMenuItem.Click
        ' In mode 2 the clear item leaves every link as it is.
        If m_mode = 2 Then
            Exit Sub
        End If

        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        'Make an instance of the ContextMenuStrip for thisToolStripMenuItem
        Dim contextMenuSender As ContextMenuStrip = CType(item.Owner, ContextMenuStrip)

        ' Finds which label opened the menu and resets that link's ID to 0 and empties its text. A
        ' control not listed here is left unchanged.
        If contextMenuSender.SourceControl.Equals(lblDobavljac) Then
            m_Artical.DOBAVLJAC_ID = 0
            lblDobavljac.Text = ""

        ElseIf contextMenuSender.SourceControl.Equals(lblUvoznik) Then
            m_Artical.UVOZNIK_ID = 0
            lblUvoznik.Text = ""


        ElseIf contextMenuSender.SourceControl.Equals(lblProizvodjac) Then
            m_Artical.PROIZVODJAC_ID = 0
            lblProizvodjac.Text = ""

        ElseIf contextMenuSender.SourceControl.Equals(lblGrupa) Then
            m_Artical.GROUP_ID = 0
            lblGrupa.Text = ""

        ElseIf contextMenuSender.SourceControl.Equals(lblNormativ) Then
            m_Artical.NORMATIV_ID = 0
            lblNormativ.Text = ""

        ElseIf contextMenuSender.SourceControl.Equals(lblKonto) Then
            m_Artical.KONTO_ID = 0
            lblKonto.Text = ""

        End If

    End Sub


    Private Sub btnCoppy_Click(sender As Object, e As EventArgs) Handles btnCoppy.Click
        Try
            ' Copying needs the same permissions as editing.
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            DuplicateArtikal(m_Artical)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub DuplicateArtikal(oArtikal As FIN_Artical)
        Try

            ' The article is loaded first and the identity fields are cleared afterwards; the
            ' other way round, LoadData would put the copied values back. When called from
            ' btnCoppy the argument is m_Artical itself.
            LoadData(oArtikal)
            m_mode = 3
            Me.Text = "Unos artikla"
            SetGUI_EditMode()

            lblKalkulacija.Text = ""
            txtBarKod.Text = ""
            txtSifra.Text = ""
            lblNormativ.Text = ""
            m_Artical.KALKULACIJA_ID = 0
            m_Artical.ZPC_ID = 0
            ' ArticleID 0, together with empty code, barcode and supplier code, marks the record
            ' as new. Calculation, ZPC and normativ links are dropped so the copy does not point
            ' at the source article's records.
            m_Artical.ArticleID = 0
            m_Artical.NORMATIV_ID = 0
            m_Artical.SIFRA = ""
            m_Artical.BAR_KOD = ""
            m_Artical.SIFRA_DOBAVLJACA = ""
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub btnListNormativs_Click(sender As Object, e As EventArgs) Handles btnListNormativs.Click
        Try
            Dim frm As New frm_NormativList(True, m_Artical, False)

            Dim drl As DialogResult = frm.ShowDialog
            If drl = Windows.Forms.DialogResult.OK Then
                ' CHOSED_ID is converted with CInt, and the label shows the normativ ID itself
                ' rather than a name.
                m_Artical.NORMATIV_ID = CInt(frm.CHOSED_ID)
                lblNormativ.Text = frm.CHOSED_ID.ToString
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub lblNormativ_Click(sender As Object, e As EventArgs) Handles lblNormativ.Click
        ' Passes the stored normativ ID as it is; there is no positive-ID check like the one on
        ' the company labels.
        ShowNormativDetail(m_Artical.NORMATIV_ID)
    End Sub

    Private Sub btnListKonto_Click(sender As Object, e As EventArgs) Handles btnListKonto.Click
        Try
            Const ENTITY_KONTNI_PLAN = 14
            ' The chosen item's name is stored as the konto number and its ID as the konto link.
            Dim frm As New DRATATO.frm_ITEM_LIST(True, ENTITY_KONTNI_PLAN, False, 350, 0, 0, False)

            Dim drl As DialogResult = frm.ShowDialog
            If drl = Windows.Forms.DialogResult.OK Then
                m_Artical.KONTO_BROJ = frm.CHOSED_NAME
                lblKonto.Text = frm.CHOSED_NAME
                m_Artical.KONTO_ID = frm.CHOSED_ID
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds base path + "\" + ArticleID, e.g. "D:\Docs" and ID 42 give "D:\Docs\42". The trailing
    ''' backslash is added only when missing. Returns "" when no base path is set or the base folder
    ''' does not exist. The article folder is created on first use; if that fails, the error is shown
    ''' and "" is returned.
    ''' </summary>
    Public Function GetDocumentPath() As String
        ' The return value starts as "", so an empty base path and the exception path both end
        ' with an empty string.
        GetDocumentPath = ""
        Try

            If G_Postavke_DB.FIN_ARTICALS_PATH.Trim() <> "" Then
                GetDocumentPath = G_Postavke_DB.FIN_ARTICALS_PATH.Trim()
                ' The base folder is checked before the ID is added, so a missing base path is
                ' reported as "" rather than created by CreateDirectory.
                If Not DirectoryExists(G_Postavke_DB.FIN_ARTICALS_PATH.Trim()) Then
                    Return ""
                End If

                If Not G_Postavke_DB.FIN_ARTICALS_PATH.Trim().EndsWith("\") Then
                    GetDocumentPath = GetDocumentPath & "\"
                End If
                GetDocumentPath = GetDocumentPath & m_Artical.ArticleID.ToString()
                If Not DirectoryExists(GetDocumentPath) Then
                    Dim oRS2 As ResultStruct = CreateDirectory(GetDocumentPath)
                    ' An iCodeID of -1 marks a failed creation; the message from the result is
                    ' shown to the user.
                    If oRS2.iCodeID = -1 Then
                        MessageBox.Show(oRS2.sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return ""
                    End If
                End If
                Return GetDocumentPath
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function
    Public Sub CheckFiles()
        Try
            ' A new worker is made on every call. Because the field is bound with Handles,
            ' assigning it moves the DoWork and RunWorkerCompleted handlers to the new instance,
            ' and the old worker raises no more events here.
            bwFileCount = New System.ComponentModel.BackgroundWorker()

            bwFileCount.RunWorkerAsync()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            ' An empty base path is reported to the user. An empty result from GetDocumentPath,
            ' meaning the base folder is missing or the article folder could not be created,
            ' returns here.
            If G_Postavke_DB.FIN_ARTICALS_PATH.Trim() <> "" Then
                ' GetDocumentPath may create the article folder, so opening the list for the first
                ' time leaves an empty folder behind.
                Dim sFolder As String = GetDocumentPath()
                If sFolder = "" Then
                    Return
                End If
                Dim TP As New frm_Base_DocumentLista(sFolder, True, True, False)
                TP.ShowDialog()
                TP.Dispose()
                ' Recounts after the dialog closes, so files added or removed there show on the
                ' button.
                CheckFiles()
            Else
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata za artikle.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            ' Reset first, so an article without a folder, or an IO error, shows zero and not the
            ' previous article's count.
            m_FileCount = 0

            If G_Postavke_DB.FIN_ARTICALS_PATH.Trim() <> "" Then
                ' This runs on the worker thread and reads the global settings and
                ' m_Artical.ArticleID directly.
                Dim sFolder As String = G_Postavke_DB.FIN_ARTICALS_PATH & "/" & m_Artical.ArticleID.ToString
                If System.IO.Directory.Exists(sFolder) Then
                    ' Counts files in all subfolders, not just the top level; any IO error leaves
                    ' the count at zero.
                    m_FileCount = System.IO.Directory.GetFiles(sFolder, "*", System.IO.SearchOption.AllDirectories).Count()
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' Runs on the UI thread once DoWork finishes. For example, 3 files give a green icon
            ' and "Dokumenti (3)", while 0 gives a red icon and "Dokumenti ".
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString & ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = "Dokumenti "
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLokacije_Click(sender As Object, e As EventArgs) Handles btnLokacije.Click
        Try
            ' Opens the item list for entity 54, filtered by the current article ID, in a 550-wide
            ' window.
            Dim ofrm = New frm_ITEM_LIST(False, 54, True _
                 , 550, m_Artical.ArticleID, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)

            ofrm.ShowDialog()
            ofrm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub nePriceMPC_ValueChanged(sender As Object, e As EventArgs) Handles nePriceMPC.ValueChanged
    End Sub
End Class

' Button, label and context-menu handlers for an article editing form. Pickers open modal list
' dialogs, and on an OK result they write the chosen id and name into m_Artical and into the
' matching label. The clear menu item sets the id back to 0, and the label click handlers treat 0
' as "nothing linked". Duplicating reloads an article and blanks its identity fields so it is
' entered as a new one. The document button builds the folder from the configured base path plus
' ArticleID, then starts a background file count whose completion handler updates the button; the
' packaging button reloads its table through a database dialog and refreshes its own button the
' same way.
Imports DRATATO
Partial Public Class frm_FIN_Article_MARZA_PNP_PP
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Written by the file-count worker. It is reset to 0 before each count, so a missing article
    ''' folder gives 0.
    ''' </summary>
    Private m_FileCount As Integer


    ''' <summary>
    ''' Chooses the supplier. Only an OK result with a company id above 0 changes anything, so
    ''' cancelling or closing the list keeps the current supplier. The name goes to both the article
    ''' and the label, and the id goes to DOBAVLJAC_ID.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListCompDobav.Click

        Try
            Dim oFrm As New frm_BASE_CompanyList(1, True, False)
            Dim DialogRez As DialogResult = oFrm.ShowDialog()
            If DialogRez = Windows.Forms.DialogResult.OK Then
                If oFrm.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.DOBAVLJAC = oFrm.CHOSED_COMPANY_NAME
                    lblDobavljac.Text = oFrm.CHOSED_COMPANY_NAME
                    m_Artical.DOBAVLJAC_ID = oFrm.CHOSED_COMPANY_ID
                End If
            End If
            oFrm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of whatever control the context menu was opened on. Passing False to
    ''' SetDataObject means the text does not stay on the clipboard after the application exits. Any
    ''' error, such as a menu opened without a source control, is ignored silently.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        Try
            Dim oContextMenuStrip As ContextMenuStrip
            Dim copyTSMi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            oContextMenuStrip = copyTSMi.Owner

            Clipboard.SetDataObject(oContextMenuStrip.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnKarticaArtikla_Click(sender As Object, e As EventArgs) Handles btnKarticaArtikla.Click
        Try

            ' Both the article card and the stock view need the Robno licence. Without it the
            ' handler stops before any dialog is built.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oFilter As New BASE_FILTER
            oFilter.ARTIKL_ID = Me.m_Artical.ArticleID
            oFilter.ARTIKL = Me.m_Artical.NAZIV
            ' The RM settings are loaded here on first use if nothing has set them yet, before the
            ' warehouse is chosen for the filter.
            If (G_RM_POSTAVKE Is Nothing) Then Load_Postavke_RM()

            ' The article's own card warehouse wins when its id is above 0. Otherwise the default
            ' warehouse is written into the filter.
            If Me.m_Artical.DEF_SKLADISTE_ID_KARTICA > 0 Then
                oFilter.SKLADISTE_ID = Me.m_Artical.DEF_SKLADISTE_ID_KARTICA
                oFilter.SKLADISTE = GetSkladisteName_BySklad_ID(Me.m_Artical.DEF_SKLADISTE_ID_KARTICA)
            Else
                SetDefaultSkladisteToFilter(oFilter)
            End If

            Dim oFrm As New frm_RM_IZV_KarticaArtikla(oFilter, False)
            oFrm.ShowDialog()
            oFrm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnSkladište_Click(sender As Object, e As EventArgs) Handles btnSkladište.Click
        Try


            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Unlike the card, the stock view gets the article code as well but no warehouse, so
            ' it is not limited to one warehouse.
            Dim oFilter As New BASE_FILTER
            oFilter.ARTIKL_ID = Me.m_Artical.ArticleID
            oFilter.ARTIKL = Me.m_Artical.NAZIV
            oFilter.SIFRA = Me.m_Artical.SIFRA
            Dim oFrm As New frm_RM_ArtikalStanje(False, oFilter)
            oFrm.ShowDialog()
            oFrm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmbTAX_ValueChanged(sender As Object, e As EventArgs) Handles cmbTAX.ValueChanged
        Try
            ' Value changes raised before the form has a window handle, for example while it is
            ' still being filled, are ignored. Without this guard the recalculation would run on
            ' half-loaded controls.
            If Me.IsHandleCreated Then
                ' -1 means no tax is selected, and in that case the stored rates are left as they
                ' were.
                If cmbTAX.SelectedIndex > -1 Then
                    ' All three values come from the same tax id: the VAT rate, whether the tax is
                    ' the margin special tax, and the PNP rate. They must be set before the price
                    ' recalculation below reads them.
                    m_dPDV = GetTaxValueByID(cmbTAX.Value)
                    Me.IS_PP_MARZA = DRATATO.mod_Functions.IS_TAX_PP_MARZA(cmbTAX.Value)
                    Me.m_dPNP = DRATATO.mod_Functions.GetTax_PNP_ValueByID(cmbTAX.Value)
                    ' The recalculation is driven from the retail price editor when the retail
                    ' licence is present, and from the wholesale price editor otherwise. Nothing
                    ' is passed as event arguments.
                    If G_LicenceStruct.IS_Maloprodaja_Registered = True Then
                        PromjeneVrijednostiNumericEditora(Me.nePriceMPC, Nothing)
                    Else
                        PromjeneVrijednostiNumericEditora(Me.nePriceVPC, Nothing)
                    End If
                    Me.SetPosebniPorezMarzaLabel()
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the margin-tax label exactly when IS_PP_MARZA is True, so it must be called again
    ''' whenever that flag changes.
    ''' </summary>
    Public Sub SetPosebniPorezMarzaLabel()
        Try
            If Me.IS_PP_MARZA Then
                Me.lblStaticMarzaLabel.Visible = True
            Else
                Me.lblStaticMarzaLabel.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblKalkulacija_Click(sender As Object, e As EventArgs) Handles lblKalkulacija.Click
        Try
            ' Opens the calculation document linked to the article. Errors are ignored.
            mod_Functions.Show_RM_DocumentDetail(m_Artical.KALKULACIJA_ID)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblDobavljac_Click_1(sender As Object, e As EventArgs) Handles lblDobavljac.Click
        Try
            ' Id 0 means no supplier is linked, so there is nothing to show.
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

    ''' <summary>
    ''' Same picker as for the supplier, but it fills the importer name, label and id.
    ''' </summary>
    Private Sub btnListCompUvoznik_Click(sender As Object, e As EventArgs) Handles btnListCompUvoznik.Click
        Try
            Dim oFrm As New frm_BASE_CompanyList(1, True, False)
            Dim DialogRez As DialogResult = oFrm.ShowDialog()
            If DialogRez = Windows.Forms.DialogResult.OK Then
                If oFrm.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.UVOZNIK = oFrm.CHOSED_COMPANY_NAME
                    lblUvoznik.Text = oFrm.CHOSED_COMPANY_NAME
                    m_Artical.UVOZNIK_ID = oFrm.CHOSED_COMPANY_ID
                End If
            End If
            oFrm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same picker again, filling the manufacturer name, label and id.
    ''' </summary>
    Private Sub btnListCompProiz_Click(sender As Object, e As EventArgs) Handles btnListCompProiz.Click
        Try
            Dim oFrm As New frm_BASE_CompanyList(1, True, False)
            Dim DialogRez As DialogResult = oFrm.ShowDialog()
            If DialogRez = Windows.Forms.DialogResult.OK Then
                If oFrm.CHOSED_COMPANY_ID > 0 Then
                    m_Artical.PROIZVODJAC = oFrm.CHOSED_COMPANY_NAME
                    lblProizvodjac.Text = oFrm.CHOSED_COMPANY_NAME
                    m_Artical.PROIZVODJAC_ID = oFrm.CHOSED_COMPANY_ID
                End If
            End If
            oFrm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim oContextMenuStrip As ContextMenuStrip
            Dim copyTSMi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            oContextMenuStrip = copyTSMi.Owner

            Clipboard.SetDataObject(oContextMenuStrip.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        ' In mode 2 nothing can be cleared. The same mode makes the KPD button show information
        ' instead of opening a picker.
        If Me.m_mode = 2 Then Exit Sub
        Dim Item As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim Menu As ContextMenuStrip = DirectCast(Item.Owner, ContextMenuStrip)

        ' The control the menu was opened on decides which link is cleared. Its id becomes 0 and
        ' its label becomes empty. Any other control leaves the article unchanged.
        If Menu.SourceControl.Equals(lblDobavljac) Then
            m_Artical.DOBAVLJAC_ID = 0
            lblDobavljac.Text = ""
        ElseIf Menu.SourceControl.Equals(lblUvoznik) Then
            m_Artical.UVOZNIK_ID = 0
            lblUvoznik.Text = ""
        ElseIf Menu.SourceControl.Equals(lblProizvodjac) Then
            m_Artical.PROIZVODJAC_ID = 0
            lblProizvodjac.Text = ""
        ElseIf Menu.SourceControl.Equals(lblGrupa) Then
            m_Artical.GROUP_ID = 0
            lblGrupa.Text = ""
        ElseIf Menu.SourceControl.Equals(lblNormativ) Then
            m_Artical.NORMATIV_ID = 0
            lblNormativ.Text = ""
        ElseIf Menu.SourceControl.Equals(lblKonto) Then
            m_Artical.KONTO_ID = 0
            lblKonto.Text = ""
        End If
    End Sub

    Private Sub btnCoppy_Click(sender As Object, e As EventArgs) Handles btnCoppy.Click
        Try
            ' Duplication needs the article administration right and an open business year. Either
            ' check failing stops the handler before the form changes.
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            DuplicateArtikal(Me.m_Artical)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' LoadData fills the form from the given article first. The identity fields are blanked only
    ''' afterwards so the reload cannot bring them back. Mode 3 and the "Unos artikla" title put the
    ''' form into new-entry state, and clearing ArticleID, code, barcode, supplier code,
    ''' calculation, ZPC and normative keeps the copy from carrying over the source's identity and
    ''' links. Names, tax and the company links are kept.
    ''' </summary>
    Public Sub DuplicateArtikal(oArtikal As FIN_Artical)
        Try

            Me.LoadData(oArtikal)
            Me.m_mode = 3
            Me.Text = "Unos artikla"
            SetGUI_EditMode()
            Me.lblKalkulacija.Text = ""
            Me.txtBarKod.Text = ""
            Me.txtSifra.Text = ""
            Me.lblNormativ.Text = ""

            m_Artical.KALKULACIJA_ID = 0
            m_Artical.ZPC_ID = 0
            m_Artical.ArticleID = 0
            m_Artical.NORMATIV_ID = 0
            m_Artical.SIFRA = ""
            m_Artical.BAR_KOD = ""
            m_Artical.SIFRA_DOBAVLJACA = ""
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListNormativs_Click(sender As Object, e As EventArgs) Handles btnListNormativs.Click
        Try
            Dim oFrm As New frm_NormativList(True, m_Artical, False)
            Dim dialogRez As DialogResult = oFrm.ShowDialog()
            If dialogRez = Windows.Forms.DialogResult.OK Then
                ' Unlike the company pickers, any OK result is taken without checking the id. The
                ' label shows the normative id as a number, not a name.
                m_Artical.NORMATIV_ID = oFrm.CHOSED_ID
                Me.lblNormativ.Text = oFrm.CHOSED_ID.ToString
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblNormativ_Click(sender As Object, e As EventArgs) Handles lblNormativ.Click
        ShowNormativDetail(m_Artical.NORMATIV_ID)
    End Sub

    Private Sub btnListKonto_Click(sender As Object, e As EventArgs) Handles btnListKonto.Click
        Try
            Dim oFrm As New DRATATO.frm_ITEM_LIST(True, 14, False, 350, 0, 0, False)
            Dim dialogRez As DialogResult = oFrm.ShowDialog()
            If dialogRez = Windows.Forms.DialogResult.OK Then
                ' The account number comes from the chosen item's name and the account id from its
                ' id.
                m_Artical.KONTO_BROJ = oFrm.CHOSED_NAME
                Me.lblKonto.Text = oFrm.CHOSED_NAME
                m_Artical.KONTO_ID = oFrm.CHOSED_ID
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the article's document folder, creating it when missing. Example: base path
    ''' "D:\Docs" and ArticleID 42 give "D:\Docs\42". An empty or nonexistent base path gives "". If
    ''' the article folder cannot be created, the error is shown and "" is returned.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim FOLDER As String = ""
        Try
            If G_Postavke_DB.FIN_ARTICALS_PATH.Trim() <> "" Then
                FOLDER = G_Postavke_DB.FIN_ARTICALS_PATH.Trim()
                If mod_IO_Files.DirectoryExists(G_Postavke_DB.FIN_ARTICALS_PATH.Trim()) = False Then
                    Return ""
                End If
                ' The separator is added only when it is missing. Both "D:\Docs" and "D:\Docs\"
                ' with ArticleID 42 therefore give "D:\Docs\42".
                If Not G_Postavke_DB.FIN_ARTICALS_PATH.Trim().EndsWith("\") Then
                    FOLDER = FOLDER & "\"
                End If
                FOLDER = FOLDER & Me.m_Artical.ArticleID.ToString()
                Dim r As ResultStruct
                If mod_IO_Files.DirectoryExists(FOLDER) = False Then
                    r = mod_IO_Files.CreateDirectory(FOLDER)
                    ' A code of -1 marks a failed create. The message is shown and "" tells the
                    ' caller not to open anything.
                    If r.iCodeID = -1 Then
                        MessageBox.Show(r.sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return ""
                    End If
                End If
                Return FOLDER
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' With an empty base path FOLDER was never assigned, so "" is returned here.
        Return FOLDER
    End Function

    ''' <summary>
    ''' Each call creates a new worker. Because the handlers use Handles on this field, assigning it
    ''' attaches DoWork and RunWorkerCompleted to the new instance before it starts.
    ''' </summary>
    Public Sub CheckFiles()
        Try
            bwFileCount = New System.ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try

            ' The base path is tested here so that a missing setting gets its own message.
            ' GetDocumentPath alone would only return "".
            If G_Postavke_DB.FIN_ARTICALS_PATH.Trim() <> "" Then
                Dim QUERY As String = GetDocumentPath()
                ' An empty result means the folder is not available, and nothing is opened.
                If QUERY <> "" Then
                    Dim oFrm As New frm_Base_DocumentLista(QUERY, True, True, False)
                    oFrm.ShowDialog()
                    oFrm.Dispose()
                    ' The file count is redone after the dialog closes, so the button shows files
                    ' added or deleted there.
                    CheckFiles()
                End If
            Else
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata za artikle.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        ' The count is reset before anything can fail. A missing folder, an empty base path or an
        ' exception therefore all leave 0.
        m_FileCount = 0
        Try
            If G_Postavke_DB.FIN_ARTICALS_PATH.Trim <> "" Then
                Dim sFolder As String
                ' The folder is joined with "/", which Windows path functions accept as a
                ' separator. "D:\Docs" and ArticleID 42 give "D:\Docs/42", the same folder
                ' GetDocumentPath creates.
                sFolder = G_Postavke_DB.FIN_ARTICALS_PATH & "/" & Me.m_Artical.ArticleID.ToString
                If IO.Directory.Exists(sFolder) = True Then
                    ' Files in every subfolder are counted, not only those at the top level. This
                    ' runs on the worker thread and touches no controls.
                    m_FileCount = IO.Directory.GetFiles(sFolder, "*", IO.SearchOption.AllDirectories).Count
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs after DoWork finishes, on the thread that started the worker, so the button can be
    ''' changed here. For example, 3 files give a green image and "Dokumenti (3)", and 0 files give
    ''' a red image and "Dokumenti ".
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            If Me.m_FileCount > 0 Then
                Me.btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                Me.btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString & ")"
            Else
                Me.btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                Me.btnDokumenti.Text = "Dokumenti "
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAmbalaza_Click(sender As Object, e As EventArgs) Handles btnAmbalaza.Click
        Try

            ' Packaging is a database-level option. When it is off, the list is never opened.
            If G_Postavke_DB.FIN_HAVE_AMBALAZA = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oFrm As New frm_ITEM_LIST(False, 20, True, 700, 0, m_Artical.ArticleID, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            oFrm.ShowDialog()
            ' The packaging table is reloaded only if the list reports a change, which saves a
            ' database round trip after a read-only visit.
            If oFrm.ISChanged Then
                GetDocumentsCounts()
            End If
            oFrm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the article's packaging rows through a modal database dialog keyed by ArticleID. On
    ''' success the table replaces dtAmbalaza and the button is refreshed. On failure the dialog's
    ''' error text is shown and the old table stays.
    ''' </summary>
    Public Sub GetDocumentsCounts()
        Try
            Dim oFilter As New BASE_FILTER
            oFilter.ID = Me.m_Artical.ArticleID

            Dim oFrm As New frm_BASE_DB_Get
            oFrm.SetAction(726, oFilter)
            oFrm.ShowDialog()

            If oFrm.isOK = True Then
                m_Artical.dtAmbalaza = CType(oFrm.ResObj, DataTable)
                Me.DisplayDocumentsCountsOnButtons()
            Else
                MessageBox.Show(oFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            oFrm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub DisplayDocumentsCountsOnButtons()
        Try
            Dim iCount As Integer = m_Artical.dtAmbalaza.Rows.Count
            ' Both the row count and the option must hold for the count to be shown. For example,
            ' 2 rows with packaging enabled give a green image and "Ambalaža (2)". If dtAmbalaza
            ' is Nothing, the error is swallowed and the button keeps its previous look.
            If iCount > 0 And G_Postavke_DB.FIN_HAVE_AMBALAZA Then
                btnAmbalaza.Appearance.Image = My.Resources.LGH_GREEN
                btnAmbalaza.Text = "Ambalaža (" & iCount.ToString & ")"
            Else
                btnAmbalaza.Appearance.Image = Nothing
                btnAmbalaza.Text = "Ambalaža"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLokacije_Click(sender As Object, e As EventArgs) Handles btnLokacije.Click
        Try
            ' Opens the location list for this article and reloads nothing afterwards.
            Dim oFrm As New frm_ITEM_LIST(False, 54, True, 550, m_Artical.ArticleID, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            oFrm.ShowDialog()
            oFrm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListKPD_Click(sender As Object, e As EventArgs) Handles btnListKPD.Click
        Try
            ' In mode 2 the button only shows the details of the KPD code typed in the box. In the
            ' other modes it opens the KPD picker.
            If Me.m_mode = 2 Then
                Dim s As String = mod_Functions.KPD_Get_Row_FullDatatable_By_KPD_SIFRA(Me.txtSifraKPD.Text.Trim)
                MessageBox.Show(s, mod_Language.SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim oKPD As KPD_ITEM = mod_Functions.KPD_Get_ITEM()
                ' Only a non-empty code overwrites the box, so cancelling the picker keeps the
                ' current KPD code.
                If oKPD.SIFRA <> "" Then
                    Me.txtSifraKPD.Text = oKPD.SIFRA
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

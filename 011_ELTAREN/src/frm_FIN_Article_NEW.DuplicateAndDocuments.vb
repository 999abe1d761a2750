' Handles the article form's secondary actions: duplicating the loaded article as a new entry,
' picking a norm, account, currency and KPD code through dialog forms, and managing the article's
' image, document folder, packaging and storage lists. Each picker writes its choice both to
' m_Artical and to the matching label or text box, so the object and the screen stay in step. The
' document button is refreshed by a background worker that counts files in the article's folder
' and updates the button once the count completes. The packaging button is refreshed from a list
' read through frm_BASE_DB_Get. The actions button leads either to duplication or to a template,
' which is rendered as a report or copied into the article's document folder and opened.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main
Imports DRATATO.BASE_PrintReport

Partial Public Class frm_FIN_Article_NEW
    Inherits System.Windows.Forms.Form

#Region "BUTTONS DUPLICATE ARTICLE "
    ''' <summary>
    ''' Duplication has two gates: the user needs article administration rights, and the year must
    ''' not be closed. If either fails, a notice is shown and the form is left unchanged.
    ''' btnAkcije_Click calls this with Nothing arguments, which works because sender and e are
    ''' never read.
    ''' </summary>
    Private Sub btnCoppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoppy.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            DuplicateArtikal(Me.m_Artical)
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The source article is reloaded and kept as the starting content. Its identifiers, codes and
    ''' barcode are then blanked so the copy does not point back at the source record.
    ''' </summary>
    Sub DuplicateArtikal(ByVal oArtikal As FIN_Artical)
        Try
            'dohvat iz basa
            Call LoadData(oArtikal)

            ' Mode 3 changes how later actions behave. btnListKPD_Click opens the picker instead
            ' of the description lookup, and btnAkcije_Click ignores template choices, because
            ' both only act when m_mode is 2.
            Me.m_mode = 3
            Me.Text = "Unos artikla"
            Call SetGUI_EditMode()

            '------------------------------------------------------------------------------------------------
            ' MAKNEM DATA
            '------------------------------------------------------------------------------------------------
            Me.lblKalkulacija.Text = ""
            Me.txtBarKod.Text = ""
            Me.txtSifraKPD.Text = ""
            Me.txtSifra.Text = ""
            Me.lblNormativ.Text = ""

            ' KALKULACIJA_ID, ZPC_ID and NORMATIV_ID are zeroed so the copy carries none of the
            ' source's links. ArticleID 0 also means bwFileCount_DoWork would look in the folder
            ' ending "/0" until the copy gets an ID.
            m_Artical.KALKULACIJA_ID = 0
            m_Artical.ZPC_ID = 0
            m_Artical.ArticleID = 0
            m_Artical.NORMATIV_ID = 0
            m_Artical.SIFRA = ""
            m_Artical.BAR_KOD = ""
            m_Artical.SIFRA_DOBAVLJACA = ""

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub btnListNormativs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNormativs.Click
        Try

            ' The norm list is opened with the current article. Only an OK result writes CHOSED_ID
            ' to both NORMATIV_ID and lblNormativ, so cancelling keeps the previous norm.
            Dim oForm As New frm_NormativList(True, m_Artical, False)
            If oForm.ShowDialog() = DialogResult.OK Then
                m_Artical.NORMATIV_ID = oForm.CHOSED_ID
                Me.lblNormativ.Text = oForm.CHOSED_ID.ToString
            End If

            oForm.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblNormativ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNormativ.Click
        ' Shows detail for whatever NORMATIV_ID currently holds, which is 0 right after
        ' duplication.
        ShowNormativDetail(m_Artical.NORMATIV_ID)
    End Sub

    Private Sub btnListKonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListKonto.Click
        Try

            ' On OK, the chosen name goes to KONTO_BROJ and lblKonto, and the chosen ID goes to
            ' KONTO_ID. On cancel, none of the three change.
            Dim oKonto As New DRATATO.frm_ITEM_LIST(True, base_ITEM_LIST_TYPE.FIN_PlanKonta, False, 350, 0, 0, False)
            If oKonto.ShowDialog() = DialogResult.OK Then
                m_Artical.KONTO_BROJ = oKonto.CHOSED_NAME
                Me.lblKonto.Text = oKonto.CHOSED_NAME
                m_Artical.KONTO_ID = oKonto.CHOSED_ID
            End If
            oKonto.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListValute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListValute.Click
        Try

            Dim oValuta As New frm_BASE_ValutaLista_O(True)
            If oValuta.ShowDialog = DialogResult.OK Then
                ' Even with an OK result, nothing is written unless the grid still has an active
                ' row.
                If Not oValuta.grdItems.ActiveRow Is Nothing Then
                    m_Artical.ART_VAL_ID = oValuta.CHOSED_VALUTA_ID
                    m_Artical.ART_VAL_NAME = oValuta.CHOSED_VALUTA_NAME
                    Me.lblValuta.Text = m_Artical.ART_VAL_NAME


                    'prije ovoga smo risali s tecajem 7,5
                    'od sada pa nadalje ova gornja vrijednost ce biti u ovoj valuti
                    'a ispodnja vrijednost uvijek u EUR
                    'ako nema tecaja kod uvoza artikla, tecaj treba biti 1,0
                    If neDobavljacVPC_Start.Value > 0 And oValuta.CHOSED_VALUTA_TECAJ > 0 Then
                        ' Converts the supplier start price into the chosen currency. For example,
                        ' 300 with a rate of 1.5 gives 200. A zero price or zero rate leaves
                        ' nePriceValuta unchanged and never divides by zero.
                        nePriceValuta.Value = neDobavljacVPC_Start.Value / oValuta.CHOSED_VALUTA_TECAJ
                    End If
                End If
            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Written only in bwFileCount_DoWork and read only in bwFileCount_RunWorkerCompleted, which
    ''' runs after DoWork has returned.
    ''' </summary>
    Private m_FileCount As Integer = 0
    Public Sub CheckFiles()
        Try


            ' A new worker is assigned to the WithEvents field on each call, so its Handles
            ' clauses attach to the fresh instance. Calling RunWorkerAsync on a worker that is
            ' still busy would throw instead.
            bwFileCount = New System.ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDokumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokumenti.Click
        Try

            ' The documents root must be configured. If GetDocumentPath returns empty, no list is
            ' opened. After the list closes, CheckFiles recounts so the button reflects any files
            ' added or removed.
            If G_Postavke_DB.FIN_ARTICALS_PATH.Trim <> "" Then
                Dim strPath As String = Me.m_Artical.GetDocumentPath
                If strPath <> "" Then
                    Dim oForm As New frm_Base_DocumentLista(strPath, True, True, False)
                    oForm.ShowDialog()
                    oForm.Dispose()
                    Call CheckFiles()
                End If
            Else
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata za artikle.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
        ' panRedak is made visible only when the company OIB equals one fixed value; otherwise it
        ' keeps its designer state.
        If G_Postavke_DB.COMPANY.OIB = "12345678901" Then Me.panRedak.Visible = True
    End Sub

    ''' <summary>
    ''' This runs on a background thread, so it only sets m_FileCount and must not touch controls.
    ''' It starts from zero, so a missing folder or a swallowed error shows no documents.
    ''' </summary>
    Private Sub bwFileCount_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            m_FileCount = 0

            If G_Postavke_DB.FIN_ARTICALS_PATH.Trim <> "" Then
                Dim strRootDirectoryPath As String
                ' The folder is the root, then "/", then ArticleID. For ArticleID 42 the count is
                ' taken under the root followed by "/42".
                strRootDirectoryPath = G_Postavke_DB.FIN_ARTICALS_PATH & "/" & Me.m_Artical.ArticleID.ToString

                If IO.Directory.Exists(strRootDirectoryPath) Then
                    ' The count includes files in all subfolders.
                    m_FileCount = IO.Directory.GetFiles(strRootDirectoryPath, "*", IO.SearchOption.AllDirectories).Count
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwFileCount_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try

            ' When any file exists, the button gets a green icon and the count in its text, so 3
            ' files gives "Dokumenti (3)". Otherwise it gets a red icon and the plain label with a
            ' trailing space. Errors leave the button as it was.
            If m_FileCount > 0 Then
                Me.btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                Me.btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString & ")"
            Else
                Me.btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                Me.btnDokumenti.Text = "Dokumenti "
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAmbalaza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmbalaza.Click
        Try

            ' Packaging actions require the FIN_HAVE_AMBALAZA setting, which is checked again when
            ' the count is drawn.
            If Not G_Postavke_DB.FIN_HAVE_AMBALAZA Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' The packaging list is opened for this ArticleID. The rows are read again only when
            ' the list reports ISChanged, so closing without edits skips that database read.
            Dim oForm As New frm_ITEM_LIST(False, base_ITEM_LIST_TYPE.FIN_ArticleAmbalaza, True, 700, 0, Me.m_Artical.ArticleID, False, False, Nothing, Nothing, "", False, "", False, False)
            oForm.ShowDialog()
            If oForm.ISChanged Then GetDocumentsCounts()
            oForm.Dispose()


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the article's packaging rows through the frm_BASE_DB_Get dialog, using the ArticleID
    ''' as the filter. On success the result replaces dtAmbalaza and the button is redrawn. On
    ''' failure the worker's error text is shown and the previous dtAmbalaza is kept.
    ''' </summary>
    Sub GetDocumentsCounts()
        Try

            Dim oFilter As New BASE_FILTER
            oFilter.ID = Me.m_Artical.ArticleID


            Dim oDataBase As New frm_BASE_DB_Get
            oDataBase.SetAction(base_DB_TRANSACTION_TYPE.FIN_ArticleAmbalaza_READ_LIST, oFilter)
            oDataBase.ShowDialog()
            If oDataBase.isOK Then
                m_Artical.dtAmbalaza = oDataBase.ResObj
                Call DisplayDocumentsCountsOnButtons()
            Else
                MessageBox.Show(oDataBase.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            oDataBase.Dispose()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Sub DisplayDocumentsCountsOnButtons()
        Try

            Dim oCount As Integer

            ' Both conditions are needed. With 2 rows and the feature on, the button shows a green
            ' icon and "Ambalaža (2)". With the feature off it shows no image and the plain label,
            ' whatever the count. If dtAmbalaza is Nothing, reading Rows throws and the empty
            ' Catch leaves the button untouched.
            oCount = Me.m_Artical.dtAmbalaza.Rows.Count
            If oCount > 0 And G_Postavke_DB.FIN_HAVE_AMBALAZA Then
                Me.btnAmbalaza.Appearance.Image = My.Resources.LGH_GREEN
                Me.btnAmbalaza.Text = "Ambalaža (" & oCount.ToString & ")"
            Else
                Me.btnAmbalaza.Appearance.Image = Nothing
                Me.btnAmbalaza.Text = "Ambalaža"
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub Panel7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pan4.Paint

    End Sub

    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click

    End Sub

    Private Sub btnImageADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageADD.Click
        Try

            If OpenFileDialog_Image.ShowDialog = DialogResult.OK Then
                Dim strFileName As String
                strFileName = OpenFileDialog_Image.FileName

                Dim fiTemp As New IO.FileInfo(strFileName)
                Dim lngFileLeng As Double

                ' The size check is in kilobytes. A 102,400-byte file gives exactly 100 and is
                ' accepted, while 102,401 bytes is over the limit and rejected.
                lngFileLeng = fiTemp.Length / 1024
                If lngFileLeng > 100 Then
                    MessageBox.Show("Nije dopušten odabir slike veće od 100 KB!", "Info")
                    Exit Sub
                End If

                ' Image.FromFile keeps the file locked until it is disposed, so the picture is
                ' copied into a new Bitmap inside Using. The old image is disposed only after the
                ' box already shows the new one.
                Dim imgOld As Image = picART_IMAGE.Image
                Using imgItem As Image = Image.FromFile(strFileName)
                    picART_IMAGE.Image = New Bitmap(imgItem)
                End Using
                If imgOld IsNot Nothing Then imgOld.Dispose()

                ' The bytes stored on the article are read from the file itself, separately from
                ' the bitmap that is displayed.
                m_Artical.ART_IMAGE = DRATATO.mod_Functions.ConvertImageFiletoBytes(strFileName)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnImageDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageDelete.Click
        If MessageBox.Show("Jeste li sigurni da želite brisati sliku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        ' The box falls back to the NO_IMAGE resource, and ART_IMAGE becomes Nothing so the
        ' article holds no image data.
        picART_IMAGE.Image = My.Resources.NO_IMAGE
        m_Artical.ART_IMAGE = Nothing
    End Sub


    Private Sub btnAkcije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAkcije.Click
        Try


            ' The chooser opens with its right edge at the cursor. Option 4 duplicates and option
            ' 99 cancels. LoadPredlosci_DB(4) loads template entries, and a chosen template is
            ' reported through Option_Predlozak_ID.
            Dim oChose As New frm_BASE_ChoseFORM(True)
            oChose.StartPosition = FormStartPosition.Manual
            oChose.Location = New Point(Cursor.Position.X - oChose.Width, Cursor.Position.Y)

            oChose.ADD_OPTION(4, "Dupliciraj artikal", 0)
            oChose.LoadPredlosci_DB(4)

            oChose.ADD_OPTION(99, "Odustani", 0)


            If oChose.ShowDialog = DialogResult.OK Then
                If oChose.OptionChosed = 99 Then Exit Sub

                ' A template choice is tested before option 4 and acts only in mode 2. In any
                ' other mode, including the mode 3 copy, picking a template does nothing.
                If oChose.Option_Predlozak_ID > 0 Then
                    If m_mode = 2 Then

                        Dim ocls As New cls_Predlozak(oChose.Option_Predlozak_ID)
                        Dim strFullPathToSave As String = ""
                        Dim strPathFolder As String = Me.m_Artical.GetDocumentPath

                        ' RDLC templates are filled from the article by frm_Report and printed
                        ' into the article's document folder. This is skipped with a notice when a
                        ' file at the report's DisplayName already exists.
                        If ocls.IS_RDLC Then
                            Dim oReport As New Microsoft.Reporting.WinForms.LocalReport
                            Dim oForm As New frm_Report
                            If oForm.SER_ISPIS_PredlozakArtikal(oReport, Me.m_Artical, ocls.PATH) Then
                                Dim oPrint As New BASE_PrintReport

                                If IO.File.Exists(oReport.DisplayName) Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    oPrint.PrintReport(oReport, 1, strPathFolder, "")
                                End If

                            End If
                        Else

                            Try
                                If strPathFolder <> "" Then
                                    If strPathFolder <> "" Then
                                        Dim oLista As New frm_Base_DocumentLista(strPathFolder, True, True, False)

                                        Dim fs As New IO.FileInfo(ocls.PATH)
                                        Dim strFileNameExt As String = fs.Name
                                        Dim strExtension As String = fs.Extension
                                        Dim strFileNameWithoutExt As String = strFileNameExt.Substring(0, strFileNameExt.Length - strExtension.Length)

                                        ' The target is the article folder plus the template's
                                        ' file name. For example, a template named offer.docx is
                                        ' saved as offer.docx inside that folder.
                                        strFullPathToSave = strPathFolder & "\" & strFileNameExt

                                        ' An existing file is kept: the notice skips the copy below.
                                        If IO.File.Exists(strFullPathToSave) Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Else

                                        Dim oRes As mod_IO_Files.ResultStruct = mod_IO_Files.CopyFile(ocls.PATH, strFullPathToSave)
                                        ' CopyFile signals success with iCodeID 1; any other code
                                        ' shows its sMessage.
                                        If oRes.iCodeID <> 1 Then MessageBox.Show(oRes.sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        End If
                                        oLista.Dispose()
                                    End If

                                    ' Runs whether the file was just copied or already existed, so
                                    ' the user opens the folder's copy either way through the
                                    ' shell's default handler.
                                    If IO.File.Exists(strFullPathToSave) Then
                                        Dim p As New System.Diagnostics.Process()
                                        Dim psi As New System.Diagnostics.ProcessStartInfo(strFullPathToSave)
                                        psi.UseShellExecute = True
                                        psi.WindowStyle = ProcessWindowStyle.Normal
                                        p.StartInfo = psi
                                        p.Start()
                                        p.Dispose()
                                    End If

                                Else
                                    ' With no document folder, the user is offered the system
                                    ' administration form to configure one.
                                    If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        Dim oForm As New frm_Admin_SYSTEM_SERVIS
                                        oForm.RefreshData()
                                        oForm.ShowDialog()
                                        oForm.Dispose()
                                    End If
                                End If

                            Catch ex As Exception
                                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try

                        End If
                    End If

                ElseIf oChose.OptionChosed = 4 Then
                    ' Reuses the button handler so the same rights check and closed-year check
                    ' apply to duplication from this menu.
                    btnCoppy_Click(Nothing, Nothing)

                End If
            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnLokacije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLokacije.Click
        Try

            ' The storage list receives ArticleID in its fifth argument, whereas the packaging
            ' list above passes it in the sixth.
            Dim oForm As New frm_ITEM_LIST(False, base_ITEM_LIST_TYPE.FIN_ArtiacleStorage, True, 550, Me.m_Artical.ArticleID, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            oForm.ShowDialog()
            oForm.Dispose()


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListKPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListKPD.Click
        Try
            ' In mode 2, the button shows the stored description row for the typed KPD code. In
            ' other modes it opens a picker, and only a non-empty SIFRA overwrites txtSifraKPD, so
            ' cancelling keeps the current code.
            If Me.m_mode = 2 Then

                Dim strDex As String = KPD_Get_Row_FullDatatable_By_KPD_SIFRA(Me.txtSifraKPD.Text.Trim)
                MessageBox.Show(strDex, SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

                Dim oItem As KPD_ITEM = KPD_Get_ITEM()
                If oItem.SIFRA <> "" Then
                    Me.txtSifraKPD.Text = oItem.SIFRA
                End If

            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

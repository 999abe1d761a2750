' Edits a contact record held in m_Contact and runs the actions offered from the contact form:
' clearing linked user or company, capturing a photo, showing a copyable text summary, opening the
' contact's document folder, generating documents from templates, queuing an SMS and opening a
' chat link. Document-related handlers all resolve the folder through m_Contact.GetDocumentPath.
' After a dialog can add files there, they call CheckFiles, which counts the files on a background
' worker into m_FileCount and then updates the caption and icon of btnDokumenti. Several actions
' are blocked or enabled depending on whether m_mode equals 2.
Partial Public Class frm_BASE_Contact_FOOL
    Inherits System.Windows.Forms.Form

    Public IsChanged As Boolean = False

    Private m_ListBussID As New List(Of Integer)

    ''' <summary>
    ''' One context menu is shared by lblUserAssign and lblCompany. SourceControl tells which label
    ''' opened it, so only that link (ID and displayed text) is cleared. The cast of Owner assumes
    ''' the item sits directly on a ContextMenuStrip.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PonistiToolStripMenuItem.Click
        ' Clearing is refused while the form is in mode 2.
        If m_mode = 2 Then
            Exit Sub
        End If
        Dim Item = CType(sender, ToolStripMenuItem)
        Dim Menu = CType(Item.Owner, ContextMenuStrip)
        If Menu.SourceControl.Equals(Me.lblUserAssign) Then
            Me.m_Contact.USER_ASSIGNED_ID = Nothing
            Me.lblUserAssign.Text = ""
        ElseIf Menu.SourceControl.Equals(Me.lblCompany) Then
            Me.m_Contact.CompanyID = Nothing
            Me.lblCompany.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Stored from the constructor argument bCloseAfterInsert.
    ''' </summary>
    Private m_CLOSE_AVTER_INSERT As Boolean = False

    ''' <summary>
    ''' Stores the captured picture both in the picture box and, as JPEG-encoded bytes, in
    ''' m_Contact.Image. Only an OK result with a non-null image changes anything; a cancelled
    ''' capture leaves the current photo intact.
    ''' </summary>
    Private Sub btnImageCapture_Click(sender As Object, e As EventArgs) Handles btnImageCapture.Click
        Try
            Dim frmInst = New frm_BASE_CAMERA_Capture()

            Dim dlgResult = frmInst.ShowDialog
            ' And (not AndAlso) evaluates both sides, which is harmless here because frmInst is
            ' never null.
            If dlgResult = Windows.Forms.DialogResult.OK And frmInst.m_iMAGE IsNot Nothing Then
                Me.PictureBoxMAIN.Image = frmInst.m_iMAGE
                Dim ms = New System.IO.MemoryStream()

                ' Re-encoding to JPEG means m_Contact.Image always holds JPEG bytes, whatever
                ' format the capture form produced.
                Me.PictureBoxMAIN.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                m_Contact.Image = ms.ToArray
            End If
            frmInst.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Written by bwFileCount_DoWork on the worker thread and read by
    ''' bwFileCount_RunWorkerCompleted; it is not reset before a count, so a missing folder keeps
    ''' the previous value.
    ''' </summary>
    Private m_FileCount As Integer = 0

    Public Sub New(Optional ByVal bCloseAfterInsert As Boolean = False)
        ' This call is required by the designer.
        InitializeComponent()
        m_CLOSE_AVTER_INSERT = bCloseAfterInsert
        ' LoadControls runs after InitializeComponent so the designer-created controls already
        ' exist when it fills them.
        LoadControls()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub lblTitle_TextChanged(sender As Object, e As EventArgs) Handles lblTitle.TextChanged
        ' Font sizing is reapplied on every title change, so long titles are adjusted as soon as
        ' they are set.
        SET_GUI_LABEL_FONT_SIZE(sender)
    End Sub

    ''' <summary>
    ''' Builds a multi-line summary of the contact and shows it in a text dialog for copying. Each
    ''' optional line is added only when its field is non-blank after trimming.
    ''' </summary>
    Private Sub btnDetail_Copy_Click(sender As Object, e As EventArgs) Handles btnDetail_Copy.Click

        Dim sPrint As String = ""
        Try
            ' Trim after every append removes the leading newline when the string is still empty;
            ' e.g. FIRST_NAME "Ana" and FamilyName "Kovač" give "Ana Kovač" with no blank first
            ' line.
            sPrint = (sPrint + vbNewLine + Me.m_Contact.FIRST_NAME + " " + Me.m_Contact.FamilyName).Trim
            If Me.m_Contact.CompanyName.Trim <> "" Then sPrint = (sPrint + vbNewLine + "Firma: " + Me.m_Contact.CompanyName).Trim
            If Me.m_Contact.PersonRole.Trim <> "" Then sPrint = (sPrint + vbNewLine + "Pozicija: " + Me.m_Contact.PersonRole).Trim
            ' ZIP and Town share one line; if only Town is set, the leading space is trimmed away,
            ' giving e.g. "Zagreb".
            If Me.m_Contact.Town.Trim <> "" Or Me.m_Contact.ZIP.Trim <> "" Then sPrint = (sPrint + vbNewLine + Me.m_Contact.ZIP + " " + Me.m_Contact.Town).Trim
            If Me.m_Contact.OIB.Trim <> "" Then sPrint = (sPrint + vbNewLine + "OIB: " + Me.m_Contact.OIB).Trim
            If Me.m_Contact.PhoneMobile.Trim <> "" Then sPrint = (sPrint + vbNewLine + "Broj mobitela: " + Me.m_Contact.PhoneMobile).Trim
            If Me.m_Contact.PhoneWork.Trim <> "" Then sPrint = (sPrint + vbNewLine + "Telefon - posao: " + Me.m_Contact.PhoneWork).Trim
            If Me.m_Contact.PhoneHome.Trim <> "" Then sPrint = (sPrint + vbNewLine + "Telefon - kućni: " + Me.m_Contact.PhoneHome).Trim
            If Me.m_Contact.Email.Trim <> "" Then sPrint = (sPrint + vbNewLine + "e - Mail 1: " + Me.m_Contact.Email).Trim
            If Me.m_Contact.EmailAlternative.Trim <> "" Then sPrint = (sPrint + vbNewLine + "e - Mail 2: " + Me.m_Contact.EmailAlternative).Trim
        Catch ex As Exception

        End Try
        Dim frm = New frm_HELP_EditTxt_ORIG(sPrint, True, "Detalji kontakta", 500, False, True, False)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub UltraButton1_Click(sender As Object, e As EventArgs)
        Try
            ' Permission is checked before raising the CRM event for this contact.
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            G_BASE_EVENTS.CONTACT_CRM_TRIGER(Me.m_Contact)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the document list for the contact's folder, then recounts files because the user may
    ''' have added or removed some there. An empty path means no storage folder is configured, which
    ''' is reported instead.
    ''' </summary>
    Private Sub btnDocuments_Click(sender As Object, e As EventArgs)
        Try
            Try
                Dim sPath As String
                sPath = Me.m_Contact.GetDocumentPath

                If sPath <> "" Then
                    Dim frmInst = New frm_Base_DocumentLista(sPath, True, True, False)

                    frmInst.ShowDialog()
                    frmInst.Dispose()
                    CheckFiles()
                Else
                    MessageBox.Show("Nije postavljena staza za spremanje dokumenata.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A new BackgroundWorker is created and wired on each call, so repeated calls each run their
    ''' own count; completion is handled on the UI thread by RunWorkerCompleted.
    ''' </summary>
    Sub CheckFiles()
        Try
            bwFileCount = New System.ComponentModel.BackgroundWorker
            AddHandler bwFileCount.DoWork, AddressOf bwFileCount_DoWork
            AddHandler bwFileCount.RunWorkerCompleted, AddressOf bwFileCount_RunWorkerCompleted
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Counts every file in the document folder, including subfolders. Failures such as access
    ''' errors are swallowed and leave m_FileCount unchanged.
    ''' </summary>
    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            Dim sPath As String = ""
            sPath = Me.m_Contact.GetDocumentPath

            If sPath <> "" Then

                If IO.Directory.Exists(sPath) Then

                    m_FileCount = IO.Directory.GetFiles(sPath, "*", IO.SearchOption.AllDirectories).Count

                End If

            End If


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' With a count above 0, e.g. 3, the button shows "Dokumenti (3)" with the green icon;
    ''' otherwise it shows the red icon and no number.
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try

            If m_FileCount > 0 Then
                Me.btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                Me.btnDokumenti.Text = "Dokumenti (" + m_FileCount.ToString + ")"
            Else
                Me.btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                Me.btnDokumenti.Text = "Dokumenti "
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows a small option picker next to the cursor. It offers SMS sending (option 2), templates
    ''' loaded by LoadPredlosci_DB(9) and cancel (option 99), then runs the chosen action. Both
    ''' template and SMS actions require m_mode to be 2.
    ''' </summary>
    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        Try
            Using frmInst = New frm_BASE_ChoseFORM(True)
            frmInst.StartPosition = FormStartPosition.Manual
            ' Subtracting the form width places its right edge at the cursor.
            frmInst.Location = New System.Drawing.Point(Cursor.Position.X - frmInst.Width, Cursor.Position.Y)
            frmInst.ADD_OPTION(2, "Slanje SMS-a", 0)

            frmInst.LoadPredlosci_DB(9)
            frmInst.ADD_OPTION(99, "Odustani", 0)
            Dim dlgResult = frmInst.ShowDialog()


            If dlgResult = Windows.Forms.DialogResult.OK Then

                ' Option 99 exits early; leaving through Exit Sub still disposes frmInst because
                ' of the Using block.
                If frmInst.OptionChosed = 99 Then
                    Exit Sub
                ElseIf frmInst.Option_Predlozak_ID > 0 Then
                    If m_mode = 2 Then
                        Dim cOBJ1 As New DRATATO.cls_Predlozak(frmInst.Option_Predlozak_ID)

                        Dim oFilter1 = New BASE_FILTER
                        oFilter1.TIP_ID = cOBJ1.EVID_TYPE_ID
                        Dim sFileFinal As String = ""

                        Dim sDirPath = Me.m_Contact.GetDocumentPath

                        ' RDLC templates are rendered as a report for this contact; other
                        ' templates are treated as files copied into the contact's document
                        ' folder.
                        If cOBJ1.IS_RDLC = True Then
                            Dim frm = New frm_BASE_Report
                            Dim oReport = frm.rptViewer.LocalReport

                            ' ISPIS_Predlozak_KONTAKT returning False means the report could not
                            ' be prepared, so the form is just disposed.
                            If frm.ISPIS_Predlozak_KONTAKT(oReport, Me.m_Contact, cOBJ1) Then
                                ' With PRE_SAVE, the report is first exported to the document
                                ' folder under its DisplayName with a .pdf extension. An existing
                                ' file of that name blocks the export and the preview.
                                If cOBJ1.PRE_SAVE Then
                                    If IO.File.Exists(sDirPath + "\" + oReport.DisplayName + ".pdf") Then
                                        MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        frm.Dispose()
                                    Else
                                        Dim cPrint = New BASE_PrintReport
                                        cPrint.PrintReport(oReport, 0, sDirPath, "")
                                        frm.ShowDialog()
                                        frm.Dispose()
                                        CheckFiles()
                                    End If
                                Else
                                    frm.ShowDialog()
                                    frm.Dispose()
                                    CheckFiles()
                                End If

                            Else
                                frm.Dispose()
                            End If
                        Else
                            Try

                                ' The template file is copied under its own file name, e.g. PATH
                                ' ending in "Ugovor.docx" becomes sDirPath + "\Ugovor.docx".
                                If sDirPath <> "" Then
                                    If sDirPath <> "" Then
                                        Dim frmDoc = New frm_Base_DocumentLista(sDirPath, True, True, False)


                                        Dim fInfo As New IO.FileInfo(cOBJ1.PATH)

                                        Dim sFileName = fInfo.Name
                                        Dim sExtens = fInfo.Extension
                                        Dim sFileRenamed = sFileName.Substring(0, sFileName.Length - sExtens.Length)
                                        sFileFinal = sDirPath + "\" + sFileName
                                        If IO.File.Exists(sFileFinal) Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        End If
                                        '''copy to new location
                                        Dim oResult As ResultStruct = CopyFile(cOBJ1.PATH, sFileFinal)
                                        If oResult.iCodeID <> 1 Then
                                            MessageBox.Show(oResult.sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        End If

                                    End If
                                    ' The copied file is opened with its associated application
                                    ' through the shell, but only if it actually exists in the
                                    ' folder.
                                    If IO.File.Exists(sFileFinal) Then
                                        Dim PView As New Process
                                        Dim startinfo As ProcessStartInfo = _
                                            New ProcessStartInfo(sFileFinal)
                                        startinfo.UseShellExecute = True
                                        startinfo.WindowStyle = ProcessWindowStyle.Normal
                                        PView.StartInfo = startinfo
                                        PView.Start()

                                    End If
                                Else
                                    ' An empty document path leads to an offer to open system
                                    ' administration, where the path can be set.
                                    If MessageBox.Show("Nije postavljena staza za spremanje naloga." + vbNewLine + "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        Dim frmA = New frm_Admin_SYSTEM_BASE()
                                        frmA.RefreshData()
                                        frmA.ShowDialog()
                                        frmA.Dispose()
                                    End If

                                End If
                            Catch ex As Exception
                                MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                ElseIf frmInst.OptionChosed = 2 Then
                    If m_mode = 2 Then
                        ' SMS is queued only when the SET_SMS_ACTIVATED setting is on; a SEND_SMS
                        ' result of True triggers the confirmation.
                        If G_Postavke_DB.SET_SMS_ACTIVATED Then
                            If m_Contact.SEND_SMS() = True Then
                                MessageBox.Show(mod_Language.SetControlStatic("SMS je dodan u listu za slanje!", "SMS_SEND", False) + vbNewLine + "", mod_Language.SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            MessageBox.Show("Nedostupna opcija!" + vbNewLine, mod_Language.SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If


                    End If

                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first valid mobile number returned by GetValidMobiles for txtMob is used; with
    ''' none, nothing happens.
    ''' </summary>
    Private Sub btnWhatsApp_Click(sender As Object, e As EventArgs)
        Try
            Dim collValidMobs = mod_SMS.GetValidMobiles(Me.txtMob.Text, True, False)
            If collValidMobs.Count > 0 Then

                ' The dictionary key of the first entry is taken as the number to put into the
                ' chat link.
                Dim sLink As String = "https://wa.me/" + collValidMobs.Keys(0)

                StartProces(sLink)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

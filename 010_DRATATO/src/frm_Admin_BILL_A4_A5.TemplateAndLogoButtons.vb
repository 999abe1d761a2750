' Lets the user set up bill printing. Four buttons pick template file paths, store each in a
' G_Postavke_LOCAL setting and show it on a matching label. A context menu on those labels copies
' or clears their text. Other handlers choose the header colour, load or remove the company logo
' in m_Postavke, enable or disable the contact-printing check boxes, enter editing via SetMode(1),
' or close the form. m_mode is shared state: when it is 2, clearing labels and enabling contact
' options are blocked.
Partial Public Class frm_Admin_BILL_A4_A5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A path is stored only when the dialog returns OK and the path has at most 100 characters.
    ''' For example, a 101-character path shows the warning and leaves both the setting and the
    ''' label unchanged. The setting and the label are written together, so the label always shows
    ''' the stored MP path.
    ''' </summary>
    Private Sub btnTemplateMP_Click(sender As Object, e As EventArgs) Handles btnTemplateMP.Click
        Try
            Dim FileBrowser As New OpenFileDialog
            If FileBrowser.ShowDialog() = DialogResult.OK Then
                ' Length counts the whole path, folders included, not just the file name.
                If FileBrowser.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                G_Postavke_LOCAL.TEMPLATE_BILL_MP = FileBrowser.FileName
                lblTemplateBill_MP.Text = FileBrowser.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same rule and flow as the MP template, but for TEMPLATE_BILL_VP and its label.
    ''' </summary>
    Private Sub btnTemplateVP_Click(sender As Object, e As EventArgs) Handles btnTemplateVP.Click
        Try
            Dim FileBrowser As New OpenFileDialog
            If FileBrowser.ShowDialog() = DialogResult.OK Then
                If FileBrowser.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                G_Postavke_LOCAL.TEMPLATE_BILL_VP = FileBrowser.FileName
                lblTemplateBill_VP.Text = FileBrowser.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The menu item's Owner is the ContextMenuStrip, and its SourceControl is the control that was
    ''' right-clicked. That lets one handler copy text from whichever label opened the menu. Passing
    ''' False means the clipboard data is not kept after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim item As ToolStripMenuItem = sender
            Dim sourceControl As ContextMenuStrip = item.Owner
            Clipboard.SetDataObject(sourceControl.SourceControl.Text, False)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        ' When m_mode is 2, the clear command does nothing.
        If m_mode = 2 Then Exit Sub


        Dim item As ToolStripMenuItem = sender
        Dim sourceControl As ContextMenuStrip = item.Owner

        ' Only the label text is blanked here; the matching G_Postavke_LOCAL path is not changed.
        ' A source control other than these four labels is ignored.
        If sourceControl.SourceControl.Equals(lblTemplateBill_MP) Then
            lblTemplateBill_MP.Text = ""
        ElseIf sourceControl.SourceControl.Equals(lblTemplateBill_VP) Then
            lblTemplateBill_VP.Text = ""
        ElseIf sourceControl.SourceControl.Equals(lblTEMPLATE_AVANS) Then
            lblTEMPLATE_AVANS.Text = ""
        ElseIf sourceControl.SourceControl.Equals(lblTemplateBill_VP_EUR) Then
            lblTemplateBill_VP_EUR.Text = ""
        End If

    End Sub

    Private Sub cbFIN_ALLOW_PRINT_CONTACT_BILL_CheckedChanged(sender As Object, e As EventArgs) Handles cbFIN_ALLOW_PRINT_CONTACT_BILL.CheckedChanged

        Try
            ' The OIB and phone boxes become clickable only when the parent box is ticked and
            ' m_mode is not 2. Otherwise they are unticked and AutoCheck is turned off, so a user
            ' click cannot tick them.
            If cbFIN_ALLOW_PRINT_CONTACT_BILL.Checked And Not m_mode = 2 Then
                cb_FIN_PRINT_CONTACT_OIB.AutoCheck = True
                cb_FIN_PRINT_CONTACT_PHONE.AutoCheck = True


            Else

                cb_FIN_PRINT_CONTACT_OIB.Checked = False
                cb_FIN_PRINT_CONTACT_PHONE.Checked = False

                cb_FIN_PRINT_CONTACT_OIB.AutoCheck = False
                cb_FIN_PRINT_CONTACT_PHONE.AutoCheck = False

            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Same 100-character rule, writing TEMPLATE_AVANS.
    ''' </summary>
    Private Sub btnTEMPLATE_AVANS_Click(sender As Object, e As EventArgs) Handles btnTEMPLATE_AVANS.Click
        Try
            Dim FileBrowser As New OpenFileDialog
            If FileBrowser.ShowDialog() = DialogResult.OK Then
                If FileBrowser.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                G_Postavke_LOCAL.TEMPLATE_AVANS = FileBrowser.FileName
                lblTEMPLATE_AVANS.Text = FileBrowser.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same 100-character rule, writing TEMPLATE_BILL_VP_EUR.
    ''' </summary>
    Private Sub btnTemplateVP_EUR_Click(sender As Object, e As EventArgs) Handles btnTemplateVP_EUR.Click
        Try
            Dim FileBrowser As New OpenFileDialog
            If FileBrowser.ShowDialog() = DialogResult.OK Then
                If FileBrowser.FileName.Length > 100 Then
                    MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                G_Postavke_LOCAL.TEMPLATE_BILL_VP_EUR = FileBrowser.FileName
                lblTemplateBill_VP_EUR.Text = FileBrowser.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        SetMode(1)
    End Sub

    ''' <summary>
    ''' The header colour chosen here is kept in m_COLL_ZAGLAVLJE and shown on its label.
    ''' </summary>
    Private Sub btnColorDialogOK_Click(sender As Object, e As EventArgs) Handles btnColorDialogOK.Click
        Try
            If ColorDialog1.ShowDialog() = DialogResult.OK Then
                ' The colour is stored as a 32-bit ARGB integer. For example, opaque white
                ' (FF,FF,FF,FF) gives -1.
                m_COLL_ZAGLAVLJE = ColorDialog1.Color.ToArgb
                lblColorZaglavlje.BackColor = ColorDialog1.Color
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnImageADD_Click(sender As Object, e As EventArgs) Handles btnImageADD.Click
        Try
            If OpenFileDialog_Image.ShowDialog = DialogResult.OK Then
                ' The picture box shows the file, while COMPANY_LOGO holds its bytes. If either
                ' step throws, the message box appears. If loading the image fails, COMPANY_LOGO
                ' keeps its previous value.
                PictureBoxMAIN.Image = Image.FromFile(OpenFileDialog_Image.FileName)
                m_Postavke.COMPANY_LOGO = ConvertImageFiletoBytes(OpenFileDialog_Image.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnImageDelete_Click(sender As Object, e As EventArgs) Handles btnImageDelete.Click
        Try
            ' The NO_IMAGE resource is only for display. COMPANY_LOGO is set to Nothing, so no
            ' logo bytes remain in m_Postavke.
            PictureBoxMAIN.Image = My.Resources.NO_IMAGE
            m_Postavke.COMPANY_LOGO = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class

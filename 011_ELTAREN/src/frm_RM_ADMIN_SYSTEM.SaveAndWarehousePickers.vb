' Event handlers for the system-settings admin form, driven by m_mode, where 1 means editing and 2
' means viewing. Edit switches a viewing admin into editing. Cancel asks before dropping back to
' viewing and reloading. Save validates, then passes m_Postavke to a modal database dialog. Picker
' buttons open modal lists or file and folder dialogs, and write the chosen value into both the
' m_Postavke setting and its display label. A shared context menu copies a label's text at any
' time, and clears a label and its setting only outside viewing mode.
Imports DRATATO.mod_Global
Imports Infragistics2.Win.UltraWinTabControl
Imports System.Data.SqlClient
Imports DRATATO.Mod_Main
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel


Partial Public Class frm_RM_ADMIN_SYSTEM
    Inherits System.Windows.Forms.Form

    ' Korisnik klikne reset
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Only acts while editing; in mode 2, or when the user answers Cancel, the click does
        ' nothing. On OK, m_mode is assigned directly rather than through SetMode, and LoadData
        ' then runs.
        Try
            If m_mode = 1 Then
                If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    ' prebaci u mode 2 
                    m_mode = 2

                    ' Load data
                    LoadData()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            ' Editing can only start from viewing mode, and only for an admin; other users get a
            ' message and stay in mode 2.
            If m_mode = 2 Then
                If (Not G_Korisnik_Logged.IsAdmin) Then
                    MessageBox.Show("Korisnik nema ovlasti za izmjenu!" & vbNewLine & " Za mjenjanje parametara sistema obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Klikne button edit, set mod u 1
                SetMode(1)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Nothing is sent to the database unless ValidateFields returns True.
            If ValidateFields() Then
                'Za svaki slucaj
                SetData()

                ' frm_BASE_DB_Get carries out the operation passed to SetAction while shown
                ' modally. The outcome is read afterwards from isOK, or from m_bw_ErrMess on
                ' failure.
                Dim frmGet = New frm_BASE_DB_Get()
                frmGet.SetAction(DB_OPERATION_AS.ADMIN_SYSTEM_SAVE, m_Postavke)
                frmGet.ShowDialog()
                If frmGet.isOK Then
                    MessageBox.Show("Podaci uspješno pohranjeni!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Setting DialogResult closes this modal form; the value Cancel is used even
                    ' after a successful save.
                    DialogResult = Windows.Forms.DialogResult.Cancel
                Else
                    MessageBox.Show(frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                frmGet.Dispose()

            End If
        Catch ex As Exception
            ' Exceptions here appear as a plain information box rather than through
            ' SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#Region "SELLOWNER"
    Private Sub btnListSkladistaRobno_Click(sender As Object, e As EventArgs) Handles btnListSkladistaRobno.Click
        Try
            ' Picker pattern shared by the warehouse buttons below: the list opens modally with
            ' (True, 3), and a value is taken only on OK with an active row. CHOSED_ID goes into
            ' the setting and CHOSED_NAME into the label, so closing the list or choosing nothing
            ' leaves both unchanged.
            Dim frm = New frm_RM_SkladisteLista(True, 3)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.grdItems.ActiveRow IsNot Nothing Then

                m_Postavke.DEFAULT_SKL_ID_ROBNO = frm.CHOSED_ID
                lblDefaultVELEPRODAJA.Text = frm.CHOSED_NAME

            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ' Konstruktor
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ' Desni klik na control i postavljanje na prazno
    Private Sub CancelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        ' Clearing is blocked in viewing mode. SourceControl tells which label opened the menu.
        ' The first match resets its setting to 0 or an empty string and blanks its label, then
        ' exits; any other control is left alone.
        If m_mode <> 2 Then
            Dim toolStrip As ToolStripMenuItem = sender
            Dim contextMenuStrip As ContextMenuStrip = toolStrip.Owner


            ' This label shows the setting DEFAULT_SKL_ID_ROBNO, despite the different name.
            If contextMenuStrip.SourceControl.Equals(Me.lblDefaultVELEPRODAJA) Then
                m_Postavke.DEFAULT_SKL_ID_ROBNO = 0
                lblDefaultVELEPRODAJA.Text = ""
                Exit Sub
            End If

            If contextMenuStrip.SourceControl.Equals(Me.lblStatus_ND) Then
                ' Only the ID and the label text are reset here.
                m_Postavke.STATUS_ID_ND = 0

                Me.lblStatus_ND.Text = ""

                Exit Sub
            End If

            If contextMenuStrip.SourceControl.Equals(Me.lblTemplateNarDob) Then
                m_Postavke.TEMPLATE_PATH_NARUDZBA_DOBAVLJACA = ""
                Me.lblTemplateNarDob.Text = ""

                Exit Sub
            End If
            If contextMenuStrip.SourceControl.Equals(Me.lblSER_SKLAD_ID_GOTOVI_PROIZVODI) Then
                m_Postavke.SER_SKLAD_ID_GOTOVI_PROIZVODI = 0

                Me.lblSER_SKLAD_ID_GOTOVI_PROIZVODI.Text = ""

                Exit Sub
            End If
            If contextMenuStrip.SourceControl.Equals(Me.lblSER_SKLAD_ID_KOMISIJA) Then
                m_Postavke.SER_SKLAD_ID_KOMISIJA = 0

                Me.lblSER_SKLAD_ID_KOMISIJA.Text = ""

                Exit Sub
            End If
            If contextMenuStrip.SourceControl.Equals(Me.lblSER_SKLAD_ID_REPRO_MATERIAL) Then
                m_Postavke.SER_SKLAD_ID_REPRO_MATERIAL = 0

                Me.lblSER_SKLAD_ID_REPRO_MATERIAL.Text = ""

                Exit Sub
            End If

            If contextMenuStrip.SourceControl.Equals(Me.lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA) Then
                m_Postavke.SER_SKLAD_ID_TRANZIT_PROIZVODNJA = 0

                Me.lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA.Text = ""

                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnListFactureStatus_Click(sender As Object, e As EventArgs) Handles btnListFactureStatus.Click
        Try
            ' Status picker: the ID and name come from the SOS_ID and SOS_NAZIV cells of the
            ' active row. A failed CInt or CStr conversion ends in the Catch below, leaving the
            ' earlier values in place.
            Dim frm = New frm_FIN_SellerOrderStatusLista(True, False)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.grdItems.ActiveRow IsNot Nothing Then

                m_Postavke.STATUS_ID_ND = CInt(GetValue(frm.grdItems.ActiveRow, "SOS_ID"))
                m_Postavke.STATUS_ND = CStr(GetValue(frm.grdItems.ActiveRow, "SOS_NAZIV"))
                Me.lblStatus_ND.Text = m_Postavke.STATUS_ND

            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub btnTemplateNarDob_Click(sender As Object, e As EventArgs) Handles btnTemplateNarDob.Click
        Try
            ' Any exception in this handler is swallowed without a message.
            Try
                Dim openFileDialog1 As New OpenFileDialog()
                If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


                    ' Paths longer than 100 characters are refused and the setting keeps its old
                    ' value. For example, a 101-character path is rejected, while a 100-character
                    ' path is stored.
                    If openFileDialog1.FileName.Length > 100 Then
                        MessageBox.Show("Maksimalna duljina staze je 100 znakova!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        m_Postavke.TEMPLATE_PATH_NARUDZBA_DOBAVLJACA = openFileDialog1.FileName
                        Me.lblTemplateNarDob.Text = openFileDialog1.FileName
                    End If
                Else
                    ' Cancelling the dialog leaves the template path and label unchanged.
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListSER_SKLAD_ID_GOTOVI_PROIZVODI_Click(sender As Object, e As EventArgs) Handles btnListSER_SKLAD_ID_GOTOVI_PROIZVODI.Click
        Try
            ' Same picker pattern; the choice goes into SER_SKLAD_ID_GOTOVI_PROIZVODI.
            Dim frm = New frm_RM_SkladisteLista(True, 3)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.grdItems.ActiveRow IsNot Nothing Then
                m_Postavke.SER_SKLAD_ID_GOTOVI_PROIZVODI = frm.CHOSED_ID
                lblSER_SKLAD_ID_GOTOVI_PROIZVODI.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListSER_SKLAD_ID_REPRO_MATERIAL_Click(sender As Object, e As EventArgs) Handles btnListSER_SKLAD_ID_REPRO_MATERIAL.Click
        Try
            ' Same picker pattern; the choice goes into SER_SKLAD_ID_REPRO_MATERIAL.
            Dim frm = New frm_RM_SkladisteLista(True, 3)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.grdItems.ActiveRow IsNot Nothing Then
                m_Postavke.SER_SKLAD_ID_REPRO_MATERIAL = frm.CHOSED_ID
                lblSER_SKLAD_ID_REPRO_MATERIAL.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA_Click(sender As Object, e As EventArgs) Handles btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA.Click
        Try
            ' Same picker pattern; the choice goes into SER_SKLAD_ID_TRANZIT_PROIZVODNJA.
            Dim frm = New frm_RM_SkladisteLista(True, 3)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.grdItems.ActiveRow IsNot Nothing Then
                m_Postavke.SER_SKLAD_ID_TRANZIT_PROIZVODNJA = frm.CHOSED_ID
                lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListSER_SKLAD_ID_KOMISIJA_Click(sender As Object, e As EventArgs) Handles btnListSER_SKLAD_ID_KOMISIJA.Click
        Try
            ' Same picker pattern; the choice goes into SER_SKLAD_ID_KOMISIJA.
            Dim frm = New frm_RM_SkladisteLista(True, 3)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.grdItems.ActiveRow IsNot Nothing Then
                m_Postavke.SER_SKLAD_ID_KOMISIJA = frm.CHOSED_ID
                lblSER_SKLAD_ID_KOMISIJA.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub KopirajToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            ' Unlike clearing, copying works in every mode, because it does not check m_mode.
            Dim toolStrip As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim contextMenuStrip As ContextMenuStrip = toolStrip.Owner

            ' Copies the Text of whichever control opened the menu. Passing False to SetDataObject
            ' means the text is not kept on the clipboard after the application exits, and any
            ' clipboard error is ignored.
            Dim txt As String = contextMenuStrip.SourceControl.Text
            Clipboard.SetDataObject(txt, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSP_DOCUMENT_PATH_Click(sender As Object, e As EventArgs) Handles btnSP_DOCUMENT_PATH.Click
        Try
            ' A folder, not a file, is chosen here, and unlike the template path no length limit
            ' is checked before storing it in SP_DOCUMENT_PATH.
            Dim openFileDialog1 As New FolderBrowserDialog()
            If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_Postavke.SP_DOCUMENT_PATH = openFileDialog1.SelectedPath
                Me.lblSP_DOCUMENT_PATH.Text = m_Postavke.SP_DOCUMENT_PATH
            Else
                Exit Sub
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class

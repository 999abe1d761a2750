' Save copies the editing controls into m_Postavke and stores them through frm_BASE_DB_Get action
' 12. The local contact and rabat-template flags are written to the config file only after that
' database call reports success, and only when m_Postavke_Local exists. Cancel drops all edits by
' reading the settings again, pointing m_Postavke at the fresh G_Postavke_DB and refilling the
' controls. Both paths end in SetMode(2), which the other handlers treat as the read-only state.
Partial Public Class frm_Admin_BILL_A4_A5

    ''' <summary>
    ''' Writes the controls back to the database settings (frm_BASE_DB_Get action 12) and the local
    ''' print flags to the local settings file, then shows the saved values read-only.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            With m_Postavke
                .COMPANY_DATA_B1 = txtCompanyHeader.Text
                .COMPANY_DATA_B2 = txtCompanyFooter.Text
                .BILL_DESCRIPTION = txtFIN_BILL_DESCRIPTION.Text
                .FIN_BILL_DESCRIPTION_EUR = txtFIN_BILL_DESCRIPTION_EUR.Text
                .FIN_PRINT_LOGO = cbLogoPrint.Checked
                .FIN_PRINT_BARCODE = cbBarkodPrint.Checked
                .FIN_ALLOW_PRINT_CONTACT_BILL = cbFIN_ALLOW_PRINT_CONTACT_BILL.Checked
                .FIN_BILL_PRINT_BILL_TYPE = cbFIN_BILL_PRINT_BILL_TYPE.Checked
                .FIN_BILL_PRINT_BILL_LOCATION = cbFIN_BILL_PRINT_BILL_LOCATION.Checked
                .FIN_SHOW_ON_BILL_BARCOD = cb_FIN_SHOW_ON_BILL_BARCOD.Checked
                .FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA = cb_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA.Checked
                .FIN_PODRUZNICA_PRINT = cbFIN_PODRUZNICA_PRINT.Checked
                ' CInt rounds the Decimal value of the numeric box to an Integer, so a fractional
                ' entry would be stored rounded.
                .FIN_DESC_FONT_SIZE = CInt(numFIN_DESC_FONT_SIZE.Value)
                .BOJA_ZAGLAVLJA = m_COLL_ZAGLAVLJE
            End With
            Dim fDB As New frm_BASE_DB_Get
            fDB.SetAction(12, m_Postavke)
            fDB.ShowDialog()
            Dim bOK As Boolean = fDB.isOK
            If Not bOK Then MessageBox.Show(fDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fDB.Dispose()
            ' The dialog is disposed before this exit, so a failed database save leaves the local
            ' file unwritten and the form still in edit mode, and the user can retry.
            If Not bOK Then Exit Sub
            ' With no local settings object, the local flags are skipped without a message, but
            ' the form still switches to mode 2.
            If Not m_Postavke_Local Is Nothing Then
                m_Postavke_Local.FIN_PRINT_CONTACT_OIB = cb_FIN_PRINT_CONTACT_OIB.Checked
                m_Postavke_Local.FIN_PRINT_CONTACT_PHONE = cb_FIN_PRINT_CONTACT_PHONE.Checked
                m_Postavke_Local.FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL = cb_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL.Checked
                modFile_SaveObject_Serialized(m_Postavke_Local, G_ApplicationPath & G_ConfigFile)
            End If
            SetMode(2)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Drops the edits: the settings are read again from the database.</summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LoadPostavkeDB()
        ' LoadPostavkeDB must run first, so that G_Postavke_DB holds the settings just read before
        ' m_Postavke is pointed at it and the controls are refilled.
        m_Postavke = G_Postavke_DB
        LoadData()
        SetMode(2)
    End Sub

End Class

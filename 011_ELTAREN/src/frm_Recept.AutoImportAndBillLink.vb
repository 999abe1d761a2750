' Fills this receipt form from two sources: a chosen bill of the same order, or a receipt read
' from another database whose connection string comes from a picker dialog. Auto-import runs as a
' chain: pick a connection, pick a receipt there, load its header and item tables, then rebuild
' the item grid. Each imported item code is looked up again in the local database before its row
' is added. Prices are rescaled and totals recomputed, and Recalculate_Recept runs once at the
' end. The bill link is kept in m_Recept.BILL_ID, which lblBill also uses to open the bill's
' detail.
Imports System.Data.SqlClient
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.mod_Finance
Imports ELTAREN.mod_Functions

Partial Public Class frm_Recept
    Inherits System.Windows.Forms.Form

    Private Sub btnRacuni_Click_1(sender As Object, e As EventArgs) Handles btnRacuni.Click
        Try
            Dim DATA_ACCESS_FINANCE As New DAL_DB_FINANCE(G_ConString)
            Dim dtData As DataTable
            dtData = DATA_ACCESS_FINANCE.BILLS_Get_By_SO_ID(m_Recept.SO_ID)
            Dim dtvFiltered As New DataView(dtData)
            ' Bills with BL_BT_ID 2 or 5 are hidden from the picker, so only the other bill types
            ' of this order can be linked.
            dtvFiltered.RowFilter = "NOT BL_BT_ID =2 AND NOT BL_BT_ID =5 "

            Dim frm As New frm_ITEM_LIST(True, 41, False, 500, 0, 0, False, False, dtvFiltered, Nothing, "", False, "", False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only a confirmed choice overwrites the link; cancelling keeps the previous
                ' BILL_ID and label text.
                m_Recept.BILL_ID = frm.CHOSED_ID
                lblBill.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SplitContainer1_Panel2_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer1.Paint

    End Sub

    Private Sub lblBill_Click(sender As Object, e As EventArgs) Handles lblBill.Click
        ' Opens whatever bill ID is currently stored, including one set by the picker above.
        ShowBillDetail(m_Recept.BILL_ID)
    End Sub

    Private Sub btnAutoImport_Click(sender As Object, e As EventArgs) Handles btnAutoImport.Click
        Try
            Dim frm As New DRATATO.frm_ITEM_LIST(True, 13, False, 600, 0, 0, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim m_Connection_String As String
                ' The description column of the chosen row serves as the connection string for the
                ' source database used in every later step.
                m_Connection_String = frm.CHOSED_OPIS

                ' The receipt picker is sized to 80% of this form's width and lists receipts
                ' through the chosen connection.
                Dim frmRx As New frm_ITEM_LIST_FIND(True, 59, False, CInt(Me.Width * 0.8), 0, m_Connection_String)
                If frmRx.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Dim f As New BASE_FILTER
                    f.ID = frmRx.CHOSED_ID

                    ' Reads from the source database; table 0 holds the receipt header and table 1
                    ' its items.
                    Dim DATA_ACCESS_FINANCE As New DAL_DB_FINANCE(m_Connection_String)
                    Dim dsData As DataSet = DATA_ACCESS_FINANCE.RECEPT_GetByID(frmRx.CHOSED_ID)
                    If dsData.Tables(0).Rows.Count > 0 Then
                        Dim m_CONTACT_ID As Guid = CType(GetValue(dsData.Tables(0).Rows(0), "RCPT_CONTACT_ID"), Guid)
                        Dim m_Contact As BASE_Contact
                        ' A contact is loaded only when the header carries a non-default ID;
                        ' otherwise the current contact stays unchanged.
                        If Not (m_CONTACT_ID = Nothing) Then
                            m_Contact = New BASE_Contact(m_CONTACT_ID)
                            lblContact.Text = m_Contact.GetContactFoolName()
                            m_Recept.CONTACT_ID = m_Contact.Contact_ID
                        End If

                        dtDATUM_NARUDZBE_POMAGALA.Value = CheckDate(CDate(GetValue(dsData.Tables(0).Rows(0), "RCPT_DATUM_NARUDZBE_POMAGALA")))
                        dtDATUM_IZDAVANJA_POMAGALA.Value = CheckDate(CDate(GetValue(dsData.Tables(0).Rows(0), "RCPT_DATUM_IZDAVANJA_POMAGALA")))
                        txtEU_ISKAZNICA_BROJ.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_EU_ISKAZNICA_BROJ"))
                        txtNapomena.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_NAPOMENA"))
                        txtPOTVRDA_BROJ.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_POTVRDA_BROJ"))
                        txtKATEGORIJA.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_KATEGORIJA"))
                        txtMATICNI_BROJ_OSIURANIKA.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_MATICNI_BROJ_OSIURANIKA"))
                        txtBROJ_DOPUNSKOG_OSIGURANJA.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_BROJ_DOPUNSKOG_OSIGURANJA"))
                        txtAKTIVNOST_DOPUNSKO.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_AKTIVNOST_DOPUNSKO"))
                        txtAKTIVNOST_OSNOVNO.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_AKTIVNOST_OSNOVNO"))
                        txtIDENTIFIKACIJA_OSIGURANIKA_1.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_IDENTIFIKACIJA_OSIGURANIKA_1"))
                        txtIDENTIFIKACIJA_OSIGURANIKA_2.Text = CStr(GetValue(dsData.Tables(0).Rows(0), "RCPT_IDENTIFIKACIJA_OSIGURANIKA_2"))
                        lblIspostava.Text = GetStringValue(dsData.Tables(0).Rows(0), "ISPOSTAVA_NAZIV")
                        cbOslobodjenje.Checked = CBool(GetValue(dsData.Tables(0).Rows(0), "RCPT_IS_FREE"))

                        ' Item lookups go to the local database, so codes from the source must
                        ' also exist here.
                        Dim DATA_ACCESS_criminal As New DAL_DB_FINANCE(G_ConString)


                        ' Existing grid rows are cleared, so an import replaces the current items
                        ' instead of adding to them.
                        m_dtDataSource.Rows.Clear()
                        Dim sSifra As String
                        Dim dt As DataTable

                        For Item As Integer = 0 To dsData.Tables(1).Rows.Count - 1
                            ' Each item has its own error handler, so one failing row shows a
                            ' message and the loop goes on with the next.
                            Try
                                'TABLE STAVKE
                                sSifra = CStr(GetValue(dsData.Tables(1).Rows(Item), "PMG_SIFRA"))
                                dt = DATA_ACCESS_criminal.RECEPT_POMAGALA_GetBySifra(sSifra)
                                ' An unknown code is reported and skipped, which leaves the
                                ' imported receipt with fewer items than the source.
                                If dt.Rows.Count = 0 Then
                                    MessageBox.Show("Nepostojeća šifra '" + sSifra + "'!!!", SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    Dim dr As DataRow
                                    dr = m_dtDataSource.Rows.Add()
                                    ' Imported rows are added with ID 0, and their code, ID and
                                    ' name come from the local catalogue, not the source.
                                    dr("ID") = 0
                                    dr("POMAGALO_SIFRA") = GetValue(dt.Rows(0), "PMG_SIFRA")
                                    dr("POMAGALO_ID") = GetValue(dt.Rows(0), "PMG_ID")
                                    dr("POMAGALO_NAZIV") = GetValue(dt.Rows(0), "PMG_NAZIV")
                                    dr("KOLICINA") = GetValue(dsData.Tables(1).Rows(Item), "RS_KOLICINA")
                                    Dim lMPC As Double = CDbl(GetValue(dsData.Tables(1).Rows(Item), "RS_MPC"))
                                    dr("TAX_VALUE") = GetValue(dsData.Tables(1).Rows(Item), "TAX_VALUE")
                                    dr("TAX_ID") = GetValue(dsData.Tables(1).Rows(Item), "RS_TAX_ID")
                                    ' The source retail price is divided by 7.5345 and rounded to
                                    ' cents: 75.345 becomes 10.00.
                                    dr("MPC") = Math.Round(lMPC / 7.5345, 2)
                                    ' The net price is taken back out of the tax-inclusive MPC to
                                    ' 4 decimals: 10.00 with TAX_VALUE 25 gives 10 / 1.25 =
                                    ' 8.0000.
                                    dr("VPC") = Math.Round(dr("MPC") / (1 + dr("TAX_VALUE") / 100), 4)
                                    ' The line total rounds net times quantity to cents, then adds
                                    ' tax and rounds again: 8.0000 × 3 = 24.00, then 24.00 × 1.25
                                    ' = 30.00.
                                    dr("MPC_TOTAL") = Math.Round(Math.Round(dr("VPC") * dr("KOLICINA"), 2) * (1 + dr("TAX_VALUE") / 100), 2)

                                    dr("DELETED") = False
                                    dr("DELETE") = "BRIŠI"
                                End If
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        Next
                        ' Runs once after all rows are added, so the form's totals reflect the
                        ' whole imported list.
                        Recalculate_Recept()
                    End If
                End If
                ' The receipt picker is disposed whether or not a receipt was chosen; the outer
                ' picker is disposed after it.
                frmRx.Dispose()
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnRecalculate_Click(sender As Object, e As EventArgs) Handles btnRecalculate.Click
        Recalculate_Recept()
    End Sub

    Private Sub pan1_Paint(sender As Object, e As PaintEventArgs) Handles pan1.Paint

    End Sub

    Private Sub btnRacuni_Click(sender As Object, e As EventArgs)
        Try
            ' Users without the bill-administration right get a message, and the handler exits
            ' before doing anything else.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs)
        Try
            Dim frm As New frm_GRID_SETTINGS(False)
            ' The grid appearance is reapplied only when the settings dialog is confirmed.
            If frm.ShowDialog() = DialogResult.OK Then SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

' Manages the line items and attached files of an incoming bill form. Adding, editing and deleting
' items go through a dialog after an edit check, then the grid reloads and the touched row is
' reselected. A status label compares the summed item values with the bill's receipt totals when a
' warehouse document is linked. A new bill can be prefilled from another bill or from a warehouse
' receipt. Files go in a folder per bill under a configured root, and a background worker counts
' them to set the button's image and text.
Imports System.IO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.mod_IO_Files
Partial Public Class frm_FIN_UlazniRacun
    Inherits System.Windows.Forms.Form

#Region "Read"

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            ' Each item action first passes the current bill to CanEdit_ULAZNI_BILLS and stops
            ' when it returns False.
            If mod_Functions.CanEdit_ULAZNI_BILLS(m_Bill, True) = False Then
                Return
            End If
            Dim oForm As New frm_FIN_UlazniRacinStavka_ITEM
            oForm.SetMode(DRATATO.enumMode.Add_New)
            oForm.M_URA_ID = m_Bill.ID
            oForm.ShowDialog()
            ' Refresh and reselection run only if the dialog reports a change. The new item's ID
            ' is read from oForm.m_Imput before Dispose and matched against the URA_ID column.
            If oForm.ISChanged Then
                ISChanged = True
                RefreshData()
                DRATATO.mod_Functions.GridRowSelect(grdStavke, oForm.m_Imput.ID, "URA_ID")
            End If
            oForm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SET_USKLADJENO_LABEL()
        Try

            ' Per row, only VPC is summed when FIN_IS_IN_PDV is set; otherwise VPC, TAX and
            ' TAX_USKL are added. For example, a row with VPC 100, TAX 25 and TAX_USKL 0.01 adds
            ' 100 in the first case and 125.01 in the second.
            Dim SUM_TOTAL_ITEM As Double = 0
            For i As Integer = 0 To grdStavke.Rows.Count - 1
                If G_Postavke_DB.FIN_IS_IN_PDV Then
                    SUM_TOTAL_ITEM += GetValue(grdStavke.Rows(i), "URA_STAVKA_VPC")
                Else
                    SUM_TOTAL_ITEM = SUM_TOTAL_ITEM + GetValue(grdStavke.Rows(i), "URA_STAVKA_VPC") + GetValue(grdStavke.Rows(i), "URA_STAVKA_TAX") + GetValue(grdStavke.Rows(i), "URA_STAVKA_TAX_USKL") ' Sa pdv-om
                End If
            Next

            ' Both sides of the comparison are rounded to 2 decimals, so 125.004 and 125.00 count
            ' as equal.
            SUM_TOTAL_ITEM = RoundDecimal(SUM_TOTAL_ITEM, 2)

            ' With no linked warehouse document (SKL_DOC_ID 0) the label is hidden. Otherwise the
            ' item total is compared with PRM_TOTAL_FOR_BILL + PRM_TOTAL_PN.
            If m_Bill.SKL_DOC_ID = 0 Then
                lblStatus.Visible = False
            ElseIf SUM_TOTAL_ITEM = RoundDecimal(m_Bill.PRM_TOTAL_FOR_BILL + m_Bill.PRM_TOTAL_PN, 2) Then
                lblStatus.Visible = True
                lblStatus.ForeColor = Color.Green
                lblStatus.Text = "USKLAĐENO"
            Else
                lblStatus.Visible = True
                lblStatus.ForeColor = Color.Red
                ' The difference is expected minus items, so it is positive when the items fall
                ' short. For example, expected 200 and items 180 show "(20)".
                lblStatus.Text = "NEUSKLAĐENO  (" & DoubleToString(m_Bill.PRM_TOTAL_FOR_BILL + m_Bill.PRM_TOTAL_PN - SUM_TOTAL_ITEM) & ")"
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If mod_Functions.CanEdit_ULAZNI_BILLS(m_Bill, True) = False Then
                Return
            End If
            Dim URA_ID As Integer
            If grdStavke.ActiveRow IsNot Nothing Then
                ' Nothing happens without an active row. RefreshData reloads the grid before
                ' GridRowSelect, so the row lookup runs against the reloaded rows.
                URA_ID = GetValue(grdStavke.ActiveRow, "URA_ID")
                If ShowUlazniRacinStavkaDetail(URA_ID) Then
                    RefreshData()
                    ISChanged = True
                    DRATATO.mod_Functions.GridRowSelect(grdStavke, URA_ID, "URA_ID")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If mod_Functions.CanEdit_ULAZNI_BILLS(m_Bill, True) = False Then
                Return
            End If
            Dim URA_ID As Integer
            If grdStavke.ActiveRow IsNot Nothing Then
                ' Any answer other than Yes aborts before the ID is read.
                If MessageBox.Show("Jeste li sigurni da želite brisati stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Return
                End If
                URA_ID = GetValue(grdStavke.ActiveRow, "URA_ID")
                ' After the item is deleted no row is reselected, since that row no longer exists
                ' after the refresh.
                Dim oItem As New FIN_UlazniRacunArticalItem(URA_ID)
                oItem.Delete()
                ISChanged = True
                RefreshData()
            End If

        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnCoppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoppy.Click
        Try
            ' The edit check receives False here, unlike the item actions. The current bill then
            ' serves as the template for a new one.
            If mod_Functions.CanEdit_ULAZNI_BILLS(m_Bill, False) = False Then
                Return
            End If
            LoadTemplateBillUlazni(m_Bill)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadTemplateBillUlazni(ByVal oBillUlazni As FIN_UlazniRacun)
        Try
            ' SetMode runs before any field is filled, so all values below are written after the
            ' form enters add mode.
            m_Bill_Template = oBillUlazni
            SetMode(DRATATO.enumMode.Add_New)
            dtDateValuta.Value = m_Bill_Template.DATE_VALUTA
            dtDateDelivered.Value = m_Bill_Template.DATE_DELIVERED
            dtDateDocument.Value = m_Bill_Template.DATE_DOCUMENT
            txtDescription.Text = m_Bill_Template.DESCRIPTION
            txtPartnerNumber.Text = m_Bill_Template.PARTNER_BROJ
            ' Only header IDs, dates, text and display labels are copied from the template;
            ' lblOtvoreno is cleared.
            m_Bill.COMPANY_ID = m_Bill_Template.COMPANY_ID
            m_Bill.CONTACT_ID = m_Bill_Template.CONTACT_ID
            m_Bill.PAYMENT_TYPE_ID = m_Bill_Template.PAYMENT_TYPE_ID
            m_Bill.BILL_VRSTA_ID = m_Bill_Template.BILL_VRSTA_ID
            m_Bill.PROFITNI_CENTAR_ID = m_Bill_Template.PROFITNI_CENTAR_ID

            lblProfitniCentar.Text = m_Bill_Template.PROFITNI_CENTAR
            lblContact.Text = m_Bill_Template.CONTACT_NAME
            lblCompany.Text = m_Bill_Template.COMPANY_NAME
            lblBillType.Text = m_Bill_Template.BILL_VRSTA
            lblPaymentType.Text = m_Bill_Template.PAYMENT_TYPE
            lblOtvoreno.Text = ""

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub LoadPrimka(oSkladDoc As RM_Document)
        Try
            ' The delivered, document and due dates start from the partner document date, and the
            ' booking date comes from the warehouse document date.
            m_SkladDoc = oSkladDoc
            SetMode(DRATATO.enumMode.Add_New)
            dtDateDelivered.Value = m_SkladDoc.DATE_PARTNER_DOCUMENT
            dtDateDocument.Value = m_SkladDoc.DATE_PARTNER_DOCUMENT
            dtDateValuta.Value = m_SkladDoc.DATE_PARTNER_DOCUMENT
            dtDateKnjizenja.Value = m_SkladDoc.DATE_DOCUMENT
            txtDescription.Text = m_SkladDoc.DESCRIPTION
            txtPartnerNumber.Text = m_SkladDoc.PARTNER_DOCUMENT_NAZIV
            m_Bill.COMPANY_ID = m_SkladDoc.COMPANY_ID
            m_Bill.CONTACT_ID = m_SkladDoc.CONTACT_ID
            lblContact.Text = m_SkladDoc.CONTACT_NAME
            lblCompany.Text = m_SkladDoc.COMPANY_NAME
            lblOtvoreno.Text = ""
            ' Setting SKL_DOC_ID is what lets SET_USKLADJENO_LABEL show the matched or unmatched
            ' status.
            m_Bill.SKL_DOC_ID = m_SkladDoc.DOC_ZAGLAVLJE_ID
            lblSklDoc.Text = m_SkladDoc.DOC_ZAGLAVLJE_LABEL

            ' The first header row must exist, or an exception stops the method before the numeric
            ' inputs are hidden.
            Dim COMP_ODGODA_PLACANJA As Integer = GetValue(m_SkladDoc.dtZaglavlje.Rows(0), "COMP_ODGODA_PLACANJA")

            ' This overwrites the due date set above with the partner date plus the delay in days.
            ' For example, the 1st plus 30 gives the 31st.
            dtDateValuta.Value = m_SkladDoc.DATE_PARTNER_DOCUMENT.AddDays(COMP_ODGODA_PLACANJA)

            nePRM_NABAVA.Visible = False
            nePRM_ZAV_TROS.Visible = False
            nePRM_ZAV_TROS_NO_BILL.Visible = False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblSklDoc_Click(sender As Object, e As EventArgs) Handles lblSklDoc.Click
        Try
            ' The detail view opens only for a positive document ID.
            If m_Bill.SKL_DOC_ID > 0 Then
                mod_Functions.Show_RM_DocumentDetail(m_Bill.SKL_DOC_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lblSN_Label_Click(sender As Object, e As EventArgs) Handles lblSN_Label.Click

        ' SN_ID is passed as is, with no check and no Try.
        mod_Functions.ShowServisniNalogDetail(m_Bill.SN_ID)

    End Sub
    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            ' A blank root path blocks the document list with a message.
            If G_Postavke_DB.FIN_URA_PATH.Trim = "" Then
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The file count is refreshed only after the document list dialog closes, since
                ' files may have been added or removed there.
                Dim sFilePath As String = GetDocumentPath()
                If sFilePath <> "" Then
                    Dim oFRM As New DRATATO.frm_Base_DocumentLista(sFilePath)
                    oFRM.ShowDialog()
                    CheckFiles()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Function GetDocumentPath() As String
        ' A blank root falls through to the final Return with "". A missing root returns "".
        Dim sPath As String = ""
        Try
            If G_Postavke_DB.FIN_URA_PATH.Trim <> "" Then
                sPath = G_Postavke_DB.FIN_URA_PATH.Trim
                If DirectoryExists(G_Postavke_DB.FIN_URA_PATH.Trim) = False Then
                    Return ""
                End If
                ' A trailing backslash is added only if missing. For example, root "D:\Docs" and
                ' bill 57 give "D:\Docs\57".
                If G_Postavke_DB.FIN_URA_PATH.Trim.EndsWith("\") = False Then
                    sPath &= "\"
                End If
                sPath &= m_Bill.ID.ToString
                If DirectoryExists(sPath) = False Then
                    Dim oResult As ResultStruct = CreateDirectory(sPath)
                    ' An iCodeID of -1 from CreateDirectory returns "", so callers skip the
                    ' document dialog.
                    If oResult.iCodeID = -1 Then
                        Return ""
                    End If
                End If
                Return sPath
            End If

        Catch ex As Exception
            ' After an exception the method returns whatever sPath held at that point.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return sPath
    End Function
    Public Sub CheckFiles()
        Try
            ' A new worker is created on each call. The Handles clauses rebind the DoWork and
            ' RunWorkerCompleted handlers whenever the field is assigned.
            bwFileCount = New System.ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            If G_Postavke_DB.FIN_URA_PATH.Trim <> "" Then
                ' This path joins the untrimmed root and the bill ID with "/". The count includes
                ' files in subfolders.
                Dim sPath As String = G_Postavke_DB.FIN_URA_PATH & "/" & m_Bill.ID.ToString
                If IO.Directory.Exists(sPath) = True Then
                    ' m_FileCount is set only when the folder exists; otherwise it keeps its
                    ' previous value.
                    m_FileCount = IO.Directory.GetFiles(sPath, "*", System.IO.SearchOption.AllDirectories).Count
                End If
            End If
        Catch ex As Exception
            'Ne javlja se na grešku ako je nesto nije predhvaceno
        End Try
    End Sub
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' RunWorkerCompleted runs on the UI thread, so the button can be updated here. A
            ' positive count shows the green image with the count; otherwise it shows the red
            ' image and plain text.
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString & ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = "Dokumenti "
            End If
        Catch ex As Exception
            'Ne javlja se na grešku ako je nesto nije predhvaceno
        End Try
    End Sub

#End Region ' Read

End Class

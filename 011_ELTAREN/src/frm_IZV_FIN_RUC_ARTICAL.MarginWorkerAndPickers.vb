' Fills in purchase cost and RUC columns for every row of M_DT_RES on the bwWORK background
' worker, then shows and closes a progress window and updates the result grid. The rest of the
' form's handlers let the user fill m_Filter through picker dialogs, print, export or pick rows
' from that table. Work goes row by row: DoWork reads each row's filter keys, asks DAL_DB_FINANCE
' for a price, writes the computed columns back into the same row, and passes the row index to
' ProgressChanged. RunWorkerCompleted then closes _FRM_PROGRESS. Checkbox handlers open their
' pickers only once m_FORM_LOADED is set.
Imports Infragistics.Win.UltraWinCalcManager.FormulaElements
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports DRATATO

Partial Public Class frm_IZV_FIN_RUC_ARTICAL
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs on the worker thread and writes straight into M_DT_RES rows. The grid's data therefore
	''' changes while the worker runs, and only this worker's callbacks touch the UI.
	''' </summary>
	Private Sub bwWORK_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
		Try
			Dim x As Integer
			Dim DAL_FINANCE As New DAL_DB_FINANCE(G_ConString)
			Dim DAL_NORMATIV As New DAL_DB_NORMATIV(G_ConString)
			Dim dt As DataTable
			Dim price_nabave As Double
			Dim price_kalk As Double
			Dim price_vpc As Double
			Dim price_marza As Double
			Dim price_fakt As Double
			Dim prc_mpc As Double
			Dim qty As Double
			Dim is_usluga As Boolean
			' One filter object serves every row. ARTIKL_ID, SKLADISTE_ID, DateFrom, DateTo,
			' BILL_ID and NORMATIV_ID are all reassigned at the top of each pass, so the normativ
			' branch's changes to SKLADISTE_ID and DateTo do not carry into the next row.
			Dim BF As New BASE_FILTER
			For x = 0 To M_DT_RES.Rows.Count - 1
				Try
					' Cancellation is checked once per row, before the row is touched. Rows
					' already processed keep their new values, and later rows keep whatever they
					' held before.
					If bwWORK.CancellationPending Then Exit For
					BF.ARTIKL_ID = GetValue(M_DT_RES.Rows(x), "ART_ID")
					BF.SKLADISTE_ID = GetValue(M_DT_RES.Rows(x), "BL_SKLADISTE_ID")
					BF.DateFrom = GetValue(M_DT_RES.Rows(x), "BL_DATE_DOCUMENT")
					BF.DateTo = BF.DateFrom
					BF.BILL_ID = GetValue(M_DT_RES.Rows(x), "BL_ID")
					BF.NORMATIV_ID = GetValue(M_DT_RES.Rows(x), "ART_NORMATIV_ID")
					prc_mpc = GetValue(M_DT_RES.Rows(x), "BA_MPC_WITH_DISCOUNT")
					price_fakt = GetValue(M_DT_RES.Rows(x), "BA_PN")
					price_marza = GetValue(M_DT_RES.Rows(x), "BA_PP_MARZA_NABAVNA_CIJENA")
					price_kalk = GetValue(M_DT_RES.Rows(x), "TAX_VALUE")
					qty = GetValue(M_DT_RES.Rows(x), "BA_COUNT")
					is_usluga = GetValue(M_DT_RES.Rows(x), "ART_IS_USLUGA")
					' This branch applies only in the normativi_art_ruc option and only to
					' articles that have a normativ. All other rows take the plain price lookup in
					' the Else branch.
					If m_Filter.CHOSED_OPTION = e_fin_izv_chosed_option.normativi_art_ruc And BF.NORMATIV_ID > 0 Then
						' In this branch the row's own warehouse is replaced by the repro-material
						' warehouse from G_RM_POSTAVKE. The range runs from the bill date to the
						' filter's end date, or to the present when no end date is set.
						BF.SKLADISTE_ID = G_RM_POSTAVKE.SER_SKLAD_ID_REPRO_MATERIAL
						If m_Filter.DateTo = Nothing Then
							BF.DateTo = Now
						Else
							BF.DateTo = m_Filter.DateTo
						End If
						dt = DAL_FINANCE.FIN_ARTICAL_PRICE_BY_NORMATIV(BF)
						' Only the first returned row is read. An empty result throws, and the
						' per-row Catch below reports it and moves on to the next row.
						price_nabave = GetValue(dt.Rows(0), "PRICE_NABAVA")
						price_vpc = GetValue(dt.Rows(0), "PRICE_NABAVA") * qty
						M_DT_RES.Rows(x).Item("PRICE_NABAVA") = price_nabave
						M_DT_RES.Rows(x).Item("NABAVNI_IZNOS") = price_vpc
						' For a service row, the cost goes into the USLUGE columns and the ROBA
						' columns are zeroed; for goods it is the other way round. Each RUC column
						' is the matching VPC_PRICE column minus NABAVNI_IZNOS. In this branch the
						' values are stored unrounded.
						If is_usluga Then
							M_DT_RES.Rows(x).Item("VPC_NABAVA_ARTIKLI_USLUGE") = price_vpc
							M_DT_RES.Rows(x).Item("VPC_NABAVA_ARTIKLI_ROBA") = 0
							M_DT_RES.Rows(x).Item("RUC_ARTIKLI_USLUGE") = M_DT_RES.Rows(x).Item("VPC_PRICE_ARTIKLI_USLUGE") - M_DT_RES.Rows(x).Item("NABAVNI_IZNOS")
							M_DT_RES.Rows(x).Item("RUC_ARTIKLI_ROBA") = 0
						Else
							M_DT_RES.Rows(x).Item("VPC_NABAVA_ARTIKLI_ROBA") = price_vpc
							M_DT_RES.Rows(x).Item("VPC_NABAVA_ARTIKLI_USLUGE") = 0
							M_DT_RES.Rows(x).Item("RUC_ARTIKLI_USLUGE") = 0
							M_DT_RES.Rows(x).Item("RUC_ARTIKLI_ROBA") = M_DT_RES.Rows(x).Item("VPC_PRICE_ARTIKLI_ROBA") - M_DT_RES.Rows(x).Item("NABAVNI_IZNOS")
						End If
					Else
						' Plain case: the price is looked up for this bill, article and warehouse
						' on the bill date alone, because DateTo equals DateFrom.
						dt = DAL_FINANCE.FIN_ARTICAL_PRICES(BF)
						price_nabave = GetValue(dt.Rows(0), "PRICE_NABAVA")
						' Worked example: PRICE_NABAVA 2.5 and BA_COUNT 4 give NABAVNI_IZNOS 10.
						' If VPC_PRICE_ARTIKLI_ROBA is 13.456, RUC_ARTIKLI_ROBA becomes
						' Math.Round(3.456, 2) = 3.46. NABAVNI_IZNOS itself is stored unrounded.
						price_vpc = price_nabave * qty
						M_DT_RES.Rows(x).Item("PRICE_NABAVA") = price_nabave
						M_DT_RES.Rows(x).Item("NABAVNI_IZNOS") = price_vpc
						If is_usluga Then
							M_DT_RES.Rows(x).Item("VPC_NABAVA_ARTIKLI_USLUGE") = Math.Round(price_vpc, 2)
							M_DT_RES.Rows(x).Item("VPC_NABAVA_ARTIKLI_ROBA") = 0
							M_DT_RES.Rows(x).Item("RUC_ARTIKLI_USLUGE") = Math.Round(M_DT_RES.Rows(x).Item("VPC_PRICE_ARTIKLI_USLUGE") - M_DT_RES.Rows(x).Item("NABAVNI_IZNOS"), 2)
							M_DT_RES.Rows(x).Item("RUC_ARTIKLI_ROBA") = 0
						Else
							M_DT_RES.Rows(x).Item("VPC_NABAVA_ARTIKLI_ROBA") = Math.Round(price_vpc, 2)
							M_DT_RES.Rows(x).Item("VPC_NABAVA_ARTIKLI_USLUGE") = 0
							M_DT_RES.Rows(x).Item("RUC_ARTIKLI_USLUGE") = 0
							M_DT_RES.Rows(x).Item("RUC_ARTIKLI_ROBA") = Math.Round(M_DT_RES.Rows(x).Item("VPC_PRICE_ARTIKLI_ROBA") - M_DT_RES.Rows(x).Item("NABAVNI_IZNOS"), 2)
						End If
					End If
					' RUC_TOTAL is worked out in both branches from PRODAJNI_VPC minus the
					' unrounded cost. With PRODAJNI_VPC 12.345 and cost 10 it stores 2.35
					' (Math.Round rounds the exact midpoint 2.345 to even).
					Dim prodajni_vpc As Double = GetValue(M_DT_RES.Rows(x), "PRODAJNI_VPC")
					M_DT_RES.Rows(x).Item("RUC_TOTAL") = Math.Round(prodajni_vpc - price_vpc, 2)
					' The percentage argument is always 0; the row index travels as UserState, and
					' ProgressChanged passes it on to the progress window.
					bwWORK.ReportProgress(0, x)
				Catch ex As Exception
					' Invoke is synchronous, so the worker waits for the message call to return on
					' the UI thread before it continues with the next row.
					Me.Invoke(New Action(Of String)(AddressOf Mod_Main.SHOW_EXCEPTION_MESSAGE), ex.Message)
				End Try
			Next
		Catch ex As Exception
		End Try
	End Sub
	Private Sub bwWORK_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
		' Under Mono a worker reports to the program's first window thread, also when this form runs on
		' a module's thread of its own (the launcher's): it is handed on to this form's thread.
		If InvokeRequired Then BeginInvoke(New System.ComponentModel.ProgressChangedEventHandler(AddressOf bwWORK_ProgressChanged), sender, e) : Exit Sub
		Try
			' The progress window may already be gone, for example when completion has closed it,
			' so it is checked before each update.
			If _FRM_PROGRESS IsNot Nothing Then
				If Not _FRM_PROGRESS.IsDisposed Then
					_FRM_PROGRESS.SetProgres(e.UserState, 0)
				End If
			End If
		Catch ex As Exception

		End Try
	End Sub
	Private Sub bwWORK_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
		If InvokeRequired Then BeginInvoke(New System.ComponentModel.RunWorkerCompletedEventHandler(AddressOf bwWORK_RunWorkerCompleted), sender, e) : Exit Sub
		'RESULT..
		Try
			' The remaining steps run only while the progress window still exists. The item count
			' below is updated either way.
			If Not _FRM_PROGRESS.IsDisposed Then
				' Closed from a timer's tick: Mono runs a handed-on call inside its modal loop's wait, and a close
				' made there is seen only at the loop's next message (a mouse move); a tick is such a message.
				Dim oProgress As frm_HELP_PROGRES = _FRM_PROGRESS
				Dim oTimer As New Timer With {.Interval = 10}
				AddHandler oTimer.Tick, Sub()
											' The timer is disposed in its first tick, so the
											' close runs once.
											oTimer.Dispose()
											oProgress.Close()
										End Sub
				oTimer.Start()
				lblResult.Text = m_FilterIspis
				Me.ActiveControl = grdItems
			End If
			' Counts rows that pass the grid's filters, leaving out group-by header rows.
			grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString

		Catch ex As Exception

		End Try
	End Sub

	Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Report choice. Whatever the result, the report form is disposed once the choice has been
	''' handled, and a report is shown only when its fill method returns True.
	''' </summary>
	Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
		Try
			Dim FC As frm_BASE_ChoseFORM
			FC = New frm_BASE_ChoseFORM(True)
			' Grouping by bills is offered only when neither a group nor a main-group filter is
			' set.
			If m_Filter.GROUP_ID <= 0 And m_Filter.GROUP_MAIN_ID <= 0 Then
				FC.ADD_OPTION(1, "Ispis grupiran po računima", 0)
			End If
			FC.ADD_OPTION(2, "Ispis grupiran po poreznim tarifama i grupama artikala", 0)
			FC.ADD_OPTION(3, "Ispis grupiran po MPC cijenama artikala", 0)
			' Option 4 is treated as cancel, the same as closing the chooser.
			FC.ADD_OPTION(4, "Odustani", 0)
			If FC.ShowDialog() = DialogResult.OK Then
				If FC.OptionChosed <> 4 Then
					Dim _frm As frm_Report = New frm_Report
					If FC.OptionChosed = 1 Then
						If _frm.FIN_IZV_RUC_ART_BILL(_frm.rptViewer.LocalReport, M_DT_RES, m_FilterIspis) Then
							_frm.ShowDialog()
						End If
					ElseIf FC.OptionChosed = 2 Then
						If _frm.FIN_IZV_RUC_ART_GROUP(_frm.rptViewer.LocalReport, M_DT_RES, m_FilterIspis) Then
							_frm.ShowDialog()
						End If
					ElseIf FC.OptionChosed = 3 Then
						If _frm.FIN_IZV_RUC_ART_MPC(_frm.rptViewer.LocalReport, M_DT_RES, m_FilterIspis) Then
							_frm.ShowDialog()
						End If
					End If
					_frm.Dispose()
				End If
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Opens the active row's bill, and reruns the search when the detail view reports True, so the
	''' grid shows the current data.
	''' </summary>
	Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			If grdItems.ActiveRow IsNot Nothing Then
				Dim BILL_ID As Integer = GetValue(grdItems.ActiveRow, "BL_ID")
				If mod_Functions.ShowBillDetail(BILL_ID) Then
					btnFind_Click(Nothing, Nothing)
				End If
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

	Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs)
		Try
			If grdItems.ActiveRow IsNot Nothing Then
				' Permission is checked before asking for confirmation, so a user without rights
				' never sees the delete question.
				If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
					MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
					Exit Sub
				End If
				If MessageBox.Show("Jeste li sigurni da želite brisati račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
				Dim BILL_ID As Integer = GetValue(grdItems.ActiveRow, "BL_ID")
				Dim FB As New FIN_Bill(BILL_ID)
				' After the delete, the search is run again so the deleted bill's rows leave
				' M_DT_RES and the grid.
				FB.Delete()
				btnFind_Click(Nothing, Nothing)
			End If
		Catch ex As Exception
			MessageBox.Show(Mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End Try
	End Sub

	Private Sub btnListComp_Click(sender As System.Object, e As System.EventArgs) Handles btnListComp.Click
		Try
			Dim FC As New frm_BASE_CompanyList(1, True, False)
			If FC.ShowDialog() = DialogResult.OK Then
				' The filter and the label change only for a positive company ID. Cancelling
				' leaves the previous choice in place.
				If FC.CHOSED_COMPANY_ID > 0 Then
					m_Filter.CompanyName = FC.CHOSED_COMPANY_NAME
					lblCompany.Text = FC.CHOSED_COMPANY_NAME
					m_Filter.CompanyID = FC.CHOSED_COMPANY_ID
				End If
			Else
				Exit Sub
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	Private Sub lblCompany_Click(sender As System.Object, e As System.EventArgs)
		Try
			If m_Filter.CompanyID > 0 Then
				DRATATO.mod_Functions.ShowCompanyDetail(m_Filter.CompanyID)
			Else
				Exit Sub
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	Private Sub lblUserAssign_Click(sender As System.Object, e As System.EventArgs)
		Try
			If m_Filter.KorisnikID > 0 Then
				DRATATO.mod_Functions.ShowUserDetail(m_Filter.KorisnikID)
			Else
				Exit Sub
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

	''' <summary>
	''' With no active row this does nothing and the dialog stays open. CHOSED_ROWS holds the grid's
	''' selected rows, which can differ from the single active row read for the ID and label.
	''' </summary>
	Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
		Try
			If grdItems.ActiveRow IsNot Nothing Then
				CHOSED_BILL_ID = GetValue(grdItems.ActiveRow, "BL_ID")
				CHOSED_BILL_NAME = GetValue(grdItems.ActiveRow, "BL_LABEL")
				CHOSED_ROWS = grdItems.Selected.Rows
				' Setting DialogResult ends the modal display, handing the CHOSED_ values back to
				' the caller.
				Me.DialogResult = Windows.Forms.DialogResult.OK
			End If
		Catch ex As Exception

		End Try
	End Sub

	Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
	End Sub

	Private Sub btnExportExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExportExcel.Click
		Try
			' Users without the export right get no message; the click simply does nothing.
			If G_Korisnik_Logged.CanExportToExcell = False Then
				Exit Sub
			End If
			Dim save As New SaveFileDialog
			With save
				.DefaultExt = "" & ".xls"
				.Filter = "xls Files|*.xls"
			End With
			Dim v_filename = ""
			If save.ShowDialog = Windows.Forms.DialogResult.OK Then
				v_filename = save.FileName
			Else
				Exit Sub
			End If
			'grdItems
			Dim oWorkBook As New Infragistics.Documents.Excel.Workbook
			Dim oWorkSheet_DETAIL As Infragistics.Documents.Excel.Worksheet = oWorkBook.Worksheets.Add("Racuni")
			oWorkSheet_DETAIL.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
			oWorkSheet_DETAIL.Rows(0).Cells(0).CellFormat.Font.Height = 300
			' Row 0 holds the filter description as a title, and the grid export starts at row 1,
			' column 0, so it does not overwrite that title.
			oWorkSheet_DETAIL.Rows(0).Cells(0).Value = m_FilterIspis
			UltraGridExcelExporter1.Export(grdItems, oWorkSheet_DETAIL, 1, 0)
			oWorkBook.Save(v_filename)
			Cursor.Current = Cursors.Default
			If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & v_filename & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
				Dim process As New System.Diagnostics.Process()
				process.StartInfo.Arguments = """" + v_filename + """" + " " + "/e"
				' The saved .xls path itself is the program to start, so the shell opens it with
				' whatever application is associated with the file type.
				process.StartInfo.FileName = v_filename
				process.Start()
			End If
		Catch ex As Exception
			Cursor.Current = Cursors.Default
			MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End Try
	End Sub
	Private Sub txtPartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
	End Sub
	''' <summary>
	''' The grid layout is rebuilt from the current checkbox states. grdOffers_InitializeLayout is
	''' called with Nothing for both arguments, so it must not rely on them.
	''' </summary>
	Private Sub cbFiskalizacijaDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		grdOffers_InitializeLayout(Nothing, Nothing)
	End Sub

	''' <summary>
	''' The panel follows the checkbox. The picker opens only after loading, so setting the checkbox
	''' during form load does not pop up a dialog. Unchecking hides the panel but keeps the
	''' POSLOVNI_PROSTOR_ID already set in m_Filter.
	''' </summary>
	Private Sub cbPoslovniProstor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPoslovniProstor.CheckedChanged
		Me.panPoslovniProstor.Visible = Me.cbPoslovniProstor.Checked
		If Me.cbPoslovniProstor.Checked = True And m_FORM_LOADED = True Then
			Me.btnListaPoslovniProstori_Click(Nothing, Nothing)
		End If
	End Sub
	Private Sub btnListaPoslovniProstori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaPoslovniProstori.Click
		Try
			Dim FC As frm_FIS_PoslovniProstorLista
			FC = New frm_FIS_PoslovniProstorLista(True)
			If FC.ShowDialog = Windows.Forms.DialogResult.OK Then
				If FC.CHOSED_ID > 0 Then
					m_Filter.POSLOVNI_PROSTOR_ID = FC.CHOSED_ID
					Me.lblPoslovniProstor.Text = FC.CHOSED_NAME
				End If
			Else
				Exit Sub
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

	Private Sub btnDocumentList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumentList.Click
		Try
			Dim F As frm_ITEM_LIST
			' Lists documents of the FINA_RACUN_IZLAZNI_VP area. Errors here are swallowed
			' silently, unlike the other pickers in this form.
			F = New frm_ITEM_LIST(True, e_doc_MAT_PODRUCJE.FINA_RACUN_IZLAZNI_VP, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
			If F.ShowDialog = Windows.Forms.DialogResult.OK Then
				If F.CHOSED_ID > 0 Then
					m_Filter.DOKUMENT_ID = F.CHOSED_ID
					m_Filter.DOKUMENT = F.CHOSED_NAME
					lblDocument.Text = F.CHOSED_NAME
				End If
			End If
		Catch ex As Exception
		End Try
	End Sub
	Private Sub cbDokument_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDokument.CheckedChanged
		Me.panDocument.Visible = Me.cbDokument.Checked
		If Me.cbDokument.Checked = True And m_FORM_LOADED = True Then
			Me.btnDocumentList_Click(Nothing, Nothing)
		End If
	End Sub

	''' <summary>
	''' The group ID and name are read from the list's active row, not from a CHOSED_ property as
	''' the other pickers do.
	''' </summary>
	Private Sub btnListGrupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListGrupe.Click
		Try
			Dim FC As New frm_FIN_ArtikalGrupaLista(True)
			If FC.ShowDialog() = Windows.Forms.DialogResult.OK Then
				If FC.grdItems.ActiveRow IsNot Nothing Then
					m_Filter.GROUP_ID = GetValue(FC.grdItems.ActiveRow, "AG_ID")
					lblGrupa.Text = GetValue(FC.grdItems.ActiveRow, "AG_NAME")
				End If

			Else
				Exit Sub
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	Private Sub btnNadGrupaArtikala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNadGrupaArtikala.Click
		Try
			Dim F As frm_ITEM_LIST
			F = New frm_ITEM_LIST(True, e_doc_MAT_PODRUCJE.FINA_NAD_ARTIKAL_GRUPA, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
			If F.ShowDialog = Windows.Forms.DialogResult.OK Then
				' The list's active row is checked, but the values are taken from CHOSED_ID and
				' CHOSED_NAME.
				If F.grdItems.ActiveRow IsNot Nothing Then
					m_Filter.GROUP_MAIN_ID = F.CHOSED_ID
					lblNadGrupaArtikala.Text = F.CHOSED_NAME
				End If
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	Private Sub cbGrupaArtikala_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrupaArtikala.CheckedChanged
		Me.panGroup.Visible = Me.cbGrupaArtikala.Checked
		If Me.cbGrupaArtikala.Checked = True And m_FORM_LOADED = True Then
			Me.btnListGrupe_Click(Nothing, Nothing)
		End If
	End Sub
	Private Sub cbNadGrupaArtikala_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNadGrupaArtikala.CheckedChanged
		Me.panNadGrupaArtikala.Visible = Me.cbNadGrupaArtikala.Checked
		If Me.cbNadGrupaArtikala.Checked = True And m_FORM_LOADED = True Then
			Me.btnNadGrupaArtikala_Click(Nothing, Nothing)
		End If
	End Sub
	Private Sub cbNU_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNU.CheckedChanged
		Me.panNU.Visible = Me.cbNU.Checked
		If Me.cbNU.Checked = True And m_FORM_LOADED = True Then
			Me.btnListNU_Click(Nothing, Nothing)
		End If
	End Sub
	Private Sub btnListNU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNU.Click
		Try
			Dim frm As New frm_FIS_NaplatniUredjajLista(True, Nothing)
			' Any OK result is accepted without checking the ID, unlike the company and premises
			' pickers. The dialog is disposed whether or not OK was chosen.
			If frm.ShowDialog = DialogResult.OK Then
				LBLNU.Text = frm.CHOSED_OZNAKA_NU
				m_Filter.NAPLATNI_UREDJAJ_ID = frm.CHOSED_NU_ID
				m_Filter.NAPLATNI_UREDJAJ = frm.CHOSED_OZNAKA_NU
			End If
			frm.Dispose()
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

	Private Sub cbShowAdditionalArticalData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowAdditionalArticalData.CheckedChanged
		grdOffers_InitializeLayout(Nothing, Nothing)
	End Sub

	Private Sub UltraGridExcelExporter1_ExportStarted(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.ExcelExport.ExportStartedEventArgs) Handles UltraGridExcelExporter1.ExportStarted

	End Sub

	Private Sub cbCompanyDobavljac_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompanyDobavljac.CheckedChanged
		Me.panCompanyDobavljac.Visible = Me.cbCompanyDobavljac.Checked
		If Me.cbCompanyDobavljac.Checked = True And m_FORM_LOADED = True Then
			Me.btnListCompDobavljac_Click(Nothing, Nothing)
		End If
	End Sub

	''' <summary>
	''' Same flow as btnListComp_Click, but it fills the supplier (DOBAVLJAC) fields of m_Filter and
	''' their label.
	''' </summary>
	Private Sub btnListCompDobavljac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListCompDobavljac.Click
		Try
			Dim FC As New frm_BASE_CompanyList(1, True, False)
			If FC.ShowDialog() = DialogResult.OK Then
				If FC.CHOSED_COMPANY_ID > 0 Then
					m_Filter.CompanyID_DOBAVLJAC = FC.CHOSED_COMPANY_ID
					lblCompanyDobavljac.Text = FC.CHOSED_COMPANY_NAME
					m_Filter.CompanyName_DOBAVLJAC = FC.CHOSED_COMPANY_NAME
				End If
			Else
				Exit Sub
			End If
		Catch ex As Exception
			Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub

	''' <summary>
	''' The stored supplier ID is passed on without the positive-ID check that lblCompany_Click
	''' makes.
	''' </summary>
	Private Sub lblCompanyDobavljac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompanyDobavljac.Click
		DRATATO.mod_Functions.ShowCompanyDetail(m_Filter.CompanyID_DOBAVLJAC)
	End Sub

	Private Sub btnColapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColapse.Click

		Try
			' Passing True collapses child rows at every level, not just the top-level rows.
			grdItems.Rows.CollapseAll(True)
		Catch ex As Exception
			Windows.Forms.MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
		End Try
	End Sub

End Class

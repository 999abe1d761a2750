' Handles the document-print menu and several toolbar buttons of the service-order form, all
' working on the order held in m_Nalog and the item rows in grdStavke / m_dtDataSource. The print
' button lets the user pick a document from a choice dialog and builds the matching report from
' m_Nalog. The local setting SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT decides whether that report goes
' to a preview form or straight to the printer. The item buttons edit rows or flag them deleted
' and set ISChanged, but only when the order is not billed or the setting allows changing billed
' orders. The other buttons check user rights, open related dialogs for the order, and afterwards
' refresh the form through GetDocumentsCounts or RefreshData.
Imports System.ComponentModel
Imports BarcodeControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics2.Documents.Excel
Imports Infragistics2.Win.UltraWinGrid.ExcelExport
Imports System.Drawing.Printing
Imports System.Web.Script.Serialization
Imports DRATATO.mod_Functions
Imports Microsoft.Reporting.WinForms
Imports Infragistics2.Win.UltraWinTabControl
Imports Infragistics2.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics2.Win.UltraWinToolTip
Imports DRATATO
Imports DRATATO.ModPlzEngMobErr


Partial Public Class frm_SER_ServisniNalog_OPERACIJE
  Inherits System.Windows.Forms.Form

#Region "Properties"
#End Region

#Region "Button actions "

  ''' <summary>
  ''' Every branch follows the same pattern: the frm_Report method fills a LocalReport and returns a
  ''' Boolean, and the report is shown or printed only when that result is True.
  ''' </summary>
  Private Sub btnRadniList_Click(sender As Object, e As EventArgs) Handles btnDokumentiIspis.Click
    Try

      Dim frm_1 As frm_BASE_ChoseFORM
      frm_1 = New frm_BASE_ChoseFORM(True)
      frm_1.StartPosition = FormStartPosition.Manual
      ' Places the dialog's top-right corner at the mouse pointer. For example, a pointer at (900,
      ' 300) and a form width of 400 give a location of (500, 300).
      frm_1.Location = New Point(Cursor.Position.X - frm_1.Width, Cursor.Position.Y)

      ' The setting changes only the A5/A4 label text. Option IDs 1 and 2 are the same either way,
      ' so the branches below do not depend on it.
      If DRATATO.mod_Global.G_Postavke_LOCAL.NALOG_PRIMKA_A5 Then
        frm_1.ADD_OPTION(1, "Servisna primka - A5", 0)
        frm_1.ADD_OPTION(2, "Radni nalog - A5", 0)
      Else
        frm_1.ADD_OPTION(1, "Servisna primka - A4", 0)
        frm_1.ADD_OPTION(2, "Radni nalog - A4", 0)
      End If
        frm_1.ADD_OPTION(4, "Radni list", 0)
        frm_1.ADD_OPTION(5, "Potvrda o izvršenim uslugama i dostavljenoj robi", 0)
        ' Option 3 has no branch below, so confirming it with OK only updates _CHOSED_OPTION.
        frm_1.ADD_OPTION(3, "Odustani", 0)

      If frm_1.ShowDialog = Windows.Forms.DialogResult.OK Then
        ' The choice is stored before any report is built, so it is recorded even when the report
        ' method later returns False.
        _CHOSED_OPTION = frm_1.OptionChosed
        If frm_1.OptionChosed = 2 Then
          ' Options 1, 2 and 5 act only when m_mode is 2; in any other mode they do nothing.
          ' Option 4 below has no mode check.
          If m_mode = 2 Then
            If DRATATO.mod_Global.G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
              m_frmRep = New frm_Report
              ' In preview mode the report is built into the preview form's own viewer, so the
              ' same frm_Report instance both fills and displays it.
              If m_frmRep.SER_ISPIS_ServisniNalog(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                m_frmRep.ShowDialog()
              End If

            Else
              ' In direct-print mode a separate LocalReport is filled through a frm_Report that is
              ' never shown, and BASE_PrintReport then sends it to the printer.
              Dim repInit As New Microsoft.Reporting.WinForms.LocalReport
              Dim frmRep As New frm_Report
              If frmRep.SER_ISPIS_ServisniNalog(repInit, m_Nalog) Then
                Dim _PR As New BASE_PrintReport
                _PR.PrintReport(repInit, 1, "", "")
              End If
            End If
          End If
        ElseIf frm_1.OptionChosed = 1 Then
          If m_mode = 2 Then
            If DRATATO.mod_Global.G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
              m_frmRep = New frm_Report
              If m_frmRep.FIN_ISPIS_ServisnaPrimka(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                m_frmRep.ShowDialog()
                ' For the receipt, a new file-save worker starts without asking, and only after
                ' the preview dialog has closed.
                bwFileSave = New BackgroundWorker
                bwFileSave.RunWorkerAsync()
              End If
            Else
              Dim repInit As New Microsoft.Reporting.WinForms.LocalReport
              Dim frmRep As New frm_Report
              If frmRep.FIN_ISPIS_ServisnaPrimka(repInit, m_Nalog) Then
                Dim _PR As New BASE_PrintReport
                _PR.PrintReport(repInit, 1, "", "")
                bwFileSave = New BackgroundWorker
                bwFileSave.RunWorkerAsync()
              End If

            End If


          End If
        ElseIf frm_1.OptionChosed = 5 Then
            If m_mode = 2 Then
                ' A COMPANY_ID of 0 means no company is linked, so the block-list check is
                ' skipped.
                If m_Nalog.COMPANY_ID <> 0 Then
                    Dim Firma As New DRATATO.BASE_Company(m_Nalog.COMPANY_ID, "")
                    If Firma.COMP_IS_BLOCKED Then
                        MessageBox.Show("Firma je na blok listi i nije dozvoljeno izdavanje robe!", "Info",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Leaving here stops the confirmation before any report is built or saved.
                        Exit Sub
                    End If
                End If

                If DRATATO.mod_Global.G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    m_frmRep = New frm_Report
                    If m_frmRep.FIN_ISPIS_PotvrdaObavljenihUslugaDostavljeneRobe(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                        m_frmRep.ShowDialog()
                        ' Unlike the receipt, this confirmation is saved to the order's document
                        ' folder only if the user answers Yes after closing the preview.
                        If MessageBox.Show("Želite li dokument spremiti u mapu dokumenata vezanih za nalog?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            bwFileSave = New BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If

                    End If
                Else
                    Dim repInit As New Microsoft.Reporting.WinForms.LocalReport
                    Dim frmRep As New frm_Report
                    If frmRep.FIN_ISPIS_PotvrdaObavljenihUslugaDostavljeneRobe(repInit, m_Nalog) Then
                        Dim _PR As New BASE_PrintReport
                        _PR.PrintReport(repInit, 1, "", "")
                        If MessageBox.Show("Želite li dokument spremiti u mapu dokumenata vezanih za nalog?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            bwFileSave = New BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    End If
                End If
            End If
        ElseIf frm_1.OptionChosed = 4 Then
            ' The work sheet needs the order's item rows. frm_BASE_DB_Get runs the load action for
            ' this order ID and exposes isOK and ResObj once its dialog closes.
            Dim _flt As New BASE_FILTER
            _flt.SERVISNI_NALOG_ID = m_Nalog.ID
            Dim frmdb As New frm_BASE_DB_Get
            frmdb.SetAction(BASE_DB_action._DB_ACTION_SER_GET_SERVISNI_NALOG_STAVKE, _flt)
            frmdb.ShowDialog()
            If frmdb.isOK Then
          Dim _dt As DataTable = DirectCast(frmdb.ResObj, DataTable)
          ' Adds a column the report can bind to. Every row gets a value: the barcode image
          ' string, or an empty string when SNO_LABEL is blank or only whitespace.
          _dt.Columns.Add("IMG_BARCODE")
          For i As Integer = 0 To _dt.Rows.Count - 1
            Dim barcodeimage As String = ""
                      Dim value As String = GetStringValue(_dt.Rows(i), "SNO_LABEL")
            If (value.Trim <> "") Then
              ' The barcode is rendered from the label text at 550 by 110.
              barcodeimage = (GetBarCodeImageString(value, 550, 110, True))
              _dt.Rows(i)("IMG_BARCODE") = barcodeimage
            Else
              _dt.Rows(i)("IMG_BARCODE") = ""
            End If
          Next
          If DRATATO.mod_Global.G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
            m_frmRep = New frm_Report
            ' The enriched table is passed as a third argument alongside m_Nalog, in both preview
            ' and print paths.
            If m_frmRep.FIN_ISPIS_RadniList_NALOG(m_frmRep.rptViewer.LocalReport, m_Nalog, _dt) Then
              m_frmRep.ShowDialog()
            End If

          Else
            Dim repInit As New Microsoft.Reporting.WinForms.LocalReport
            Dim frmRep As New frm_Report
            If frmRep.FIN_ISPIS_RadniList_NALOG(repInit, m_Nalog, _dt) Then
              Dim _PR As New BASE_PrintReport
              _PR.PrintReport(repInit, 1, "", "")
            End If

          End If

        End If
          End If
      End If
    Catch ex As Exception
      ' Any error from the dialogs, database load or reporting ends the handler with a message;
      ' nothing is rethrown.
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub
  ''' <summary>
  ''' Edits the active grid row in a dialog and writes the result back into that row's cells. With
  ''' no active row, nothing happens.
  ''' </summary>
  Private Sub btnDetailGUEST_Click(sender As Object, e As EventArgs) Handles btnDetailGUEST.Click
    Try

      If grdStavke.ActiveRow IsNot Nothing Then
        ' The edit is blocked only when a bill exists (BILL_ID > 0) and the setting forbids
        ' changing billed orders.
        If m_Nalog.BILL_ID > 0 And DRATATO.mod_Global.G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
          MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
          Exit Sub
        End If
        If m_mode = 2 Then
          ' In mode 2 the row is not edited here; the user is sent to the 'Izmjeni' button
          ' instead.
          MessageBox.Show("Za izmjenu stavkle kliknite na 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
          Exit Sub
        End If
        ' Builds an item object from the active row so the dialog opens prefilled.
        Dim i_SN As New SER_NalogArticleItem(grdStavke.ActiveRow)
        ' m_SKLADISTE_TIP selects the dialog: 2 opens the retail-price (MPC) dialog and 1 the VPC
        ' dialog. Any other value does nothing.
        If m_SKLADISTE_TIP = 2 Then
          Dim dialog As New frm_SER_NALOG_ITEM_MPC(m_Nalog, DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS, 1, "")
          dialog.LoadData(i_SN)
          dialog.ShowDialog()
          If dialog.ISChanged Then
            ISChanged = True
            ISChanged = True
            ' Writing DELETED = False and the BRIŠI label means that editing a row previously
            ' flagged deleted restores it.
            With grdStavke.ActiveRow
              .Cells("NAZIV").Value = dialog.m_Imput_SN.ARTIKAL
              .Cells("OPIS").Value = dialog.m_Imput_SN.ARTIKAL_OPIS
              .Cells("ARTIKAL_ID").Value = dialog.m_Imput_SN.ArticleID
              .Cells("PDV_ID").Value = dialog.m_Imput_SN.TAXES_ID
              .Cells("CODE").Value = dialog.m_Imput_SN.SIFRA
              .Cells("QUANTITY").Value = dialog.m_Imput_SN.COUNT
              .Cells("RABAT").Value = dialog.m_Imput_SN.DISCOUNT
              .Cells("JED_MJERE").Value = dialog.m_Imput_SN.ARTIKAL_MJERA
              .Cells("DESCRIPTION_ADDITIONAL").Value = dialog.m_Imput_SN.ARTIKAL_OPIS2
              .Cells("DELETED").Value = False
              .Cells("DELETE").Value = "BRIŠI"
              .Cells("MPC").Value = dialog.m_Imput_SN.MPC
                            .Cells("MPC_RABAT").Value = dialog.m_Imput_SN.MPC_WITH_DISCOUNT
                            ' The total is the discounted MPC times the quantity, rounded to 2
                            ' decimals. For example, 12.50 × 3 = 37.50.
                            .Cells("TOTAL_MPC").Value = mod_Functions.RoundDecimal(dialog.m_Imput_SN.MPC_WITH_DISCOUNT * dialog.m_Imput_SN.COUNT, 2)
              .Cells("PRICE").Value = dialog.m_Imput_SN.PRICE
                            ' PRICE_RABAT = PRICE × (1 − DISCOUNT/100) and is not rounded. For
                            ' example, price 100 with discount 15 gives 85.
                            .Cells("PRICE_RABAT").Value = dialog.m_Imput_SN.PRICE * (1 - dialog.m_Imput_SN.DISCOUNT / 100)
                            ' This reads back the PRICE_RABAT cell written just above, so it must
                            ' stay after that line. Continuing the example, 3 × 85 = 255.00.
                            .Cells("TOTAL_VPC").Value = mod_Functions.RoundDecimal(dialog.m_Imput_SN.COUNT * .Cells("PRICE_RABAT").Value, 2)
                            .Cells("PDV").Value = dialog.m_Imput_SN.TAX_value
              .Cells("PDV_ID").Value = dialog.m_Imput_SN.TAXES_ID
              .Cells("USER_ASIGNED_ID").Value = dialog.m_Imput_SN.USER_ID
              .Cells("USER_ASIGNED").Value = dialog.m_Imput_SN.USER
              .Cells("SNA_IS_DODATNO").Value = dialog.m_Imput_SN.IS_DODATNO
              .Cells("IS_USLUGA").Value = dialog.m_Imput_SN.ARTICAL_IS_USLUGA
              Me.ActiveControl = grdStavke
            End With
          End If
          ' The dialog is disposed whether or not anything changed.
          dialog.Dispose()
        ElseIf m_SKLADISTE_TIP = 1 Then
          ' The VPC dialog is built without the description flag and mode arguments that the MPC
          ' dialog takes. Its result is mapped to the same cells with the same formulas.
          Dim dialog As New frm_SER_NALOG_ITEM_VPC(m_Nalog, "")
          dialog.LoadData(i_SN)
          dialog.ShowDialog()
          If dialog.ISChanged Then
            ISChanged = True
            ISChanged = True
            With grdStavke.ActiveRow
              .Cells("NAZIV").Value = dialog.m_Imput_SN.ARTIKAL
              .Cells("OPIS").Value = dialog.m_Imput_SN.ARTIKAL_OPIS
              .Cells("ARTIKAL_ID").Value = dialog.m_Imput_SN.ArticleID
              .Cells("PDV_ID").Value = dialog.m_Imput_SN.TAXES_ID
              .Cells("CODE").Value = dialog.m_Imput_SN.SIFRA
              .Cells("QUANTITY").Value = dialog.m_Imput_SN.COUNT
              .Cells("RABAT").Value = dialog.m_Imput_SN.DISCOUNT
              .Cells("JED_MJERE").Value = dialog.m_Imput_SN.ARTIKAL_MJERA
              .Cells("DESCRIPTION_ADDITIONAL").Value = dialog.m_Imput_SN.ARTIKAL_OPIS2
              .Cells("DELETED").Value = False
              .Cells("DELETE").Value = "BRIŠI"
              .Cells("MPC").Value = dialog.m_Imput_SN.MPC
              .Cells("MPC_RABAT").Value = dialog.m_Imput_SN.MPC_WITH_DISCOUNT
                            .Cells("TOTAL_MPC").Value = mod_Functions.RoundDecimal(dialog.m_Imput_SN.MPC_WITH_DISCOUNT * dialog.m_Imput_SN.COUNT, 2)

              .Cells("PRICE").Value = dialog.m_Imput_SN.PRICE
                            .Cells("PRICE_RABAT").Value = dialog.m_Imput_SN.PRICE * (1 - dialog.m_Imput_SN.DISCOUNT / 100)
                            .Cells("TOTAL_VPC").Value = mod_Functions.RoundDecimal(dialog.m_Imput_SN.COUNT * .Cells("PRICE_RABAT").Value, 2)
                            .Cells("PDV").Value = dialog.m_Imput_SN.TAX_value
              .Cells("PDV_ID").Value = dialog.m_Imput_SN.TAXES_ID
              .Cells("USER_ASIGNED_ID").Value = dialog.m_Imput_SN.USER_ID
              .Cells("USER_ASIGNED").Value = dialog.m_Imput_SN.USER
              .Cells("SNA_IS_DODATNO").Value = dialog.m_Imput_SN.IS_DODATNO
              .Cells("IS_USLUGA").Value = dialog.m_Imput_SN.ARTICAL_IS_USLUGA
              Me.ActiveControl = grdStavke
            End With
          End If
          dialog.Dispose()
        End If

      End If
    Catch ex As Exception
      ' Errors are shown as an information box rather than through SHOW_EXCEPTION_MESSAGE.
      MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Try
  End Sub
  ''' <summary>
  ''' Deletion is a soft delete: rows are only flagged DELETED and stay in the data table.
  ''' </summary>
  Private Sub btnDeleteGUEST_Click(sender As Object, e As EventArgs) Handles btnDeleteGUEST.Click
    Try
      ' This is the same billed-order guard as the edit button. It runs before the choice dialog,
      ' so a blocked user never sees the options.
      If m_Nalog.BILL_ID > 0 And DRATATO.mod_Global.G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
        MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If
      Dim frm_1 As New frm_BASE_ChoseFORM(True)
      frm_1.ADD_OPTION(1, "Brisanje odabrane stavke", 0)
      frm_1.ADD_OPTION(2, "Brisanje svih stavki", 0)
      frm_1.ADD_OPTION(3, "Odustani", 0)

      If frm_1.ShowDialog = Windows.Forms.DialogResult.OK Then
        ' Choosing Odustani, or being in mode 2, leaves every row untouched without any message.
        If Not frm_1.OptionChosed = 3 Then
          If Not m_mode = 2 Then
            If frm_1.OptionChosed = 1 Then


              ' With no active row, option 1 does nothing and ISChanged stays unchanged.
              If grdStavke.ActiveRow IsNot Nothing Then
                grdStavke.ActiveRow.Cells("DELETED").Value = True
                ISChanged = True
                Me.ActiveControl = grdStavke
                ' Commits the pending cell change from the grid into its data source.
                grdStavke.UpdateData()
              End If

            ElseIf frm_1.OptionChosed = 2 Then

              ' Flags rows directly in m_dtDataSource rather than through the grid. On an empty
              ' table the loop is skipped, but ISChanged is still set.
              For i As Integer = 0 To m_dtDataSource.Rows.Count - 1
                m_dtDataSource.Rows(i)("DELETED") = True
              Next
              ISChanged = True
              Me.ActiveControl = grdStavke
              grdStavke.UpdateData()
            End If
          End If

        End If
      End If

    Catch ex As Exception
      ' The message text goes through GetErrorMessage before it is displayed.
      MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Try
  End Sub
  Private Sub btnRekapitulacija_Click(sender As Object, e As EventArgs) Handles btnRekapitulacija.Click
    Try

      ' The recapitulation report requires the USR_CAN_VIEW_REKAP_REPORTS right; without it the
      ' handler stops here.
      If DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
        MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbCrLf + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If
      Dim _bf As New BASE_FILTER
      _bf.SERVISNI_NALOG_ID = m_Nalog.ID
      ' INDEX = 2 is sent with the order ID as part of the filter for the calculation-detail
      ' action.
      _bf.INDEX = 2
      Dim frmDBGet As New frm_BASE_DB_Get
      frmDBGet.SetAction(BASE_DB_action._DB_ACTION_GET_KALKULACIJA_DETAIL_SERVISNI_NALOG, _bf)
      frmDBGet.ShowDialog()
      If frmDBGet.isOK Then
        Dim _ds As DataSet
        _ds = DirectCast(frmDBGet.ResObj, DataSet)
        ' Only the first table of the returned DataSet is shown, in a read-only grid using the
        ' recapitulation template.
        Dim _frm_rep As New frm_ITEM_GRID(GRID_TEMPLATE_FOR_REPORT.TEMP_REP_SER_NALOG_REKAPITULACIJA, _ds.Tables(0), True, False, Nothing, False, False, False, False)
        _frm_rep.ShowDialog() : _frm_rep.Dispose()
      Else
        ' On failure the error message collected by the database dialog's worker is shown.
        MessageBox.Show(frmDBGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If
      ' The database dialog is disposed on both the success and failure paths.
      frmDBGet.Dispose()
    Catch ex As Exception
      Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub
  ''' <summary>
  ''' Opens purchase-order administration filtered by this order's ID and number.
  ''' </summary>
  Private Sub btnNarudzbe_Click(sender As Object, e As EventArgs) Handles btnNarudzbe.Click

    Try
      Dim _flt As New BASE_FILTER
      _flt.SERVISNI_NALOG_ID = m_Nalog.ID
      _flt.SERVISNI_NALOG = m_Nalog.BROJNALOGA
            _flt.INDEX = 2
            Dim _Dialog As New frm_RM_PurchaseOrder_Administration(_flt, False)
            _Dialog.ShowDialog()
            _Dialog.Dispose()
            ' Document counts are refreshed every time the dialog closes, whether or not anything
            ' changed.
            GetDocumentsCounts()

        Catch ex As Exception
      mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try

  End Sub
  Private Sub btnProvjera_Click(sender As Object, e As EventArgs) Handles btnProvjera.Click
    Try
      ' Opens the availability check for this order only; the other arguments are passed as False
      ' or Nothing.
      Dim frm As New frm_WO_Raspolozivost(False, Nothing, Nothing, Nothing, m_Nalog, Nothing)
      frm.ShowDialog() : frm.Dispose()
    Catch ex As Exception
      mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub
  Private Sub btnPlanedRelesed_Click(sender As Object, e As EventArgs) Handles btnPlanedRelesed.Click
    Try


      ' The delivered/invoiced view requires the warehouse-module right.
      If DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
        MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbCrLf + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If
      Dim _frm As New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, Nothing, Nothing, m_Nalog, 2)
      _frm.ShowDialog()
      _frm.Dispose()
    Catch ex As Exception
      mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub
  Private Sub btnURA_Click(sender As Object, e As EventArgs) Handles btnURA.Click
    Try

      ' Opens the item list for this order's ID. Document counts are refreshed only if the list
      ' reports a change.
      Dim _frm As New frm_ITEM_LIST(False, 24, True, 700, 0, m_Nalog.ID, False, False, Nothing, Nothing, "", False, "", False, False)
      _frm.ShowDialog()
      If _frm.ISChanged Then

        GetDocumentsCounts()
      End If

      _frm.Dispose()
    Catch ex As Exception
      mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub
  Private Sub btnRacuni_Click(sender As Object, e As EventArgs) Handles btnRacuni.Click
    Try

      ' Bill administration requires the USR_CAN_ADMINISTRATE_BILLS right.
      If DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
        MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbCrLf + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If
      Dim _frm As New frm_FIN_BillList(False, Nothing, Nothing, Nothing, m_Nalog)
      _frm.ShowDialog()
      ' The form is marked changed and reloaded only when the bill list reports a change.
      If _frm.ISChanged Then
        ISChanged = True
        ' The status update runs only when a default invoiced status is configured. Its own Try
        ' means a failure there is reported but RefreshData still runs.
        If DRATATO.mod_Global.G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
          Try
            m_Nalog.UpdateStatus()
          Catch ex As Exception
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
          End Try
        End If

        ' Reloads the form data after any bill change so the order reflects new bills and status.
        RefreshData()

      End If
      _frm.Dispose()
    Catch ex As Exception
      mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

#End Region
End Class

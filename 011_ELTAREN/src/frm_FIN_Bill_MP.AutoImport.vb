' Fills the bill's item table (m_dtDataSource) from one of three outside sources, which the user
' picks in a chooser dialog. The chooser's options 2 and 3 are offered only when their settings in
' G_Postavke_LOCAL are not empty. Option 1 reads a .px file into _dt and hands it to a background
' worker, with a modal progress dialog that can cancel it. Option 3 fetches one project's header
' and article lines, matches or creates articles, and adds one bill line per article. Option 2
' fetches a case's claims, costs and payments, adds a line for each claim or cost plus one summed
' interest line, and then sets the bill's customer. Options 3 and 2 end by calling
' Recalculate_Bill, so totals are refreshed only after every line has been added.
Imports System.Data.SqlClient
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports DRATATO.DAL_BASE
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Documents.Excel
Imports DRATATO.mod_OBJECT_DOCUMENT
Partial Public Class frm_FIN_Bill_MP
   Inherits System.Windows.Forms.Form

   Private Sub btnAutoImport_Click(sender As Object, e As EventArgs) Handles btnAutoImport.Click
      Try
         ' When m_mode is 2 the handler does nothing, so no chooser is shown.
         If m_mode = 2 Then Return
         Dim mBaseChosingForm As New frm_BASE_ChoseFORM(True)
         ' Each option is added with a number, and OptionChosed returns that number. The branches
         ' below test 1, 3 and 2, and option 4 only closes the chooser.
         mBaseChosingForm.ADD_OPTION(1, "Uvoz produx datoteke", 0)
         If G_Postavke_LOCAL.EXTERN_CASE_BLUE IsNot Nothing AndAlso G_Postavke_LOCAL.EXTERN_CASE_BLUE <> "" Then
            mBaseChosingForm.ADD_OPTION(2, "Uvoz podataka iz CaseBlue programa", 0)
         End If
         If G_Postavke_LOCAL.EXTERN_PRODUX IsNot Nothing AndAlso G_Postavke_LOCAL.EXTERN_PRODUX <> "" Then
            mBaseChosingForm.ADD_OPTION(3, "Uvoz podataka iz vanjskog PRODUX programa", 0)
         End If
         mBaseChosingForm.ADD_OPTION(4, "Odustani", 0)
         Dim mDiaogResult = mBaseChosingForm.ShowDialog()
         ' All three import branches run only when the chooser closes with OK.
         If mDiaogResult = Windows.Forms.DialogResult.OK Then
            If mBaseChosingForm.OptionChosed = 1 Then
               ' Only this file import records its choice in the form field m_EXPORT_OPTION, and
               ' it does so before the file dialog opens, so the field is set even if the user
               ' then cancels.
               m_EXPORT_OPTION = 2
               Dim openFileDialog1 As OpenFileDialog
               openFileDialog1 = New OpenFileDialog()


               openFileDialog1.Filter = "px File(*.px)|*.px"
               openFileDialog1.FilterIndex = 1
               openFileDialog1.RestoreDirectory = True
               ' Cancelling the file dialog leaves the handler without touching _dt or the grid.
               If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
               Else
                  Return
               End If


               Dim DocumentImg As String = ""
               Dim FileName As String
               FileName = openFileDialog1.FileName
               ' The whole file is read into the form field _dt. When it has no rows, nothing
               ' further happens and no message is shown.
               _dt = mod_IO_Files.OpenDelimitedFile(FileName, True, ";", 1250)
               If _dt.Rows.Count > 0 Then

                  ' The grid is unbound before the background work starts. This method does not
                  ' bind it again.
                  grdStavke.DataSource = Nothing
                  bwWORK = New BackgroundWorker
                  bwWORK.WorkerSupportsCancellation = True
                  bwWORK.WorkerReportsProgress = True
                  ' The worker is started before the progress dialog is shown. ShowDialog blocks
                  ' here until that dialog closes, so the import runs while the dialog is open.
                  bwWORK.RunWorkerAsync()

                  ' The dialog's range runs from 0 to the number of file rows, and its caption
                  ' takes DOC_LABEL from the first row.
                  _FRM_PROGRESS = New frm_HELP_PROGRES("", "Uvoz datoteke: " & mod_Global.GetStringValue(_dt.Rows(0), "DOC_LABEL") & "!", 0, _dt.Rows.Count, True)
                  ' Closing the progress dialog with Cancel only requests cancellation. The worker
                  ' must check CancellationPending itself for the request to take effect.
                  If _FRM_PROGRESS.ShowDialog = DialogResult.Cancel Then
                     bwWORK.CancelAsync()
                  End If
               End If
            ElseIf mBaseChosingForm.OptionChosed = 3 Then

               ' The search list is opened at 80% of this form's width, and CHOSED_ID below is the
               ' record the user picked in it.
               Dim mFrmUsersList As New frm_ITEM_LIST_FIND(True, 29, False, Me.Width * 0.8, 0, "")
               If mFrmUsersList.ShowDialog = DialogResult.OK Then
                  Dim mChosedID As Integer = mFrmUsersList.CHOSED_ID
                  Dim mFrmDBGet = New frm_BASE_DB_Get()
                  ' The fetch form runs the numbered action for the chosen ID. It reports success
                  ' through isOK, the data through ResObj and a failure text through m_bw_ErrMess.
                  mFrmDBGet.SetAction(9802, mChosedID)
                  mFrmDBGet.ShowDialog()
                  If mFrmDBGet.isOK Then
                     ' The result holds two tables. Table 0 is the header row with project and
                     ' customer fields, and table 1 is the article lines.
                     Dim ds As DataSet = CType(mFrmDBGet.ResObj, DataSet)
                     ' With an empty header, customer and project fields stay as they were. The
                     ' article lines in table 1 are still imported.
                     If ds.Tables(0).Rows.Count > 0 Then


                        ' odaberi firmu ili kontakt
                        Dim CompanyID As Integer = GetValue(ds.Tables(0).Rows(0), "OFF_COMPANY_ID")
                        Dim ContactID As Guid = GetValue(ds.Tables(0).Rows(0), "OFF_CONTACT_ID")
                        Dim PROJECT_LABEL_TO_BILL_DESCRIPTION As Boolean = GetValue(ds.Tables(0).Rows(0), "PRO_TRANSFER_PROJECT_LABEL_TO_BILL_DESCRIPTION")
                        Dim ProjectLabel As String = GetStringValue(ds.Tables(0).Rows(0), "PROJ_LABEL")
                        ' The project ID and the default invoiced-status ID are kept in form
                        ' fields for use outside this handler.
                        m_PROJECT_ID = GetValue(ds.Tables(0).Rows(0), "PROJ_ID")
                        m_PROJECT_STATUS_ID = GetValue(ds.Tables(0).Rows(0), "PRO_DEFAULT_FACTURED_STATUS_ID")
                        ' The description is overwritten, not appended to, and only when the
                        ' project flag is set and the label is not empty.
                        If PROJECT_LABEL_TO_BILL_DESCRIPTION Then
                           If ProjectLabel <> "" Then
                              txtDescription.Text = "Projekt: " & ProjectLabel
                           End If
                        End If


                        Dim mDal_BASE = New DAL_DB_BASE_MODUL(G_ConString)

                        ' A company is looked up or created only for a positive OFF_COMPANY_ID.
                        ' The returned first row supplies the bill's COMPANY_ID and the label
                        ' text.
                        If CompanyID > 0 Then
                           Dim CompanyName As String = GetValue(ds.Tables(0).Rows(0), "CompanyName")
                           Dim CompanyStreet As String = GetValue(ds.Tables(0).Rows(0), "CompanyStreet")
                           Dim CompanyTown As String = GetValue(ds.Tables(0).Rows(0), "CompanyTown")
                           Dim CompanyZIP As String = GetValue(ds.Tables(0).Rows(0), "CompanyZIP")
                           Dim CompanyCountry As String = GetValue(ds.Tables(0).Rows(0), "CompanyCountry")
                           Dim CompanyOIB As String = GetValue(ds.Tables(0).Rows(0), "CompanyOIB")
                           ' The header's company fields are passed in, so a company missing from
                           ' the local data is created from them. Its new COMPANY_ID comes back in
                           ' the first row.
                           Dim dt As DataTable = mDal_BASE.BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(CompanyName, CompanyStreet, CompanyZIP, CompanyTown, CompanyOIB, CompanyCountry)
                           m_Bill.COMPANY_ID = GetValue(dt.Rows(0), "COMPANY_ID")
                           lblCompany.Text = GetStringValue(dt.Rows(0), "CompanyName")
                        End If
                        If ContactID.Equals(Nothing) = False Then
                           Dim ContactName As String = GetValue(ds.Tables(0).Rows(0), "ContactName")
                           Dim ContactSurname As String = GetValue(ds.Tables(0).Rows(0), "ContactSurname")
                           Dim ContactStreet As String = GetValue(ds.Tables(0).Rows(0), "ContactStreet")
                           Dim ContactTown As String = GetValue(ds.Tables(0).Rows(0), "ContactTown")
                           Dim ContactZIP As String = GetValue(ds.Tables(0).Rows(0), "ContactZIP")
                           Dim ContactCountry As String = GetValue(ds.Tables(0).Rows(0), "ContactCountry")
                           Dim ContactOIB As String = GetValue(ds.Tables(0).Rows(0), "ContactOIB")
                           ' A contact is matched or created from the header's contact fields, and
                           ' its row gives the bill's CONTACT_ID (column ID) and the displayed
                           ' name.
                           Dim dt As DataTable = mDal_BASE.BASE_CONTACT_GetOrInsert_EXTERNAL_PRODUX(ContactName, ContactSurname, ContactStreet, ContactZIP, ContactTown, ContactCountry, ContactOIB)
                           m_Bill.CONTACT_ID = GetValue(dt.Rows(0), "ID")
                           lblContact.Text = GetStringValue(dt.Rows(0), "CONTACT_NAME")

                        End If

                     End If
                     Dim dt_ARTICL_LIST As DataTable = ds.Tables(1)

                     Dim mDal_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

                     ' Each source line becomes one new row in m_dtDataSource. A line whose
                     ' processing throws is removed by the catch below and skipped.
                     For i = 0 To dt_ARTICL_LIST.Rows.Count - 1

                        ' A failure on one line is reported and the loop goes on with the next
                        ' line. The row added on the line below is removed again, so no partly
                        ' filled row stays in the bill.
                        Dim newRow_VP As DataRow = Nothing
                        Try
                           newRow_VP = m_dtDataSource.Rows.Add()

                           Dim ArticlID As Integer = 0
                           Dim Code As String = GetValue(dt_ARTICL_LIST.Rows(i), "ART_SIFRA")
                           Dim Artical_NAME As String = GetValue(dt_ARTICL_LIST.Rows(i), "ART_NAZIV")
                           Dim PRICE_NABAVA As Double = GetValue(dt_ARTICL_LIST.Rows(i), "PRICE_NABAVA")
                           Dim Quantity As Double = GetValue(dt_ARTICL_LIST.Rows(i), "OA_COUNT")

                           ' The article is looked up by code. Only the first match is considered.
                           Dim dt As DataTable = mDal_DB_FINANCE.FIN_ARTIKLI_GetBySifra(Code)

                           If dt.Rows.Count > 0 Then
                              Dim Naziv As String = GetValue(dt.Rows(0), "ART_NAZIV")
                              ' The names are compared without regard to case. For example, "vijak
                              ' m8" matches "VIJAK M8" and reuses that article with no question
                              ' asked.
                              If Naziv.ToUpper.Equals(Artical_NAME.ToUpper) Then
                                 ArticlID = GetValue(dt.Rows(0), "ART_ID")
                              Else
                                 ' When the code matches but the name differs, the user decides.
                                 ' Answering No leaves ArticlID at 0, so a new article is created
                                 ' below.
                                 If MessageBox.Show("Artikal ima istu šifru: '" & Code & "' ali različit naziv. " & vbNewLine & "Da li je artikal '" & Artical_NAME & "' istovjetan artiklu iz liste artikala pod nazivom '" & Naziv & "'?", "UPIT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                    ArticlID = GetValue(dt.Rows(0), "ART_ID")
                                 End If
                              End If

                           End If
                           ' ArticlID is still 0 when no article has the code or the user rejected
                           ' the match. The new article is built from the whole source row.
                           If ArticlID = 0 Then
                              'dodaj novi artikal 
                              ArticlID = CreateNewArticleTelravoDoc(dt_ARTICL_LIST.Rows(i))

                           End If
                           ' Name, code, bar code, unit, taxes and price are read from the local
                           ' article. Only the description (OPIS), quantity and discount come from
                           ' the source line.
                           Dim _Artical As FIN_Artical = New FIN_Artical(ArticlID)
                           Dim ExtraDESC As String = GetStringValue(dt_ARTICL_LIST.Rows(i), "OA_ART_OPIS")
                           newRow_VP("ID") = 0
                           newRow_VP("NAZIV") = _Artical.NAZIV
                           newRow_VP("OPIS") = ExtraDESC
                           newRow_VP("ARTIKAL_ID") = _Artical.ArticleID
                           newRow_VP("CODE") = _Artical.SIFRA
                           newRow_VP("ART_BAR_KOD") = _Artical.BAR_KOD
                           newRow_VP("QUANTITY") = Quantity
                           ' The discount is stored as the source's text. It is used as a percent
                           ' in the price formulas below, so an empty or non-numeric value throws
                           ' and drops this line.
                           newRow_VP("RABAT") = GetStringValue(dt_ARTICL_LIST.Rows(i), "OA_DISCOUNT")
                           newRow_VP("JED_MJERE") = _Artical.MJERA
                           newRow_VP("QUANTITY_SKL") = 0

                           ' HAVE_PP is written only when the article has a positive PP amount.
                           ' Otherwise the column keeps its default.
                           If _Artical.PP_IZNOS > 0 Then newRow_VP("HAVE_PP") = True

                           ' For margin-taxed articles the article's purchase price is carried on
                           ' the line, and it is 0 for all others.
                           If _Artical.TAX_IS_PP_MARZA = True Then
                              newRow_VP("PP_MARZA_NABAVNA_CIJENA") = _Artical.PRICE_NABAVA
                              newRow_VP("HAVE_PP_MARZA") = True
                           Else
                              newRow_VP("PP_MARZA_NABAVNA_CIJENA") = 0
                              newRow_VP("HAVE_PP_MARZA") = False
                           End If

                           newRow_VP("PDV") = _Artical.TAX_value
                           newRow_VP("PNP") = _Artical.TAX_PNP_VALUE
                           newRow_VP("PDV_ID") = _Artical.TAXES_ID
                           newRow_VP("PAKIRANJE") = _Artical.ART_PAKIRANJE
                           ' The number of packages is quantity divided by pack size: quantity 12
                           ' with PAKIRANJE 6 gives PAK_NUM 2.
                           newRow_VP("PAK_NUM") = newRow_VP("QUANTITY") / newRow_VP("PAKIRANJE")

                           Dim OA_PRICE As Double = GetValue(dt_ARTICL_LIST.Rows(i), "OA_PRICE")
                           ' Services take their price from the source line. Goods take PRICE and
                           ' MPC from the local article, so the source's OA_PRICE is ignored for
                           ' goods.
                           If _Artical.IS_USLUGA = True Then
                              ' The source price is treated as net and grossed up by VAT plus PNP.
                              ' For example, OA_PRICE 100 with 25% VAT and 0% PNP gives MPC
                              ' 125.00, and a 10% discount gives MPC_RABAT 112.50.
                              newRow_VP("MPC") = Math.Round((OA_PRICE * (1 + (_Artical.TAX_value / 100) + (_Artical.TAX_PNP_VALUE / 100))), 2)
                              newRow_VP("MPC_RABAT") = System.Math.Round(newRow_VP("MPC") * (1 - (newRow_VP("RABAT") / 100)), 2)
                              newRow_VP("PRICE") = OA_PRICE
                              newRow_VP("IS_USLUGA") = True
                           Else
                              newRow_VP("PRICE") = _Artical.PRICE
                              newRow_VP("MPC") = _Artical.MPC
                              If newRow_VP("MPC") = _Artical.MPC Then
                                 newRow_VP("MPC_RABAT") = System.Math.Round(newRow_VP("MPC") * (1 - (newRow_VP("RABAT") / 100)), 2)
                              Else
                                 newRow_VP("MPC_RABAT") = System.Math.Round(newRow_VP("MPC") * (1 - (newRow_VP("RABAT") / 100)), 2)
                              End If
                              newRow_VP("IS_USLUGA") = False
                           End If


                           newRow_VP("ART_PN") = _Artical.POVRATNA_NAKNADA
                           ' The net price after discount is PRICE less RABAT percent. PRICE 80
                           ' with RABAT 10 gives 72, and with QUANTITY 3 TOTAL is 216.00.
                           newRow_VP("PRICE_RABAT") = newRow_VP("PRICE") - ((newRow_VP("PRICE") * newRow_VP("RABAT")) / 100)
                           newRow_VP("TOTAL") = RoundDecimal(newRow_VP("PRICE_RABAT") * newRow_VP("QUANTITY"), 2)
                           newRow_VP("DESCRIPTION_ADDITIONAL") = ""
                           ' The discount is applied only to the part of MPC above the refundable
                           ' fee ART_PN, and the fee is added back in full. MPC 101 with ART_PN 1
                           ' and RABAT 10 gives 100 × 0.9 + 1 = 91.
                           newRow_VP("MPC_RABAT") = (newRow_VP("MPC") - newRow_VP("ART_PN")) * (1 - (newRow_VP("RABAT") / 100)) + newRow_VP("ART_PN")
                           newRow_VP("TOTAL_MPC") = newRow_VP("MPC_RABAT") * newRow_VP("QUANTITY")
                           ' The 0.0001 nudge pushes exact halves away from zero under
                           ' Math.Round's default round-half-to-even. 0.125 becomes 0.1251 and
                           ' rounds to 0.13 rather than 0.12, and -0.125 becomes -0.13. A total of
                           ' 0 takes the negative branch and still rounds to 0.
                           If newRow_VP("TOTAL_MPC") > 0 Then
                              newRow_VP("TOTAL_MPC") = System.Math.Round(newRow_VP("TOTAL_MPC") + 0.0001, 2)
                           Else
                              newRow_VP("TOTAL_MPC") = System.Math.Round(newRow_VP("TOTAL_MPC") - 0.0001, 2)
                           End If
                           newRow_VP("DELETED") = False
                           ' DELETED starts False for every new line, and the DELETE column holds
                           ' the text "BRIŠI".
                           newRow_VP("DELETE") = "BRIŠI"

                        Catch ex As Exception
                           If newRow_VP IsNot Nothing Then m_dtDataSource.Rows.Remove(newRow_VP)
                           MessageBox.Show(mod_Log.ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                     Next
                     ' Bill totals are recomputed once, after all lines are in. Rows that were
                     ' removed because of errors are not counted.
                     Recalculate_Bill()
                  Else
                     MessageBox.Show(mFrmDBGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                  End If
                  mFrmDBGet.Dispose()
               End If


            ElseIf mBaseChosingForm.OptionChosed = 2 Then
               ' This is the same kind of search list, opened on a different list number. The
               ' chosen record's name is also used for the description.
               Dim mFrmUsersList As New DRATATO.frm_ITEM_LIST_FIND(True, 15, False, Me.Width * 0.8, 0, "")
               If mFrmUsersList.ShowDialog = DialogResult.OK Then
                  Dim mChosedID As Integer = mFrmUsersList.CHOSED_ID

                  Try
                     Dim mFrmDBGet = New DRATATO.frm_BASE_DB_Get()
                     mFrmDBGet.SetAction(9992, mChosedID)
                     mFrmDBGet.ShowDialog()
                     If mFrmDBGet.isOK Then
                        ' The case name is appended on a new line. The Trim removes the leading
                        ' line break when the description was empty.
                        txtDescription.Text = txtDescription.Text + vbNewLine + "Predmet: " + mFrmUsersList.CHOSED_NAME
                        txtDescription.Text = txtDescription.Text.Trim()
                        Dim dtBill As DataTable = CType(mFrmDBGet.ResObj, DataTable)
                        Dim cntBILL As Integer = dtBill.Rows.Count
                        Dim KamatNaSveDo As Double = 0
                        ' Four fixed articles are loaded by code. A line for a claim uses CB_TRAZ,
                        ' a cost uses CB_TROS_0 or CB_TROS_PDV, and the summed interest uses
                        ' CB_KAM.
                        Dim _FIN_ART_CB_TRAZ As New FIN_Artical("CB_TRAZ", True)
                        Dim _FIN_ART_CB_TROS_0 As New FIN_Artical("CB_TROS_0", True)
                        Dim _FIN_ART_CB_TROS_PDV As New FIN_Artical("CB_TROS_PDV", True)
                        Dim _FIN_ART_CB_KAM As New FIN_Artical("CB_KAM", True)

                        Dim ErrMess As String = ""
                        ' The checks collect a message for every missing article before anything
                        ' is shown. The user sees them all in one box, and no bill line is added.
                        If _FIN_ART_CB_TRAZ.ArticleID = 0 Then
                           ErrMess = "Nije postavljen artikal za tražbine (šifra'CB_TRAZ')!" + vbNewLine
                        End If
                        If _FIN_ART_CB_TROS_0.ArticleID = 0 Then
                           ErrMess = ErrMess + "Nije postavljen artikal za trroškove koji su oslobiđeni PDV-a (šifra'CB_TROS_0')!" + vbNewLine
                        End If
                        If _FIN_ART_CB_TROS_PDV.ArticleID = 0 Then
                           ErrMess = ErrMess + "Nije postavljen artikal za trroškove (šifra'CB_TROS_PDV')!" + vbNewLine
                        End If
                        If _FIN_ART_CB_KAM.ArticleID = 0 Then
                           ErrMess = ErrMess + "Nije postavljen artikal za kamate (šifra'CB_KAM')!" + vbNewLine
                        End If
                        ErrMess = ErrMess.Trim
                        If ErrMess <> "" Then
                           MessageBox.Show(ErrMess, "Info", MessageBoxButtons.OK)
                           mFrmDBGet.Dispose()
                           Return
                        End If

                        ' IS_FIRMA is read from the first case row only. It is used for every
                        ' row's interest and for choosing between company and contact as the
                        ' customer.
                        Dim IS_FIRMA As Boolean = GetValue(dtBill.Rows(0), "IS_FIRMA")
                        ' These columns are added to the fetched case table. For each row, the
                        ' closing date is written into TRAZ_DATUM_PLACANJA, and that row is passed
                        ' to the interest calculation.
                        dtBill.Columns.Add("TRAZ_DATUM_PLACANJA", GetType(DateTime))
                        dtBill.Columns.Add("DOC_OPIS", GetType(String))
                        dtBill.Columns.Add("TIP_GROUP", GetType(String))
                        dtBill.Columns.Add("INDEX", GetType(Integer))
                        Dim _FIN_ARTIKL As FIN_Artical
                        For i = 0 To cntBILL - 1
                           Dim TIP As Integer = GetValue(dtBill.Rows(i), "TIP")
                           Dim Datum_VALUTA As Date = GetValue(dtBill.Rows(i), "TRAZ_DATUM_VALUTA")
                           Dim DatumNastanka As Date = GetValue(dtBill.Rows(i), "TRAZ_DATUM")
                           Dim Datum_ZATVARANJA As Date
                           ' A row with no closing date is treated as closing now. Its interest
                           ' then runs up to the moment of import.
                           If GetValue(dtBill.Rows(i), "TRAZ_DATUM_ZATVARANJA") Is Nothing Then
                              Datum_ZATVARANJA = Now
                           Else
                              Datum_ZATVARANJA = GetValue(dtBill.Rows(i), "TRAZ_DATUM_ZATVARANJA")
                           End If

                           ' TIP 1 is a claim and TIP 2 is a cost, and both get INDEX 1 in group
                           ' "GLAVNICA I TROŠKOVI". TIP 4 is a payment with INDEX -1 in group
                           ' "UPLATE", and it gets no bill line and no interest.
                           If TIP = 1 Then
                              dtBill.Rows(i).Item("DOC_OPIS") = "TRAŽBINA BROJ " + GetValue(dtBill.Rows(i), "TRAZ_NAZIV")
                              dtBill.Rows(i).Item("TIP_GROUP") = "GLAVNICA I TROŠKOVI"
                              dtBill.Rows(i).Item("INDEX") = 1
                              _FIN_ARTIKL = _FIN_ART_CB_TRAZ
                           ElseIf TIP = 2 Then
                              dtBill.Rows(i).Item("DOC_OPIS") = "TROŠAK - " + GetValue(dtBill.Rows(i), "TRAZ_NAZIV")
                              dtBill.Rows(i).Item("TIP_GROUP") = "GLAVNICA I TROŠKOVI"
                              dtBill.Rows(i).Item("INDEX") = 1
                              Dim TAX_VALUE As Double = GetValue(dtBill.Rows(i), "TAX_VALUE")
                              ' A cost with a TAX_VALUE of 0 uses the tax-free cost article. Any
                              ' other value uses the article with VAT.
                              If TAX_VALUE = 0 Then
                                 _FIN_ARTIKL = _FIN_ART_CB_TROS_0
                              Else
                                 _FIN_ARTIKL = _FIN_ART_CB_TROS_PDV
                              End If
                           ElseIf TIP = 4 Then
                              dtBill.Rows(i).Item("DOC_OPIS") = "UPLATA - " + GetValue(dtBill.Rows(i), "TRAZ_NAZIV")
                              dtBill.Rows(i).Item("TIP_GROUP") = "UPLATE"
                              dtBill.Rows(i).Item("INDEX") = -1
                           End If


                           If TIP <> 4 Then
                              ' Interest on every claim and cost is summed into one amount, from
                              ' the due date to the closing date (009 ends each slice at the row's
                              ' TRAZ_DATUM_PLACANJA).
                              dtBill.Rows(i).Item("TRAZ_DATUM_PLACANJA") = Datum_ZATVARANJA
                              KamatNaSveDo += IzracunKamata.mod_Global.GetKamataIznos(IS_FIRMA, Datum_VALUTA, Datum_ZATVARANJA, 0, G_Postavke_LOCAL.EXTERN_CASE_BLUE, dtBill.Rows(i), False)

                              ' Each claim or cost becomes one line with quantity 1 and no
                              ' discount. Its description is the case row's TRAZ_NAZIV.
                              Dim newRow_VP As DataRow
                              newRow_VP = m_dtDataSource.Rows.Add()
                              newRow_VP("ID") = 0
                              newRow_VP("NAZIV") = _FIN_ARTIKL.NAZIV
                              newRow_VP("OPIS") = GetValue(dtBill.Rows(i), "TRAZ_NAZIV")
                              newRow_VP("ARTIKAL_ID") = _FIN_ARTIKL.ArticleID
                              newRow_VP("CODE") = _FIN_ARTIKL.SIFRA
                              newRow_VP("QUANTITY") = 1
                              newRow_VP("RABAT") = 0
                              newRow_VP("JED_MJERE") = _FIN_ARTIKL.MJERA
                              newRow_VP("QUANTITY_SKL") = 0

                              If _FIN_ARTIKL.PP_IZNOS > 0 Then newRow_VP("HAVE_PP") = True
                              If _FIN_ARTIKL.TAX_IS_PP_MARZA = True Then
                                 newRow_VP("PP_MARZA_NABAVNA_CIJENA") = _FIN_ARTIKL.PRICE_NABAVA
                                 newRow_VP("HAVE_PP_MARZA") = True
                              Else
                                 newRow_VP("PP_MARZA_NABAVNA_CIJENA") = 0
                                 newRow_VP("HAVE_PP_MARZA") = False
                              End If
                              newRow_VP("PDV") = _FIN_ARTIKL.TAX_value
                              newRow_VP("PNP") = _FIN_ARTIKL.TAX_PNP_VALUE
                              newRow_VP("PDV_ID") = _FIN_ARTIKL.TAXES_ID
                              newRow_VP("PAKIRANJE") = _FIN_ARTIKL.ART_PAKIRANJE
                              newRow_VP("PAK_NUM") = newRow_VP("QUANTITY") / newRow_VP("PAKIRANJE")
                              ' For a service article, the case balance TRAZ_SALDO is taken as the
                              ' gross amount. For a goods article, the article's own prices are
                              ' used and the balance is not.
                              If _FIN_ARTIKL.IS_USLUGA = True Then
                                 Dim CENA As Double = GetValue(dtBill.Rows(i), "TRAZ_SALDO")
                                 newRow_VP("MPC") = CENA
                                 newRow_VP("MPC_RABAT") = CENA

                                 ' The net price is taken back out of the gross amount. TRAZ_SALDO
                                 ' 125 with 25% VAT gives PRICE 100, while on the tax-free cost
                                 ' article PRICE equals the balance.
                                 newRow_VP("PRICE") = CENA / (1 + (_FIN_ARTIKL.TAX_value / 100) + (_FIN_ARTIKL.TAX_PNP_VALUE / 100))
                                 newRow_VP("IS_USLUGA") = True
                              Else
                                 newRow_VP("PRICE") = _FIN_ARTIKL.PRICE
                                 newRow_VP("MPC") = _FIN_ARTIKL.MPC
                                 newRow_VP("IS_USLUGA") = False

                              End If
                              newRow_VP("ART_PN") = _FIN_ARTIKL.POVRATNA_NAKNADA

                              newRow_VP("PRICE_RABAT") = newRow_VP("PRICE")
                              newRow_VP("TOTAL") = RoundDecimal(newRow_VP("PRICE_RABAT"), 2)
                              ' With the discount fixed at 0, this is the ART_PN-aware formula
                              ' used for imported articles, and it leaves MPC_RABAT equal to MPC.
                              newRow_VP("MPC_RABAT") = (newRow_VP("MPC") - newRow_VP("ART_PN")) + newRow_VP("ART_PN")

                              newRow_VP("TOTAL_MPC") = newRow_VP("MPC_RABAT") * newRow_VP("QUANTITY")
                              If newRow_VP("TOTAL_MPC") > 0 Then
                                 newRow_VP("TOTAL_MPC") = System.Math.Round(newRow_VP("TOTAL_MPC") + 0.0001, 2)
                              Else
                                 newRow_VP("TOTAL_MPC") = System.Math.Round(newRow_VP("TOTAL_MPC") - 0.0001, 2)
                              End If
                              newRow_VP("DELETED") = False
                              newRow_VP("DELETE") = "BRIŠI"

                           End If
                        Next
                        ' The interest line is added only when the summed interest is positive, so
                        ' a case with no interest gets no CB_KAM line.
                        If KamatNaSveDo > 0 Then
                           _FIN_ARTIKL = _FIN_ART_CB_KAM
                           Dim newRow_VP As DataRow
                           newRow_VP = m_dtDataSource.Rows.Add()
                           newRow_VP("ID") = 0
                           newRow_VP("NAZIV") = _FIN_ARTIKL.NAZIV
                           newRow_VP("OPIS") = "Kamate na glavnicu i troškove"
                           newRow_VP("ARTIKAL_ID") = _FIN_ARTIKL.ArticleID
                           newRow_VP("CODE") = _FIN_ARTIKL.SIFRA
                           newRow_VP("QUANTITY") = 1
                           newRow_VP("RABAT") = 0
                           newRow_VP("JED_MJERE") = _FIN_ARTIKL.MJERA
                           newRow_VP("QUANTITY_SKL") = 0

                           If _FIN_ARTIKL.PP_IZNOS > 0 Then newRow_VP("HAVE_PP") = True
                           If _FIN_ARTIKL.TAX_IS_PP_MARZA = True Then
                              newRow_VP("PP_MARZA_NABAVNA_CIJENA") = _FIN_ARTIKL.PRICE_NABAVA
                              newRow_VP("HAVE_PP_MARZA") = True
                           Else
                              newRow_VP("PP_MARZA_NABAVNA_CIJENA") = 0
                              newRow_VP("HAVE_PP_MARZA") = False
                           End If
                           newRow_VP("PDV") = _FIN_ARTIKL.TAX_value
                           newRow_VP("PNP") = _FIN_ARTIKL.TAX_PNP_VALUE
                           newRow_VP("PDV_ID") = _FIN_ARTIKL.TAXES_ID
                           newRow_VP("PAKIRANJE") = _FIN_ARTIKL.ART_PAKIRANJE
                           newRow_VP("PAK_NUM") = newRow_VP("QUANTITY") / newRow_VP("PAKIRANJE")
                           If _FIN_ARTIKL.IS_USLUGA = True Then
                              ' The interest sum is the line's gross amount. With 0% tax on
                              ' CB_KAM, an interest of 50 gives PRICE and MPC of 50.
                              Dim CENA As Double = KamatNaSveDo
                              newRow_VP("MPC") = CENA
                              newRow_VP("MPC_RABAT") = CENA

                              newRow_VP("PRICE") = CENA / (1 + (_FIN_ARTIKL.TAX_value / 100) + (_FIN_ARTIKL.TAX_PNP_VALUE / 100))
                              newRow_VP("IS_USLUGA") = True
                           Else
                              newRow_VP("PRICE") = _FIN_ARTIKL.PRICE
                              newRow_VP("MPC") = _FIN_ARTIKL.MPC
                              newRow_VP("IS_USLUGA") = False

                           End If
                           newRow_VP("ART_PN") = _FIN_ARTIKL.POVRATNA_NAKNADA

                           newRow_VP("PRICE_RABAT") = newRow_VP("PRICE")
                           newRow_VP("TOTAL") = RoundDecimal(newRow_VP("PRICE_RABAT"), 2)
                           newRow_VP("MPC_RABAT") = (newRow_VP("MPC") - newRow_VP("ART_PN")) + newRow_VP("ART_PN")

                           newRow_VP("TOTAL_MPC") = newRow_VP("MPC_RABAT") * newRow_VP("QUANTITY")
                           If newRow_VP("TOTAL_MPC") > 0 Then
                              newRow_VP("TOTAL_MPC") = System.Math.Round(newRow_VP("TOTAL_MPC") + 0.0001, 2)
                           Else
                              newRow_VP("TOTAL_MPC") = System.Math.Round(newRow_VP("TOTAL_MPC") - 0.0001, 2)
                           End If
                           newRow_VP("DELETED") = False
                           newRow_VP("DELETE") = "BRIŠI"


                        End If

                        ' A failure while fetching or creating the customer is reported. The bill
                        ' lines stay, and the bill keeps its previous customer.
                        Try
                           ' The customer is the STR_ID from the first case row. The first fetch
                           ' form is disposed, and the variable is reused for this second fetch,
                           ' which the Dispose after this block then releases.
                           Dim StrankaId As Integer = GetValue(dtBill.Rows(0), "STR_ID")
                           mFrmDBGet.Dispose()
                           mFrmDBGet = New DRATATO.frm_BASE_DB_Get()
                           mFrmDBGet.SetAction(9993, StrankaId)
                           mFrmDBGet.ShowDialog()
                           If mFrmDBGet.isOK Then
                              dtBill = CType(mFrmDBGet.ResObj, DataTable)
                              Dim CompanyName As String = GetValue(dtBill.Rows(0), "STR_NAZIV")
                              Dim CompanyStreet As String = GetValue(dtBill.Rows(0), "STR_ADRESA")
                              Dim CompanyZIP As String = GetValue(dtBill.Rows(0), "STR_ZIP")
                              Dim CompanyTown As String = GetValue(dtBill.Rows(0), "STR_MJESTO")
                              Dim CompanyOIB As String = GetValue(dtBill.Rows(0), "STR_OIB")
                              Dim dt As DataTable
                              ' This lookup builds its data module from
                              ' G_Postavke_LOCAL.ConnectionString, while the project import builds
                              ' it from G_ConString.
                              Dim mDal_BASE = New DAL_DB_BASE_MODUL(G_Postavke_LOCAL.ConnectionString)
                              ' A company is matched or created when the case says IS_FIRMA.
                              ' Otherwise a contact is, from the same name, address and OIB
                              ' fields.
                              If IS_FIRMA Then
                                 dt = mDal_BASE.BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(CompanyName, CompanyStreet,
                                                                                                CompanyZIP, CompanyTown, CompanyOIB, "")

                                 m_Bill.COMPANY_ID = GetValue(dt.Rows(0), "COMPANY_ID")
                                 lblCompany.Text = GetStringValue(dt.Rows(0), "CompanyName")
                              Else
                                 dt = mDal_BASE.BASE_CONTACT_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(CompanyName, CompanyStreet,
                                                                                                CompanyZIP, CompanyTown, CompanyOIB)
                                 m_Bill.CONTACT_ID = GetValue(dt.Rows(0), "ID")
                                 lblContact.Text = GetStringValue(dt.Rows(0), "CONTACT_NAME")
                              End If
                           Else
                              ' A failed customer fetch is only reported. The lines already added
                              ' stay on the bill.
                              MessageBox.Show(mFrmDBGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                           End If
                        Catch ex As Exception
                           MessageBox.Show(mod_Log.ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End Try


                     End If
                     mFrmDBGet.Dispose()
                     ' Totals are recomputed even when the case fetch failed. UpdateData then
                     ' commits any pending grid edits to the bound table.
                     Recalculate_Bill()
                     grdStavke.UpdateData()
                  Catch ex As Exception
                     ' An error anywhere in the case import after the search list closes is shown
                     ' here. Lines added before the error stay in m_dtDataSource.
                     MessageBox.Show(mod_Log.ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                  End Try


               End If
            End If

         ElseIf mBaseChosingForm.OptionChosed = 4 Then
            ' This branch is reached only when the chooser closes without OK, so option 4 exits
            ' the same way as closing the chooser.
            Return
         End If

      Catch ex As Exception
         ' Only the exception's message text is shown here, unlike the inner handlers, which
         ' format the whole exception through mod_Log.ExceptionMessage.
         SHOW_EXCEPTION_MESSAGE(ex.Message)
      End Try
   End Sub

End Class

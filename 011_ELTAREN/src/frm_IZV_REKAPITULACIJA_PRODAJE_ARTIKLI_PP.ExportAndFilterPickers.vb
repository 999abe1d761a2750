' Drives the user-facing parts of a sales-by-article report form: Excel export of the grid, the
' grid's filter row and select-all, and a set of filter pickers. Each picker checkbox shows its
' panel and, once m_FORM_LOADED is set, opens a list dialog whose choice is written into the
' shared m_Filter and shown in a label. A BackgroundWorker walks M_DT_RES and looks up a purchase
' price for each row. It sends each row index to the progress form. When the worker completes, the
' rows are grouped by article and their purchase amounts are summed into a table bound to
' grdItems. FIN_BillAvansItem reads a bill advance line from a DataRow and inserts it through
' DAL_DB_FINANCE, keeping the returned ID.
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Data
Imports System.Data.SqlClient
Imports DRATATO
Imports System.ComponentModel

Partial Public Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP
    Inherits System.Windows.Forms.Form

#Region "FIELDS"
#End Region


    ''' <summary>
    ''' Exits without a message if the logged user may not export or cancels the save dialog.
    ''' Otherwise it writes the filter description m_FilterIspis as a title in row 0, column 0,
    ''' writes the grid below it and saves the workbook. Errors reset the cursor and are shown in a
    ''' message box rather than rethrown.
    ''' </summary>
    Private Sub btnExportExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExportExcel.Click
        Try
            If Not G_Korisnik_Logged.CanExportToExcell Then Exit Sub


            Dim m_fname As String
            Dim m_SaveFile As New SaveFileDialog

            With m_SaveFile
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If m_SaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_fname = m_SaveFile.FileName
            Else
                Exit Sub
            End If


            Dim m_Workbook As New Infragistics.Documents.Excel.Workbook
            Dim m_WorkSheet = m_Workbook.Worksheets.Add("Artikli")

            m_WorkSheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            ' Font height here is in twips, so 300 gives a 15-point title.
            m_WorkSheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            m_WorkSheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' Export starts at row 1, column 0, so the title written into row 0 is not
            ' overwritten.
            Me.UltraGridExcelExporter1.Export(Me.grdItems, m_WorkSheet, 1, 0)

            m_Workbook.Save(m_fname)

            Cursor.Current = Cursors.Default


            ' Answering Yes starts the saved file itself as the process, so the shell opens it
            ' with the program associated with .xls.
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & (ControlChars.Cr + ControlChars.Lf) & m_fname & (ControlChars.Cr + ControlChars.Lf) & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                Dim newProc As New Process()
                ' Chr(34) quotes the path so a file name containing spaces stays one argument.
                newProc.StartInfo.Arguments = Chr(34) & m_fname & Chr(34) & " /e"
                newProc.StartInfo.FileName = m_fname
                newProc.Start()


            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Unticking only hides the panel and leaves m_Filter.GROUP_ID and GROUP as they were.
    ''' </summary>
    Private Sub cbGrupaArtikala_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbGrupaArtikala.CheckedChanged
        Me.panGroup.Visible = Me.cbGrupaArtikala.Checked

        ' The m_FORM_LOADED check stops the picker dialog from opening when the checkbox state is
        ' set during form loading.
        If Me.cbGrupaArtikala.Checked And m_FORM_LOADED Then
            Call btnListGrupe_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Fills the filter only when the dialog returns OK and a row is active. The filter takes
    ''' CHOSED_ID and CHOSED_NAME, while the label reads AG_NAME from the picker grid's active row.
    ''' </summary>
    Private Sub btnListGrupe_Click(sender As System.Object, e As System.EventArgs) Handles btnListGrupe.Click
        Try
            Dim _frmList As New frm_FIN_ArtikalGrupaLista(True)
            If _frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frmList.grdItems.ActiveRow IsNot Nothing Then
                    Me.m_Filter.GROUP_ID = _frmList.CHOSED_ID
                    Me.m_Filter.GROUP = _frmList.CHOSED_NAME
                    Me.lblGrupa.Text = GetValue(_frmList.grdItems.ActiveRow, "AG_NAME")
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only toggles the panel, because the premises values are filled by the payment device picker
    ''' in btnListaNU_Click.
    ''' </summary>
    Private Sub cbPoslovniProstor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbPoslovniProstor.CheckedChanged
        Me.panPoslovniProstor.Visible = Me.cbPoslovniProstor.Checked
    End Sub

    ''' <summary>
    ''' Saves the two-line POS print choice into the fiscalisation config as soon as the box
    ''' changes. Changes made before m_FORM_LOADED is set are not saved, so loading the form does
    ''' not rewrite the stored value. Any error is ignored.
    ''' </summary>
    Private Sub cb_POS_PRINT_TWO_ROWS_CheckedChanged(sender As Object, e As EventArgs) Handles cb_POS_PRINT_TWO_ROWS.CheckedChanged
        Try
            If Me.m_FORM_LOADED Then
                varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = Me.cb_POS_PRINT_TWO_ROWS.Checked
                mod_Functions.Save_varConfig_FISKALIZACIJA_Params()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbCompany_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbCompanyKupac.CheckedChanged
        Me.panCompanyKupac.Visible = Me.cbCompanyKupac.Checked
        If Me.cbCompanyKupac.Checked And m_FORM_LOADED Then
            Call btnListComp_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Only a CHOSED_COMPANY_ID above 0 is accepted, so an OK with no chosen company (ID 0) keeps
    ''' the previous customer filter.
    ''' </summary>
    Private Sub btnListComp_Click(sender As System.Object, e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim _frm As New frm_BASE_CompanyList(1, True, False)
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frm.CHOSED_COMPANY_ID > 0 Then
                    Me.m_Filter.CompanyName = _frm.CHOSED_COMPANY_NAME
                    lblCompanyKupac.Text = _frm.CHOSED_COMPANY_NAME
                    Me.m_Filter.CompanyID = _frm.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same company list and the same ID &gt; 0 rule as the customer picker, but writes
    ''' the supplier fields of m_Filter.
    ''' </summary>
    Private Sub btnListCompDobavljac_Click(sender As System.Object, e As System.EventArgs) Handles btnListCompDobavljac.Click
        Try
            Dim _frm As New frm_BASE_CompanyList(1, True, False)
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frm.CHOSED_COMPANY_ID > 0 Then
                    Me.m_Filter.CompanyName_DOBAVLJAC = _frm.CHOSED_COMPANY_NAME
                    lblCompanyDobavljac.Text = _frm.CHOSED_COMPANY_NAME
                    Me.m_Filter.CompanyID_DOBAVLJAC = _frm.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbCompanyDobavljac_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbCompanyDobavljac.CheckedChanged
        Me.panCompanyDobavljac.Visible = Me.cbCompanyDobavljac.Checked

        If Me.cbCompanyDobavljac.Checked And m_FORM_LOADED Then
            Call btnListCompDobavljac_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens details for whichever customer ID is currently in m_Filter, including one left over
    ''' after the checkbox was unticked.
    ''' </summary>
    Private Sub lblCompanyKupac_Click(sender As System.Object, e As System.EventArgs) Handles lblCompanyKupac.Click
        Call ShowCompanyDetail(m_Filter.CompanyID)
    End Sub

    Private Sub lblCompanyDobavljac_Click(sender As System.Object, e As System.EventArgs) Handles lblCompanyDobavljac.Click
        Call ShowCompanyDetail(m_Filter.CompanyID_DOBAVLJAC)
    End Sub

    ''' <summary>
    ''' Each click flips FILTER_ACTIVE and swaps the button image. Operator and UI type are set the
    ''' same way in both branches; only AllowRowFiltering differs. Exceptions are ignored.
    ''' </summary>
    Private Sub btnFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnFilter.Click
        Try

            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL

                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

            Else
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER

                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

                Dim _band As Infragistics.Win.UltraWinGrid.UltraGridBand

                ' Turning filtering off also clears the column filters of every band, so rows
                ' hidden by an earlier filter row show again.
                For Each _band In Me.grdItems.DisplayLayout.Bands
                    _band.ColumnFilters.ClearAllFilters()
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbNaplatniUredjaj_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbNaplatniUredjaj.CheckedChanged
        Me.panNU.Visible = Me.cbNaplatniUredjaj.Checked

        If Me.cbNaplatniUredjaj.Checked And m_FORM_LOADED Then
            Call btnListaNU_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' A payment device belongs to a business premises, so choosing one also ticks
    ''' cbPoslovniProstor, which shows its panel. It then fills both the device and the premises
    ''' IDs, codes and labels from the same dialog result.
    ''' </summary>
    Private Sub btnListaNU_Click(sender As System.Object, e As System.EventArgs) Handles btnListaNU.Click
        Try
            Dim _frm As New frm_FIS_NaplatniUredjajLista(True, Nothing)
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.cbPoslovniProstor.Checked = True

                Me.m_Filter.NAPLATNI_UREDJAJ_ID = _frm.CHOSED_NU_ID
                Me.m_Filter.POSLOVNI_PROSTOR_ID = _frm.CHOSED_PP_ID

                Me.m_Filter.NAPLATNI_UREDJAJ = _frm.CHOSED_OZNAKA_NU
                Me.m_Filter.POSLOVNI_PROSTOR = _frm.CHOSED_OZNAKA_PP

                Me.lblOznaka_NU.Text = _frm.CHOSED_OZNAKA_NU
                Me.lblPoslovniProstor.Text = _frm.CHOSED_OZNAKA_PP


            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "GRID"

    ''' <summary>
    ''' bIsInAction marks selection changes made by this loop, so grdContacts_AfterSelectChange does
    ''' not untick the box halfway through. Ticking selects every row, but unticking deselects
    ''' nothing.
    ''' </summary>
    Private Sub cbSelectAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbSelectAll.CheckedChanged
        Try

            If bIsInAction = False And Me.cbSelectAll.Checked = True Then

                bIsInAction = True
                For index As Integer = 0 To Me.grdItems.Rows.Count - 1
                    Me.grdItems.Rows(index).Selected = True
                Next
                bIsInAction = False
            End If

        Catch ex As Exception
            ' The flag is reset on error too; otherwise later manual selections would never untick
            ' cbSelectAll.
            bIsInAction = False
        End Try

    End Sub

    ''' <summary>
    ''' Any selection change the user makes while select-all is ticked unticks it, so the box only
    ''' stays ticked while every row is selected by the loop above.
    ''' </summary>
    Private Sub grdContacts_AfterSelectChange(sender As System.Object, e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grdItems.AfterSelectChange
        If Me.cbSelectAll.Checked And bIsInAction = False Then
            Me.cbSelectAll.Checked = False
        End If
    End Sub

#End Region


#Region "BACKGROUND WORKER PRINT"
    'http://www.codeproject.com/Articles/99627/Avoiding-many-UI-update-problems-when-using-BackgroundWorker-for-asynchronous-workload
    Private Sub bwWORK_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        ' Runs on the worker thread and adds PRICE_NABAVA and NABAVNI_IZNOS to every row of
        ' M_DT_RES. It touches the UI only through Invoke and ReportProgress. The outer Catch
        ' swallows anything that escapes the loop.
        Try

            Dim m_oDb As New DAL_DB_FINANCE(G_ConString)

            ' Both columns are added together, so testing for one is enough when the work runs
            ' again. Columns.Add with only a name creates String columns, so the numbers stored
            ' here are kept as text and converted back with CDbl when summing.
            If M_DT_RES.Columns.Contains("PRICE_NABAVA") = False Then
                M_DT_RES.Columns.Add("PRICE_NABAVA")
                M_DT_RES.Columns.Add("NABAVNI_IZNOS")
            End If

            Dim BF As New BASE_FILTER
            ' Cancellation is checked once per row, so a cancel stops before the next lookup and
            ' leaves the remaining rows without prices.
            For i As Integer = 0 To M_DT_RES.Rows.Count - 1

                Try
                    If bwWORK.CancellationPending Then
                        Exit For
                    End If

                    ' Each row's article, warehouse, date and bill go into the price lookup's own
                    ' filter, so m_Filter keeps the warehouse and period the user picked.
                    BF.ARTIKL_ID = GetValue(M_DT_RES.Rows(i), "ART_ID")
                    BF.SKLADISTE_ID = GetValue(M_DT_RES.Rows(i), "BL_SKLADISTE_ID")
                    BF.DateFrom = GetValue(M_DT_RES.Rows(i), "BL_DATE_DOCUMENT")
                    BF.BILL_ID = GetValue(M_DT_RES.Rows(i), "BL_ID")

                    m_oDb = New DAL_DB_FINANCE(G_ConString)

                    Dim oRes As DataTable = m_oDb.FIN_ARTICAL_PRICES(BF)
                    ' Only the first row of the price lookup is used as the purchase price for
                    ' this bill line.
                    Dim NABAVNA_CIJENA As Double = GetValue(oRes.Rows(0), "PRICE_NABAVA")

                    Dim KOL As Double = GetValue(M_DT_RES.Rows(i), "BA_COUNT")
                    M_DT_RES.Rows(i)("PRICE_NABAVA") = NABAVNA_CIJENA
                    ' For example, a purchase price of 2.5 and a BA_COUNT of 4 store 10 as the
                    ' purchase amount.
                    M_DT_RES.Rows(i)("NABAVNI_IZNOS") = NABAVNA_CIJENA * KOL

                    ' The percentage argument is always 0. The row index travels in UserState and
                    ' is what bwWORK_ProgressChanged passes to the progress form.
                    bwWORK.ReportProgress(0, i)
                Catch ex As Exception
                    ' A failing row shows its message on the UI thread and the loop moves on. That
                    ' row keeps DBNull in both new columns, which the completion handler counts as
                    ' 0.
                    Me.Invoke(New Action(Of String)(AddressOf Mod_Main.SHOW_EXCEPTION_MESSAGE), ex.Message)
                End Try
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread and is skipped if the progress form is missing or already disposed.
    ''' </summary>
    Private Sub bwWORK_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, whether or not it was cancelled. It closes the
    ''' progress form, then binds the grouped result and shows the filter text.
    ''' </summary>
    Private Sub bwWORK_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()


                Me.lblResult.Text = m_FilterIspis


                ' Groups rows by the pair of article name and ID and sums the purchase amounts,
                ' counting DBNull as 0. For example, article 7 with amounts 10, DBNull and 5
                ' becomes one row with 15.
                Dim query = From row As DataRow In M_DT_RES.Rows
                            Group By ART_NAZIV = row.Field(Of String)("ART_NAZIV"), ART_ID = row.Field(Of Integer)("ART_ID") Into Group
                            Select ART_NAZIV, ART_ID, NABAVNI_IZNOS = Group.Sum(Function(dr) If(dr("NABAVNI_IZNOS") Is DBNull.Value, 0, CDbl(dr("NABAVNI_IZNOS"))))

                ' Clone copies only the columns, so the grid keeps the same schema. Columns other
                ' than name, ID and amount stay DBNull in the grouped rows.
                Dim queryResultDataTable As DataTable = M_DT_RES.Clone()

                For Each ROTI In query
                    ' Name, ID and sum go into the clone's columns of those names, whatever
                    ' their order.
                    Dim oRow As DataRow = queryResultDataTable.NewRow
                    oRow("ART_NAZIV") = ROTI.ART_NAZIV
                    oRow("ART_ID") = ROTI.ART_ID
                    oRow("NABAVNI_IZNOS") = ROTI.NABAVNI_IZNOS
                    queryResultDataTable.Rows.Add(oRow)
                Next

                Me.grdItems.DataSource = queryResultDataTable

                Me.ActiveControl = Me.grdItems
            End If
            ' Counts only rows that pass the grid's row filter, not group-by rows, so the count
            ' follows the active filter row.
            Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows().Length.ToString

        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub cbUser_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbUser.CheckedChanged
        Me.panUser.Visible = Me.cbUser.Checked

        If Me.cbUser.Checked And m_FORM_LOADED Then
            Call btnListUsers_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Accepts only a CHOSED_USER_ID above 0. The label shows the user name after it has been
    ''' stored in m_Filter.Korisnik.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As System.Object, e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim _frm As New frm_BASE_UserList_1(True, True, False)
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frm.CHOSED_USER_ID > 0 Then
                    Me.m_Filter.KorisnikID = _frm.CHOSED_USER_ID
                    Me.m_Filter.Korisnik = _frm.CHOSED_USER
                    lblUserAssign.Text = Me.m_Filter.Korisnik
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The filter and label are updated only when the chosen SKL_ID differs from the current
    ''' m_Filter.SKLADISTE_ID, so picking the same warehouse again changes nothing.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As System.Object, e As System.EventArgs) Handles btnListaSkladista.Click
        Try
            Dim _frm As New frm_RM_SkladisteLista(True, 3) ' 3-PRODAJA
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frm.grdItems.ActiveRow IsNot Nothing Then
                    If Not Me.m_Filter.SKLADISTE_ID = GetValue(_frm.grdItems.ActiveRow, "SKL_ID") Then

                        Me.m_Filter.SKLADISTE = GetValue(_frm.grdItems.ActiveRow, "SKL_NAME")
                        Me.m_Filter.SKLADISTE_ID = GetValue(_frm.grdItems.ActiveRow, "SKL_ID")

                        Me.lblSkladiste.Text = Me.m_Filter.SKLADISTE
                    End If
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbSklasiste_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbSklasiste.CheckedChanged
        Me.panSkladiste.Visible = Me.cbSklasiste.Checked

        If Me.cbSklasiste.Checked And m_FORM_LOADED Then
            Call btnListaSkladista_Click(Nothing, Nothing)
        End If
    End Sub

End Class

''' <summary>
''' Holds one advance line of a bill: advance ID, amount, PDV and tax ID, plus the bill it belongs
''' to. ID stays 0 until Insert stores the value returned by the database layer.
''' </summary>
Public Class FIN_BillAvansItem
    Private m_oDB As DAL_DB_FINANCE
    Public ID As Integer
    Public AVANS_ID As Integer
    Public BL_ID As Integer
    Public AVANS As Double
    Public PDV As Double
    Public AVANS_TAX_ID As Integer

    ''' <summary>
    ''' With a Nothing row all fields keep their zero defaults. BL_ID comes from iBillID rather than
    ''' from the row.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow, ByVal iBillID As Integer)

        Try
            If oRow IsNot Nothing Then
                Me.AVANS_ID = GetValue(oRow, "BAV_AVANS_ID")
                Me.BL_ID = iBillID

                Me.AVANS = GetValue(oRow, "BAV_PRICE")
                Me.PDV = GetValue(oRow, "BAV_PDV")
                Me.AVANS_TAX_ID = GetValue(oRow, "BAV_TAX_ID")

            End If
        Catch ex As Exception
            ' Errors are rethrown as a new Exception that carries the same message and the
            ' original's InnerException.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts through a new DAL_DB_FINANCE on G_ConString and keeps the value returned by
    ''' BILL_AVANSI_Insert as ID. Failures are rethrown the same way as in the constructor.
    ''' </summary>
    Public Sub Insert()
        Dim m_oDB As New DAL_DB_FINANCE(G_ConString)
        Try
            Me.ID = m_oDB.BILL_AVANSI_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

' Imports a supplier document's rows into the receipt form's item grid on a background worker, and
' offers printing, filtering, Excel export and file export for that document. bwWORK_DoWork reads
' the shared table _dt and sets the supplier company and partner document date on m_DODUMENT from
' its first row. It then matches each row to an existing article by code, or creates a new one,
' adds it to the grid and reports the row index as progress. bwWORK_ProgressChanged moves the
' progress form, and bwWORK_RunWorkerCompleted closes it, rebinds the grid to oDV and copies the
' header values into the controls. The print, preview and export handlers all read m_DODUMENT, and
' the print ones act only when m_mode is 2.
Imports System.ComponentModel
Imports System.Math
Imports Infragistics
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports Infragistics.Documents.Excel

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

#Region "Private Variables"

#End Region

    ''' <summary>
    ''' Builds a FIN_Artical from an import row and inserts it, returning the new ArticleID. If any
    ''' step throws, the exception is swallowed and the method returns whatever ArticleID the object
    ''' holds at that point.
    ''' </summary>
    Public Function CreateNewArticle(ByVal oROW As DataRow) As Integer

        Dim oItem As FIN_Artical = New FIN_Artical()
        Dim DAL As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
        Dim DAL_BASE As DAL_DB_BASE_MODUL = New DAL_DB_BASE_MODUL(G_ConString)

        Try


            oItem.NAZIV = GetStringValue(oROW, "ART_NAZIV")
            oItem.OPIS = GetStringValue(oROW, "ART_OPIS")
            ' Each "*!*" token in the imported description becomes a CRLF line break.
            oItem.OPIS = oItem.OPIS.Replace("*!*", vbCrLf)
            oItem.SIFRA_DOBAVLJACA = GetStringValue(oROW, "ART_SIFRA_DOBAVLJACA")
            oItem.MJERA = GetStringValue(oROW, "ART_MJERA")
            ' With no TAX_VALUE in the row, the configured default tax id and its rate are used.
            ' Otherwise the tax id is looked up from the row's TAX_VALUE and TAX_PNP_VALUE.
            If GetValue(oROW, "TAX_VALUE") Is Nothing Then
                oItem.TAXES_ID = G_Postavke_DB.DEFAULT_TAX_ID
                oItem.TAX_value = GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID)
            Else
                oItem.TAXES_ID = DAL_BASE.BASE_TAXES_GetByValue(GetValue(oROW, "TAX_VALUE"), GetValue(oROW, "TAX_PNP_VALUE"), False)
            End If

            oItem.PRICE_NABAVA = GetValue(oROW, "ART_PRICE_NABAVA")
            oItem.ART_PAKIRANJE = GetValue(oROW, "ART_PAKIRANJE")
            oItem.SIFRA = GetStringValue(oROW, "ART_SIFRA")


            ' A packaging quantity of zero is stored as 1.
            If oItem.ART_PAKIRANJE = 0.0 Then oItem.ART_PAKIRANJE = 1.0

            If oItem.MPC = 0.0 And oItem.PRICE <> 0.0 Then
                oItem.MPC = oItem.PRICE * (1.0 + oItem.TAX_value / 100)
            ElseIf oItem.MPC <> 0.0 And oItem.PRICE = 0.0 Then
                oItem.PRICE = oItem.MPC * 100.0 / (100.0 + oItem.TAX_value)
            End If
            ' The article group is resolved by its name from the AG_NAME column.
            oItem.GROUP_ID = DAL.ARTIKALGRUPE_GetByName(GetValue(oROW, "AG_NAME"))
            oItem.BAR_KOD = GetValue(oROW, "ART_BAR_KOD")
            oItem.IS_USLUGA = GetValue(oROW, "ART_IS_USLUGA")
            oItem.IS_ROBA = GetValue(oROW, "ART_IS_ROBA")
            oItem.IS_MATERIJAL = GetValue(oROW, "ART_IS_MATERIJAL")

            oItem.POVRATNA_NAKNADA = GetValue(oROW, "ART_POVRATNA_NAKNADA")
            oItem.MPC = GetValue(oROW, "SDS_PRICE_JED_PRODAJNI_MPC")
            ' Net price is the retail price minus the return fee, divided by one plus the tax
            ' rate. The rate comes from the row, or from the default tax when the row has none.
            ' Example: MPC 12.50, fee 0.50, tax 25 gives 12.00 / 1.25 = 9.60.
            oItem.PRICE = ((oItem.MPC - oItem.POVRATNA_NAKNADA) / (1 + (If(GetValue(oROW, "TAX_VALUE") Is Nothing, oItem.TAX_value, GetValue(oROW, "TAX_VALUE")) / 100)))
            oItem.ISACTIVE = True

            oItem.JAMSTVO = GetValue(oROW, "ART_JAMSTVO")
            oItem.PP_PERCENTAGE = GetValue(oROW, "ART_PP_PERCENTAGE")

            oItem.DRZAVA_PORJEKLA = GetValue(oROW, "ART_ZEMLJA_PORJEKLA")

            ' Insert is expected to fill ArticleID, which is returned next.
            oItem.Insert()

            Return oItem.ArticleID

        Catch ex As Exception
            Return oItem.ArticleID
        End Try

    End Function

    Private Sub bwWORK_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Try
            Dim DAL As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

            ' Header data (company, label, partner date) is taken from the first row only.
            If _dt.Rows.Count > 0 Then
                Dim COMPANY_OIB As String = GetStringValue(_dt.Rows(0), "COMPANY_OIB")
                If COMPANY_OIB <> "" Then
                    Dim DAL_Base As DAL_DB_BASE_MODUL = New DAL_DB_BASE_MODUL(DRATATO.mod_Global.G_ConString)
                    ' The supplier is found by its OIB; when no company matches, m_DODUMENT keeps
                    ' its previous company.
                    Dim oDT As DataTable = DAL_Base.COMPANY_GetByOIB(COMPANY_OIB)
                    If oDT.Rows.Count > 0 Then
                        m_DODUMENT.COMPANY_ID = GetValue(oDT.Rows(0), "COMPANY_ID")
                        m_DODUMENT.COMPANY_NAME = GetValue(oDT.Rows(0), "CompanyName")
                    End If
                End If
                Try
                    ' DoWork runs on a worker thread, so the label is set through Invoke on the
                    ' form's UI thread.
                    Me.Invoke(New MethodInvoker(Sub() txtDobavljacLabel.Text = GetStringValue(_dt.Rows(0), "DOC_LABEL")))
                    Dim ss As String = GetStringValue(_dt.Rows(0), "DOC_DATE")
                    Dim DatePartner As Date
                    ' DOC_DATE is read as yyyyMMdd: four digits of year, then two of month and two
                    ' of day. Any other length leaves DatePartner at the default Date value. A
                    ' malformed 8-character string throws, and the inner Catch skips the
                    ' assignment below.
                    If ss.Length = 8 Then
                        DatePartner = New Date(CType(ss.Substring(0, 4), Integer), CType(ss.Substring(4, 2), Integer), CType(ss.Substring(6, 2), Integer))
                    End If
                    m_DODUMENT.DATE_PARTNER_DOCUMENT = DatePartner
                Catch ex As Exception

                End Try
            End If

            For I As Integer = 0 To _dt.Rows.Count - 1

                Try
                    Dim ART_ID As Integer = 0
                    Dim ART_SIFRA As String = GetValue(_dt.Rows(I), "ART_SIFRA")
                    Dim ART_NAZIV As String = GetValue(_dt.Rows(I), "ART_NAZIV")
                    Dim STAVKA_COUNT As Double
                    Dim ART_NAZIV2 As String
                    Dim PRICE_NABAVA As Double = GetValue(_dt.Rows(I), "PRICE_NABAVA")
                    STAVKA_COUNT = GetValue(_dt.Rows(I), "STAVKA_COUNT")

                    ' An article is matched by code first; the name is then compared without
                    ' regard to case.
                    Dim dt1 As DataTable = DAL.FIN_ARTIKLI_GetBySifra(ART_SIFRA)
                    If dt1.Rows.Count > 0 Then
                        ART_NAZIV2 = GetValue(dt1.Rows(0), "ART_NAZIV")
                        If ART_NAZIV2.ToUpper.Equals(ART_NAZIV.ToUpper) Then
                            ART_ID = GetValue(dt1.Rows(0), "ART_ID")
                        Else
                            ' Same code with a different name asks the user. Answering No leaves
                            ' ART_ID at 0, so a new article is created below.
                            If MessageBox.Show("Artikal ima istu šifru: '" & ART_SIFRA & "' ali različit naziv. " & vbCrLf & "Da li je artikal '" & ART_NAZIV & "' istovjetan artiklu iz liste artikala pod nazivom '" & ART_NAZIV2 & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                ART_ID = GetValue(dt1.Rows(0), "ART_ID")
                            End If
                        End If
                    End If

                    ' Rows with no matching article, or with a rejected match, get a new article
                    ' from the row's data.
                    If ART_ID = 0 Then ART_ID = CreateNewArticleTelravoDoc(_dt.Rows(I))

                    ' The sale retail price from the file is passed only when the import setting
                    ' SP_IMPORT_MPC_PRIMKA is on; otherwise 0 is passed.
                    If G_RM_POSTAVKE.SP_IMPORT_MPC_PRIMKA Then
                        Dim STAVKA_PRODAJNI_MPC As Double
                        STAVKA_PRODAJNI_MPC = GetValue(_dt.Rows(I), "STAVKA_PRODAJNI_MPC")
                        ' The quantity is made positive, so a row with -5 adds 5.
                        AddArticleToGrid(ART_ID, Math.Abs(STAVKA_COUNT), PRICE_NABAVA, STAVKA_PRODAJNI_MPC)
                    Else
                        AddArticleToGrid(ART_ID, Math.Abs(STAVKA_COUNT), PRICE_NABAVA, 0)
                    End If


                Catch ex As Exception
                    ' A failing row is reported by its 1-based number and skipped, and the loop
                    ' goes on with the next row.
                    MessageBox.Show("Stavka " & (I + 1).ToString & " nije učitana: " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                ' The zero-based row index travels as UserState and becomes the progress position
                ' in bwWORK_ProgressChanged.
                bwWORK.ReportProgress(0, I)

            Next

        Catch ex As Exception
            ' Passed on to bwWORK_RunWorkerCompleted as e.Error.
            Throw
        End Try

    End Sub

    Private Sub bwWORK_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged

        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    ' Errors while updating the progress form are ignored so they cannot stop the
                    ' import.
                    _FRM_PROGRESS.SetProgres(CType(e.UserState, Integer), 0)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bwWORK_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        Try
            ' Recalculation and grid focus happen only while the progress form is still
            ' undisposed.
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                Recalculate_Document_Data()

                Me.ActiveControl = grdStavke
            End If

            ' Rebinding to oDV shows the rows added during the import.
            grdStavke.DataSource = oDV
            lblCompany.Text = m_DODUMENT.COMPANY_NAME
            dtDateDobavljac.Value = m_DODUMENT.DATE_PARTNER_DOCUMENT
            ' The caption counts only rows that pass the current filter, leaving out group-by
            ' rows.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
            ' A run that ended on an error is reported.
            If e.Error IsNot Nothing Then SHOW_EXCEPTION_MESSAGE(e.Error.Message)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The chosen currency and rate are applied only when the list closes with OK and a row is
    ''' active. ResetTecaj runs after the new rate is stored on m_DODUMENT and shown in neTecaj.
    ''' </summary>
    Private Sub btnListValute_Click(sender As Object, e As EventArgs) Handles btnListValute.Click
        Try
            Dim f As DRATATO.frm_BASE_ValutaLista_O = New DRATATO.frm_BASE_ValutaLista_O(True)
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If f.grdItems.ActiveRow IsNot Nothing Then
                    m_DODUMENT.VALUTA_ID = f.CHOSED_VALUTA_ID
                    m_DODUMENT.VALUTA_TECAJ = f.CHOSED_VALUTA_TECAJ
                    m_DODUMENT.VALUTA_NAZIV = f.CHOSED_VALUTA_NAME

                    lblValuta.Text = m_DODUMENT.VALUTA_NAZIV
                    neTecaj.Value = m_DODUMENT.VALUTA_TECAJ
                    ResetTecaj()

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reapplies the grid layout so the column-fit setting takes effect.
    ''' </summary>
    Private Sub cbColumnFitWindow_CheckedChanged(sender As Object, e As EventArgs) Handles cbColumnFitWindow.CheckedChanged
        SetDataGridAppearence_STAVKE()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Printing is allowed only when m_mode is 2.
            If m_mode <> 2 Then Exit Sub
            Dim ReportTest As LocalReport = New LocalReport
            Dim f As frm_Report = New frm_Report
            ' The report is printed only if RM_ISPIS_PRIMKA_VALUTA reports that it filled the
            ' viewer's local report.
            If f.RM_ISPIS_PRIMKA_VALUTA(f.rptViewer.LocalReport, m_DODUMENT) Then
                Dim oPrint As New BASE_PrintReport
                oPrint.PrintReport(f.rptViewer.LocalReport, 1, "", "")
            End If
            f.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreview_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Try
            If m_mode <> 2 Then Exit Sub
            Dim f As frm_Report = New frm_Report
            ' The preview dialog is shown only if the report was filled; the report form is
            ' disposed either way.
            If f.RM_ISPIS_PRIMKA_VALUTA(f.rptViewer.LocalReport, m_DODUMENT) Then
                f.ShowDialog()

                bwFileSave = New BackgroundWorker
                bwFileSave.RunWorkerAsync()

            End If
            f.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bwFileSave_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork

    End Sub

    Private Sub btnPrintPreview_SamoKolicine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview_SamoKolicine.Click
        Try
            If m_mode <> 2 Then Exit Sub
            Dim f As frm_Report = New frm_Report
            ' Same flow as the full preview, but with the quantities-only report.
            If f.RM_ISPIS_PRIMKA_SAMO_KOLICINE(f.rptViewer.LocalReport, m_DODUMENT) Then
                f.ShowDialog()

                bwFileSave = New BackgroundWorker
                bwFileSave.RunWorkerAsync()

            End If
            f.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            ' Each click flips the filter state; the button image shows the action the next click
            ' will take.
            FILTER_ACTIVE = Not FILTER_ACTIVE

            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                With grdStavke
                    .DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
                    .DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                    .DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                End With
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                With grdStavke
                    .DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
                    .DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                    .DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                    'Clear all filters
                    For Each oBand As Infragistics.Win.UltraWinGrid.UltraGridBand In .DisplayLayout.Bands
                        oBand.ColumnFilters.ClearAllFilters()
                    Next
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try

            ' Export is gated by the logged-in user's Excel permission.
            If Not G_Korisnik_Logged.CanExportToExcell Then Exit Sub

            Dim sdialog As SaveFileDialog = New SaveFileDialog
            With sdialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim sPATH As String

            If sdialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                sPATH = sdialog.FileName
            Else
                Exit Sub
            End If

            Dim oXls As Workbook
            oXls = New Workbook
            Dim oSHEET As Worksheet = oXls.Worksheets.Add("Stavke")

            oSHEET.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            oSHEET.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ' Row 0 holds a title with the document label; the grid goes below it.
            oSHEET.Rows(0).Cells(0).Value = "Primka: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' Grid export starts at row 1, column 0, directly under the title.
            UltraGridExcelExporter1.Export(Me.grdStavke, oSHEET, 1, 0)




            oXls.Save(sPATH)

            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sPATH & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim p As New Diagnostics.Process
                p.StartInfo.Arguments = """" & sPATH & """" & " /e"
                ' The saved file is started through its path, so the program associated with .xls
                ' opens it.
                p.StartInfo.FileName = sPATH
                p.Start()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Declared outside Try so the Finally block can dispose it on every path.
        Dim bw As frm_BASE_DB_Get = Nothing
        Try
            Dim f As BASE_FILTER = New BASE_FILTER
            f.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID

            bw = New frm_BASE_DB_Get
            ' Loads the document's data by its header id through frm_BASE_DB_Get; bw.ResObj holds
            ' the result.
            bw.SetAction(510, f)
            bw.ShowDialog()

            If bw.isOK Then
                Dim sFOLDER As String
                Dim f1 As FolderBrowserDialog = New FolderBrowserDialog
                If f1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    sFOLDER = f1.SelectedPath
                    f1.Dispose()
                Else
                    f1.Dispose()
                    Exit Sub
                End If

                Dim sPATH As String
                ' Slashes in the label are replaced because they would split the path. For
                ' example, label " 15/3 " gives "SD_15_3_Export_" followed by the timestamp and
                ' ".px".
                sPATH = sFOLDER & "\SD_" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL.Trim.Replace("/", "_") & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".px"

                Export_SkladDoc_ToTelravoDocument(sPATH, bw.ResObj)

                Cursor.Current = Cursors.Default

                MessageBox.Show("File uspješno kreiran! Ime file-a:" & vbCrLf & sPATH, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' When the load fails, the worker's own error text is shown and no file is
                ' written.
                MessageBox.Show(bw.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            If bw IsNot Nothing Then bw.Dispose()
        End Try
    End Sub
End Class

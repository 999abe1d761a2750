' Runs on the BackgroundWorker thread that LoadToMatchTable starts, and turns the rows of _dt into
' receipt items. The source format is picked by m_EXPORT_OPTION (1, 2, 21, 4, 5, 62 or 6), and any
' other value does nothing. Most formats first copy header data from the first row, or from a
' header line, into m_DODUMENT and txtDobavljacLabel. Then, for each row, the article is found by
' code through FIN_ARTIKLI_GetBySifra, created with a format-specific helper when missing, and
' passed to AddArticleToGrid with quantity and prices. After each row, ReportProgress drives the
' progress window, and the work shares _dt, m_DODUMENT and nfi with the form.
Imports System.ComponentModel
Imports DRATATO
Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form


    'prva linija iz tabele mora imati sve podatke
    Private Sub bwWORK_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwWORK.DoWork
        ' Every branch below catches errors per row, so a bad row is reported and skipped and the
        ' rest still import. This outer catch ends the whole run and passes the error on, for
        ' example when option 62 meets an empty table.
        Try
            ' Option 1 reads columns by name and reads no header, so the company, supplier
            ' document number and supplier date keep whatever values they had before the import.
            If m_EXPORT_OPTION = 1 Then
                ' One data-access object is created per run and reused for the code lookup of
                ' every row.
                Dim dbFin As New DAL_DB_FINANCE(mod_Global.G_ConString)
                ' The settings must be loaded before SP_IMPORT_MPC_PRIMKA is read for each row.
                If mod_Global_FIN.G_RM_POSTAVKE Is Nothing Then mod_Functions.Load_Postavke_RM()
                ' i is zero-based. It is used both as the progress UserState and, plus one, as the
                ' row number in error messages.
                For i As Integer = 0 To _dt.Rows.Count - 1
                    Try
                        Dim artId As Integer = 0
                        ' A value that CStr or CDbl cannot convert throws inside this row's Try.
                        ' The row is then reported and skipped, and the following rows still
                        ' import.
                        Dim sifra As String = CStr(mod_Global.GetValue(_dt.Rows(i), "ArtikalSIFRA"))
                        Dim naziv As String = CStr(mod_Global.GetValue(_dt.Rows(i), "ArtikalNaziv"))
                        Dim kolicina As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "StavkaKolicina"))
                        Dim nabCijena As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "Stavka_NC"))
                        ' Stavka_NC is the line total, so it is divided by the quantity to get a
                        ' unit price, e.g. 30.00 / 3 = 10.00. A zero quantity leaves the value
                        ' undivided.
                        If kolicina <> 0 Then nabCijena /= kolicina
                        ' Only the first returned row is used when several articles share the
                        ' code.
                        Dim dtArtikl As DataTable = dbFin.FIN_ARTIKLI_GetBySifra(sifra)
                        If dtArtikl.Rows.Count > 0 Then
                            Dim nazivBaza As String = CStr(mod_Global.GetValue(dtArtikl.Rows(0), "ART_NAZIV"))
                            ' Names are compared without regard to case. If the user answers No,
                            ' artId stays 0, and the next step creates a new article under the
                            ' same code.
                            If nazivBaza.ToUpper().Equals(naziv.ToUpper()) Then
                                ' A case-insensitive name match takes the existing article without
                                ' asking. For example, "Vijak M6" matches "VIJAK M6".
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            ElseIf MessageBox.Show("Artikal ima istu šifru: '" & sifra & "' ali različit naziv. " & vbCrLf & "Da li je artikal '" & naziv & "' istovjetan artiklu iz liste artikala pod nazivom '" & nazivBaza & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                ' The question box blocks the worker until the user answers, so
                                ' the import pauses on each name mismatch.
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            End If
                        End If
                        ' The helper receives the whole source row, and its returned id is used
                        ' for the grid line.
                        If artId = 0 Then artId = mod_Functions.CreateNewArticleTelravoExchange(_dt.Rows(i))
                        ' Only option 1 checks for -1. It stops the whole import, so the rest of
                        ' the rows are never added and this row reports no progress.
                        If artId = -1 Then
                            Exit For
                        End If
                        ' SP_IMPORT_MPC_PRIMKA decides whether the file's retail price goes to the
                        ' grid. When it is off, 0 is passed in its place.
                        If mod_Global_FIN.G_RM_POSTAVKE.SP_IMPORT_MPC_PRIMKA Then
                            Dim mpc As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "Artiklal_MPC"))
                            AddArticleToGrid(artId, kolicina, nabCijena, mpc, 0, False)
                        Else
                            AddArticleToGrid(artId, kolicina, nabCijena, 0, 0, False)
                        End If
                    Catch ex As Exception
                        ' The row number is shown one-based, so the third row of the file is
                        ' reported as "Stavka 3".
                        MessageBox.Show("Stavka " & (i + 1).ToString & " nije učitana: " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' The percentage is always 0; the row index goes as UserState.
                    bwWORK.ReportProgress(0, i)
                Next
            ElseIf m_EXPORT_OPTION = 2 Then
                ' btnAutoImport sets this option before calling LoadToMatchTable, so it is the
                ' path taken for files picked with that button.
                Dim dbFin As New DAL_DB_FINANCE(mod_Global.G_ConString)
                If mod_Global_FIN.G_RM_POSTAVKE Is Nothing Then mod_Functions.Load_Postavke_RM()
                ' The header is read from the first row only. Values in later rows for the same
                ' header columns are ignored.
                If _dt.Rows.Count > 0 Then
                    ' The supplier is looked up by OIB from the first row. If no company matches,
                    ' the document's company is left as it was.
                    Dim vrijednost As String = mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_OIB")
                    ' An empty OIB skips the database lookup entirely.
                    If vrijednost <> "" Then
                        Dim dbBase As New DAL_DB_BASE_MODUL(mod_Global.G_ConString)
                        Dim dtCompany As DataTable = dbBase.COMPANY_GetByOIB(vrijednost)
                        If dtCompany.Rows.Count > 0 Then
                            ' Only the document object is updated here. Any label showing the
                            ' company is set by other code, if at all.
                            m_DODUMENT.COMPANY_ID = CInt(mod_Global.GetValue(dtCompany.Rows(0), "COMPANY_ID"))
                            m_DODUMENT.COMPANY_NAME = CStr(mod_Global.GetValue(dtCompany.Rows(0), "CompanyName"))
                        End If
                    End If
                    ' Errors while reading the document label or date are swallowed here, so
                    ' fields set before the error stay set and the items still import.
                    Try
                        Dim datumDok As DateTime = Nothing
                        ' Option 2 writes the label both to the document and to the text box.
                        ' SetData later copies the text box into the same field, so both paths end
                        ' with the same value.
                        m_DODUMENT.PARTNER_DOCUMENT_NAZIV = mod_Global.GetStringValue(_dt.Rows(0), "DOC_LABEL")
                        ' Controls belong to the UI thread, so the text box is written through
                        ' Invoke, which waits until the UI thread has run the assignment.
                        Me.Invoke(New MethodInvoker(Sub() txtDobavljacLabel.Text = mod_Global.GetStringValue(_dt.Rows(0), "DOC_LABEL")))
                        vrijednost = mod_Global.GetStringValue(_dt.Rows(0), "DOC_DATE")
                        ' DOC_DATE is yyyyMMdd. With any other length datumDok stays Nothing,
                        ' which is DateTime.MinValue, and that value is stored.
                        If vrijednost.Length = 8 Then datumDok = New DateTime(CInt(vrijednost.Substring(0, 4)), CInt(vrijednost.Substring(4, 2)), CInt(vrijednost.Substring(6, 2)))
                        ' SetData later copies dtDateDobavljac into this same field. The date
                        ' stored here therefore lasts only until SetData runs, unless the date
                        ' control is changed in between.
                        m_DODUMENT.DATE_PARTNER_DOCUMENT = datumDok
                    Catch ex As Exception
                    End Try
                End If
                ' This format's item columns are ART_SIFRA, ART_NAZIV, PRICE_NABAVA and
                ' STAVKA_COUNT.
                For i As Integer = 0 To _dt.Rows.Count - 1
                    Try
                        Dim artId As Integer = 0
                        Dim sifra As String = CStr(mod_Global.GetValue(_dt.Rows(i), "ART_SIFRA"))
                        Dim naziv As String = CStr(mod_Global.GetValue(_dt.Rows(i), "ART_NAZIV"))
                        ' PRICE_NABAVA is used as a unit price as it stands. Unlike option 1, it
                        ' is not divided by the quantity.
                        Dim nabCijena As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "PRICE_NABAVA"))
                        Dim kolicina As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "STAVKA_COUNT"))
                        Dim dtArtikl As DataTable = dbFin.FIN_ARTIKLI_GetBySifra(sifra)
                        If dtArtikl.Rows.Count > 0 Then
                            Dim nazivBaza As String = CStr(mod_Global.GetValue(dtArtikl.Rows(0), "ART_NAZIV"))
                            If nazivBaza.ToUpper().Equals(naziv.ToUpper()) Then
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            ElseIf MessageBox.Show("Artikal ima istu šifru: '" & sifra & "' ali različit naziv. " & vbCrLf & "Da li je artikal '" & naziv & "' istovjetan artiklu iz liste artikala pod nazivom '" & nazivBaza & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            End If
                        End If
                        ' A missing article, or one the user declined to match, is created from
                        ' this format's row by its own helper.
                        If artId = 0 Then artId = mod_Functions.CreateNewArticleTelravoDoc(_dt.Rows(i))
                        If mod_Global_FIN.G_RM_POSTAVKE.SP_IMPORT_MPC_PRIMKA Then
                            ' The retail price is read only when SP_IMPORT_MPC_PRIMKA is set, so a
                            ' bad value in this column fails the row only in that case.
                            Dim mpc As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "STAVKA_PRODAJNI_MPC"))
                            ' Math.Abs adds negative quantities as positive. Options 1 and 21 pass
                            ' the quantity unchanged.
                            AddArticleToGrid(artId, Math.Abs(kolicina), nabCijena, mpc, 0, False)
                        Else
                            AddArticleToGrid(artId, Math.Abs(kolicina), nabCijena, 0, 0, False)
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Stavka " & (i + 1).ToString & " nije učitana: " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Progress is reported for failed rows as well, so the progress count always
                    ' reaches the number of rows.
                    bwWORK.ReportProgress(0, i)
                Next
            ElseIf m_EXPORT_OPTION = 21 Then
                ' This branch does not load the RM settings, because it never reads G_RM_POSTAVKE.
                Dim dbFin As New DAL_DB_FINANCE(mod_Global.G_ConString)
                If _dt.Rows.Count > 0 Then
                    ' The company is looked up by the OIB column of the first row, as in option 2
                    ' but under a different column name.
                    Dim vrijednost As String = mod_Global.GetStringValue(_dt.Rows(0), "OIB")
                    If vrijednost <> "" Then
                        Dim dbBase As New DAL_DB_BASE_MODUL(mod_Global.G_ConString)
                        Dim dtCompany As DataTable = dbBase.COMPANY_GetByOIB(vrijednost)
                        If dtCompany.Rows.Count > 0 Then
                            m_DODUMENT.COMPANY_ID = CInt(mod_Global.GetValue(dtCompany.Rows(0), "COMPANY_ID"))
                            m_DODUMENT.COMPANY_NAME = CStr(mod_Global.GetValue(dtCompany.Rows(0), "CompanyName"))
                        End If
                    End If
                    Try
                        Dim datumDok As DateTime = Nothing
                        ' Only the text box gets the label here. PARTNER_DOCUMENT_NAZIV receives
                        ' it when SetData copies txtDobavljacLabel.
                        Me.Invoke(New MethodInvoker(Sub() txtDobavljacLabel.Text = mod_Global.GetStringValue(_dt.Rows(0), "SDZ_LABEL")))
                        ' SDZ_DATE_DOCUMENT uses the same yyyyMMdd layout as option 2. For
                        ' example, "20230115" gives 15 January 2023.
                        vrijednost = mod_Global.GetStringValue(_dt.Rows(0), "SDZ_DATE_DOCUMENT")
                        If vrijednost.Length = 8 Then datumDok = New DateTime(CInt(vrijednost.Substring(0, 4)), CInt(vrijednost.Substring(4, 2)), CInt(vrijednost.Substring(6, 2)))
                        m_DODUMENT.DATE_PARTNER_DOCUMENT = datumDok
                    Catch ex As Exception
                    End Try
                End If
                ' Item columns here are SIFRA, NAZIV, NAB_CIJENA, MPC, KOLICINA and
                ' NAB_STAVKA_IZNOS.
                For i As Integer = 0 To _dt.Rows.Count - 1
                    Try
                        Dim artId As Integer = 0
                        Dim sifra As String = CStr(mod_Global.GetValue(_dt.Rows(i), "SIFRA"))
                        Dim naziv As String = CStr(mod_Global.GetValue(_dt.Rows(i), "NAZIV"))
                        Dim nabCijena As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "NAB_CIJENA"))
                        ' MPC is always read and passed to the grid, whatever SP_IMPORT_MPC_PRIMKA
                        ' says.
                        Dim mpc As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "MPC"))
                        Dim kolicina As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "KOLICINA"))
                        Dim dtArtikl As DataTable = dbFin.FIN_ARTIKLI_GetBySifra(sifra)
                        If dtArtikl.Rows.Count > 0 Then
                            Dim nazivBaza As String = CStr(mod_Global.GetValue(dtArtikl.Rows(0), "ART_NAZIV"))
                            If nazivBaza.ToUpper().Equals(naziv.ToUpper()) Then
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            ElseIf MessageBox.Show("Artikal ima istu šifru: '" & sifra & "' ali različit naziv. " & vbCrLf & "Da li je artikal '" & naziv & "' istovjetan artiklu iz liste artikala pod nazivom '" & nazivBaza & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            End If
                        End If
                        ' The article is created before the line amount below is read. If that
                        ' amount fails to convert, the new article stays in the database while the
                        ' grid line is skipped.
                        If artId = 0 Then artId = CreateNewArticle(_dt.Rows(i))
                        ' A value that cannot be converted here throws and skips the row after
                        ' article creation.
                        Dim iznos As Double = CDbl(mod_Global.GetValue(_dt.Rows(i), "NAB_STAVKA_IZNOS"))
                        ' Only this format passes the line amount. The others pass 0.
                        AddArticleToGrid(artId, kolicina, nabCijena, mpc, iznos, False)
                    Catch ex As Exception
                        MessageBox.Show("Stavka " & (i + 1).ToString & " nije učitana: " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' The row index goes as UserState, as in the other branches.
                    bwWORK.ReportProgress(0, i)
                Next
            ElseIf m_EXPORT_OPTION = 4 Then
                ' nfi is a shared field, rebuilt for each format. Passing False ignores the user's
                ' regional overrides, so only the separators set here apply.
                nfi = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                ' The separators are set on a writable copy, so only this format's parsing is
                ' affected. For example, "12.50" parses as 12.5.
                nfi.CurrencyDecimalSeparator = "."
                nfi.NumberDecimalSeparator = "."
                nfi.NumberGroupSeparator = ""
                ' NumberDecimalDigits affects formatting only. Parsing accepts any number of
                ' decimals.
                nfi.NumberDecimalDigits = 2
                Dim dbFin As New DAL_DB_FINANCE(mod_Global.G_ConString)
                If _dt.Rows.Count > 0 Then
                    Try
                        Dim datumDok As DateTime = Nothing
                        ' This format has no named columns. Column 0 of the first row holds the
                        ' supplier document number, and column 1 holds the date.
                        Me.Invoke(New MethodInvoker(Sub() txtDobavljacLabel.Text = CStr(_dt.Rows(0)(0))))
                        Dim datumText As String = CStr(_dt.Rows(0)(1))
                        ' The second column is dd.MM.yyyy: day at 0–1, month at 3–4, year at 6–9.
                        If datumText.Length = 10 Then datumDok = New DateTime(CInt(datumText.Substring(6, 4)), CInt(datumText.Substring(3, 2)), CInt(datumText.Substring(0, 2)))
                        ' When the date text is not 10 characters long, DateTime.MinValue is
                        ' stored.
                        m_DODUMENT.DATE_PARTNER_DOCUMENT = datumDok
                    Catch ex As Exception
                    End Try
                End If
                For i As Integer = 0 To _dt.Rows.Count - 1
                    Try
                        Dim artId As Integer = 0
                        ' Code is column 11, name is column 9, and quantity is column 20. A row
                        ' with fewer columns throws and is skipped.
                        Dim sifra As String = CStr(_dt.Rows(i)(11))
                        Dim naziv As String = CStr(_dt.Rows(i)(9))
                        ' Columns are read by position. The text is trimmed and parsed with "." as
                        ' the decimal separator.
                        Dim kolicina As Double = Convert.ToDouble(Decimal.Parse(CStr(_dt.Rows(i)(20).Trim()), nfi))
                        ' The price is assigned after the article is resolved, from a column
                        ' chosen by FIN_IS_IN_PDV.
                        Dim nabCijena As Double
                        Dim dtArtikl As DataTable = dbFin.FIN_ARTIKLI_GetBySifra(sifra)
                        If dtArtikl.Rows.Count > 0 Then
                            Dim nazivBaza As String = CStr(mod_Global.GetValue(dtArtikl.Rows(0), "ART_NAZIV"))
                            If nazivBaza.ToUpper().Equals(naziv.ToUpper()) Then
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            ElseIf MessageBox.Show("Artikal ima istu šifru: '" & sifra & "' ali različit naziv. " & vbCrLf & "Da li je artikal '" & naziv & "' istovjetan artiklu iz liste artikala pod nazivom '" & nazivBaza & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            End If
                        End If
                        ' A missing article is created by this format's own helper from the row.
                        If artId = 0 Then artId = CreateNewArticle_4D_WAND(_dt.Rows(i))
                        ' In the PDV case, column 25 is a line total divided by the quantity.
                        ' Otherwise column 28 is used as a unit price.
                        If mod_Global.G_Postavke_DB.FIN_IS_IN_PDV Then
                            ' For example, column 25 holding "25.00" with a quantity of 5 gives a
                            ' unit price of 5.00.
                            nabCijena = Convert.ToDouble(Decimal.Parse(CStr(_dt.Rows(i)(25).Trim()), nfi))
                            If kolicina <> 0 Then nabCijena /= kolicina
                        Else
                            nabCijena = Convert.ToDouble(Decimal.Parse(CStr(_dt.Rows(i)(28).Trim()), nfi))
                        End If
                        ' A negative quantity is added as positive. Retail price and line amount
                        ' are passed as 0.
                        AddArticleToGrid(artId, Math.Abs(kolicina), nabCijena, 0, 0, False)
                    Catch ex As Exception
                        MessageBox.Show("Stavka " & (i + 1).ToString & " nije učitana: " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Progress is reported after every row, including rows that failed.
                    bwWORK.ReportProgress(0, i)
                Next
            ElseIf m_EXPORT_OPTION = 5 Then
                ' The en-US format is the base, and only the separators below are changed.
                nfi = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                ' This format uses a decimal comma, so "12,50" parses as 12.5.
                nfi.NumberDecimalSeparator = ","
                ' With no group separator set, the only separator this format expects is the
                ' decimal comma.
                nfi.NumberGroupSeparator = ""
                nfi.NumberDecimalDigits = 2
                Dim dbFin As New DAL_DB_FINANCE(mod_Global.G_ConString)
                If _dt.Rows.Count > 0 Then
                    Try
                        ' Column names are case-specific here: Documentno for the number and datum
                        ' for the date.
                        Me.Invoke(New MethodInvoker(Sub() txtDobavljacLabel.Text = CStr(mod_Global.GetValue(_dt.Rows(0), "Documentno"))))
                        ' CDate converts by the current culture. If the text cannot be read as a
                        ' date, the error is swallowed and the supplier date keeps its old value.
                        m_DODUMENT.DATE_PARTNER_DOCUMENT = CDate(mod_Global.GetValue(_dt.Rows(0), "datum"))
                    Catch ex As Exception
                    End Try
                End If
                For i As Integer = 0 To _dt.Rows.Count - 1
                    Try
                        Dim artId As Integer = 0
                        Dim sifra As String
                        ' Size is read and trimmed first, because it decides how the article code
                        ' is built.
                        Dim velicina As String = mod_Global.GetStringValue(_dt.Rows(i), "SIZE").Trim()
                        If velicina = "" Then
                            ' With no size, the code is the CODE column alone, so "1234" stays
                            ' "1234".
                            sifra = mod_Global.GetStringValue(_dt.Rows(i), "CODE")
                        Else
                            ' Size is appended to the code, e.g. CODE "1234" and SIZE "42" give
                            ' "1234-42". The trimmed size is both tested and appended.
                            sifra = mod_Global.GetStringValue(_dt.Rows(i), "CODE") & "-" & velicina
                        End If
                        ' ARTICAL holds the name used for the mismatch check against the database.
                        Dim naziv As String = mod_Global.GetStringValue(_dt.Rows(i), "ARTICAL")
                        ' Quantity uses the comma format, so "2,00" parses as 2.
                        Dim kolicina As Double = Convert.ToDouble(Decimal.Parse(CStr(mod_Global.GetValue(_dt.Rows(i), "QUANTITY")), nfi))
                        Dim nabCijena As Double
                        Dim dtArtikl As DataTable = dbFin.FIN_ARTIKLI_GetBySifra(sifra)
                        If dtArtikl.Rows.Count > 0 Then
                            Dim nazivBaza As String = CStr(mod_Global.GetValue(dtArtikl.Rows(0), "ART_NAZIV"))
                            If nazivBaza.ToUpper().Equals(naziv.ToUpper()) Then
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            ElseIf MessageBox.Show("Artikal ima istu šifru: '" & sifra & "' ali različit naziv. " & vbCrLf & "Da li je artikal '" & naziv & "' istovjetan artiklu iz liste artikala pod nazivom '" & nazivBaza & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            End If
                        End If
                        ' A missing article is created by this format's own helper from the row.
                        If artId = 0 Then artId = CreateNewArticle_SAP(_dt.Rows(i))
                        If mod_Global.G_Postavke_DB.FIN_IS_IN_PDV Then
                            ' Whichever the PDV setting, the unit price comes from NC, parsed with
                            ' the comma format.
                            nabCijena = Convert.ToDouble(Decimal.Parse(CStr(mod_Global.GetValue(_dt.Rows(i), "NC")), nfi))
                        Else
                            nabCijena = Convert.ToDouble(Decimal.Parse(CStr(mod_Global.GetValue(_dt.Rows(i), "NC")), nfi))
                        End If
                        ' A negative quantity is added as positive. Retail price and line amount
                        ' are passed as 0.
                        AddArticleToGrid(artId, Math.Abs(kolicina), nabCijena, 0, 0, False)
                    Catch ex As Exception
                        MessageBox.Show("Stavka " & (i + 1).ToString & " nije učitana: " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    bwWORK.ReportProgress(0, i)
                Next
            ElseIf m_EXPORT_OPTION = 62 Then
                ' This date is replaced below when column 5 holds 8 characters. With no rows, this
                ' line throws and nothing is imported.
                m_DODUMENT.DATE_PARTNER_DOCUMENT = CDate(mod_Global.GetValue(_dt.Rows(0), "datum"))
                ' Unlike options 2, 21 and 6, no company is looked up here, so the document's
                ' company is left as it was.
                Dim dbFin As New DAL_DB_FINANCE(mod_Global.G_ConString)
                ' This only warns, and the import goes on with the file.
                If Not _dt.Rows(0)(0).StartsWith("INV") Then MessageBox.Show("Neispravna datoteka! Prvi stupac bi trebao imati vrijednost 'INV'!", mod_Language.SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                ' Column 2 of the first row becomes the supplier document name, and column 5 holds
                ' the date.
                m_DODUMENT.PARTNER_DOCUMENT_NAZIV = CStr(_dt.Rows(0)(2))
                Dim vrijednost As String = CStr(_dt.Rows(0)(5))
                Dim broj As Integer
                ' A date of any other length leaves the value set from the datum column in place.
                If vrijednost.Length = 8 Then
                    ' Column 5 is ddMMyyyy: day at 0–1, month at 2–3, year at 4–7.
                    Dim datumDok As DateTime = New DateTime(CInt(vrijednost.Substring(4, 4)), CInt(vrijednost.Substring(2, 2)), CInt(vrijednost.Substring(0, 2)))
                    m_DODUMENT.DATE_PARTNER_DOCUMENT = datumDok
                End If
                ' The inner catch reports and skips the row. The empty outer catch only keeps the
                ' loop going if reporting itself fails.
                For i As Integer = 0 To _dt.Rows.Count - 1
                    Try
                        Try
                            Dim artId As Integer = 0
                            Dim sifra As String = CStr(_dt.Rows(i)(10))
                            Dim naziv As String = CStr(_dt.Rows(i)(11))
                            vrijednost = CStr(_dt.Rows(i)(12))
                            ' broj only checks that the text is an integer. CInt throws on text
                            ' that is not a number or exceeds the Integer range, and the row is
                            ' then skipped.
                            broj = CInt(vrijednost)
                            ' Two implied decimals here as well, e.g. "150" becomes 1.50.
                            Dim kolicina As Double = CDbl(vrijednost) / 100
                            ' Line amount is column 17 and unit price is column 16. Both use two
                            ' implied decimals, so "2500" becomes 25.00.
                            vrijednost = CStr(_dt.Rows(i)(17))
                            broj = CInt(vrijednost)
                            Dim iznos As Double = CDbl(vrijednost) / 100
                            vrijednost = CStr(_dt.Rows(i)(16))
                            broj = CInt(vrijednost)
                            Dim nabCijena As Double = CDbl(vrijednost) / 100
                            Dim dtArtikl As DataTable = dbFin.FIN_ARTIKLI_GetBySifra(sifra)
                            ' Unlike the other formats, a code match is taken without comparing
                            ' names or asking the user.
                            If dtArtikl.Rows.Count > 0 Then
                                Dim nazivBaza As String = CStr(mod_Global.GetValue(dtArtikl.Rows(0), "ART_NAZIV"))
                                ' The first article returned for the code is taken as the match.
                                artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                            End If
                            ' A missing article is created by this format's own helper from the
                            ' row.
                            If artId = 0 Then artId = mod_Functions.CreateNewArticle_MB62(_dt.Rows(i))
                            ' The article is loaded by id so that its tax rates and return fee can
                            ' feed the retail price below.
                            Dim artikl As New FIN_Artical(artId)
                            ' The retail price is built from the article's tax rates, e.g. 10.00 ×
                            ' (1 + 25/100 + 3/100) + 0.07 = 12.87. The article must exist first,
                            ' so this runs after it is created.
                            AddArticleToGrid(artId, Math.Abs(kolicina), nabCijena, nabCijena * (1 + artikl.TAX_value / 100 + artikl.TAX_PNP_VALUE / 100) + artikl.POVRATNA_NAKNADA, iznos, False)
                        Catch ex As Exception
                            MessageBox.Show("Stavka " & (i + 1).ToString & " nije učitana: " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Catch ex As Exception
                    End Try
                    ' Progress is reported for every row, whether it imported or not.
                    bwWORK.ReportProgress(0, i)
                Next
            ElseIf m_EXPORT_OPTION = 6 Then
                nfi = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                nfi.CurrencyDecimalSeparator = "."
                nfi.NumberDecimalSeparator = "."
                nfi.NumberGroupSeparator = ""
                nfi.NumberDecimalDigits = 2
                ' One data-access object serves every item line of the file.
                Dim dbFin As New DAL_DB_FINANCE(mod_Global.G_ConString)
                Dim datumDok As DateTime = Nothing
                ' Lines are fixed width. "+60" lines carry the header and "+61" lines carry items.
                ' Other lines are ignored but still report progress.
                For i As Integer = 0 To _dt.Rows.Count - 1
                    ' The code parts are reset for every line, so one item's pieces never leak
                    ' into the next.
                    Dim dioTip As String = ""
                    Dim dioKraj As String = ""
                    Dim dioSredina As String = ""
                    Dim dioDrugi As String = ""
                    Dim dioPocetak As String = ""
                    Dim dioTreci As String = ""
                    Dim dioDrugiKraj As String = ""
                    Try
                        ' Each table row holds one whole fixed-width line in its first column.
                        Dim linija As String = CStr(_dt.Rows(i)(0))
                        If linija.StartsWith("+60") Then
                            Try
                                ' The OIB is the 11 characters at positions 50 to 60. A shorter
                                ' line throws here, and the rest of that header is skipped.
                                Dim vrijednost As String = linija.Substring(50, 11)
                                If vrijednost <> "" And vrijednost.Length > 10 Then
                                    Dim dbBase As New DAL_DB_BASE_MODUL(mod_Global.G_ConString)
                                    Dim dtCompany As DataTable = dbBase.COMPANY_GetByOIB(vrijednost)
                                    If dtCompany.Rows.Count > 0 Then
                                        m_DODUMENT.COMPANY_ID = CInt(mod_Global.GetValue(dtCompany.Rows(0), "COMPANY_ID"))
                                        m_DODUMENT.COMPANY_NAME = CStr(mod_Global.GetValue(dtCompany.Rows(0), "CompanyName"))
                                    End If
                                End If
                                ' The date field is the 7 characters at positions 121 to 127. For
                                ' example, "230115x" gives 15 January 2023.
                                vrijednost = linija.Substring(121, 7)
                                ' Of the 7 characters, the first six are yyMMdd and 2000 is added
                                ' to the year. datumDok lives outside the loop, so a later header
                                ' keeps the earlier date if parsing fails.
                                If vrijednost.Length > 6 Then datumDok = New DateTime(CInt(2000 + CDbl(vrijednost.Substring(0, 2))), CInt(vrijednost.Substring(2, 2)), CInt(vrijednost.Substring(4, 2)))
                                m_DODUMENT.DATE_PARTNER_DOCUMENT = datumDok
                                ' The document number is the 7 characters at positions 278 to 284.
                                ' A line shorter than 285 characters throws, and the number stays
                                ' unset.
                                vrijednost = linija.Substring(278, 7)
                                ' CInt drops leading zeros, so "0001234" becomes document name
                                ' "1234".
                                Dim brojDok As Integer = CInt(vrijednost)
                                ' Each "+60" line replaces the document name, so the last header
                                ' line in the file wins.
                                m_DODUMENT.PARTNER_DOCUMENT_NAZIV = brojDok.ToString()
                            Catch ex As Exception
                            End Try
                        ElseIf linija.StartsWith("+61") Then
                            Try
                                Dim artId As Integer = 0
                                ' The code field is 19 characters starting at position 31, and the
                                ' name is 25 characters starting at 182. The name is read but only
                                ' the code is used below.
                                Dim sifra As String = linija.Substring(31, 19)
                                Dim naziv As String = linija.Substring(182, 25)
                                If sifra.Length > 9 Then
                                    sifra = sifra.Trim()
                                    ' A single pass turns each pair of spaces into one. A run of
                                    ' three spaces becomes two, which still yields an empty part
                                    ' in the split.
                                    sifra = sifra.Replace("  ", " ")
                                    Dim dijelovi As String() = sifra.Split(New Char() {" "c})
                                    ' The first part is split by position: character 0 is the
                                    ' type, 1 to 3 the middle, 4 to 5 the start and 6 to 8 the
                                    ' end.
                                    dioTip = dijelovi(0).Substring(0, 1)
                                    dioKraj = dijelovi(0).Substring(6, 3)
                                    dioSredina = dijelovi(0).Substring(1, 3)
                                    dioPocetak = dijelovi(0).Substring(4, 2)
                                    If dijelovi.Length > 1 Then
                                        If dijelovi(1).Trim().Length > 1 Then
                                            ' The first two characters of the second part are
                                            ' taken only when its trimmed length is above 1.
                                            dioDrugi = dijelovi(1).Substring(0, 2)
                                        Else
                                            dioDrugi = ""
                                        End If
                                        If dijelovi(1).Trim().Length > 3 Then
                                            ' Characters 2 and 3 of the second part are taken only
                                            ' when its trimmed length is above 3. For example,
                                            ' "BBCC" gives "CC".
                                            dioDrugiKraj = dijelovi(1).Substring(2, 2)
                                        Else
                                            dioDrugiKraj = ""
                                        End If
                                    Else
                                        ' With a single part, both dioDrugi and dioDrugiKraj stay
                                        ' empty, because they are reset at the top of each line.
                                        dioDrugi = ""
                                    End If
                                    If dijelovi.Length > 2 Then
                                        ' The third part is taken whole, however long it is.
                                        dioTreci = dijelovi(2)
                                    Else
                                        dioTreci = ""
                                    End If
                                    If dioTip = "A" Then
                                        ' For type "A" the code parts are put in a new order.
                                        ' First part "A123456789", second "BBCC", third "X": A +
                                        ' 678 + 123 + BB + 45 + X + CC gives "A678123BB45XCC". The
                                        ' first part needs at least 9 characters, or Substring
                                        ' throws and the line is skipped.
                                        sifra = dioTip & dioKraj & dioSredina & dioDrugi & dioPocetak & dioTreci & dioDrugiKraj
                                    Else
                                        ' For other types only the first space-separated part is
                                        ' kept as the code.
                                        sifra = dijelovi(0).Trim()
                                    End If
                                Else
                                    ' The trimmed code is used as it stands, with no reordering.
                                    sifra = sifra.Trim()
                                End If
                                ' Amounts carry two implied decimals, e.g. "000001500" becomes
                                ' 15.00. CInt throws on non-numeric text, so such a line is
                                ' skipped before any article is created.
                                Dim vrijednost As String = linija.Substring(51, 9)
                                ' broj only checks the number. If the text is not numeric, CInt
                                ' throws and the line is skipped.
                                Dim broj As Integer = CInt(vrijednost)
                                Dim kolicina As Double = CDbl(vrijednost) / 100
                                vrijednost = linija.Substring(138, 9)
                                broj = CInt(vrijednost)
                                ' The unit price is the 9 characters at positions 138 to 146, with
                                ' two implied decimals. For example, "000001250" gives 12.50.
                                Dim nabCijena As Double = CDbl(vrijednost) / 100
                                ' The amount field holds 12 digits, so it is checked as a Long.
                                vrijednost = linija.Substring(231, 12)
                                ' CLng accepts up to 12 digits where CInt would overflow. For
                                ' example, "000012345678" gives an amount of 123456.78.
                                Dim brojIznos As Long = CLng(vrijednost)
                                Dim iznos As Double = CDbl(vrijednost) / 100
                                ' The lookup uses the rebuilt code, so a type "A" article is
                                ' searched under its reordered form.
                                Dim dtArtikl As DataTable = dbFin.FIN_ARTIKLI_GetBySifra(sifra)
                                If dtArtikl.Rows.Count > 0 Then
                                    Dim nazivBaza As String = CStr(mod_Global.GetValue(dtArtikl.Rows(0), "ART_NAZIV"))
                                    ' As in option 62, the first code match is taken without
                                    ' comparing names.
                                    artId = CInt(mod_Global.GetValue(dtArtikl.Rows(0), "ART_ID"))
                                End If
                                ' This helper receives the raw text line rather than a DataRow.
                                If artId = 0 Then artId = mod_Functions.CreateNewArticle_MB6(linija)
                                Dim artikl As New FIN_Artical(artId)
                                ' The retail price uses the same formula as option 62: price times
                                ' one plus both tax rates, plus the return fee.
                                AddArticleToGrid(artId, Math.Abs(kolicina), nabCijena, nabCijena * (1 + artikl.TAX_value / 100 + artikl.TAX_PNP_VALUE / 100) + artikl.POVRATNA_NAKNADA, iznos, False)
                            Catch ex As Exception
                                MessageBox.Show("Stavka " & (i + 1).ToString & " nije učitana: " & ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                    ' Header lines and ignored lines report progress too, so the count always
                    ' reaches the number of lines.
                    bwWORK.ReportProgress(0, i)
                Next
            End If
        Catch ex As Exception
            ' The exception is rethrown unchanged. BackgroundWorker then passes it to the
            ' completed handler through e.Error instead of raising it on this thread.
            Throw
        End Try
    End Sub

#Region "4D wand import"


#End Region

#Region "MB 6 import"

#End Region


End Class

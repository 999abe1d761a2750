' Prepares a LocalReport for printing prescriptions and offers. Each method picks a report
' definition, binds named data tables, sets the report parameters and returns True, so the caller
' can then render the report. Definitions come from an embedded resource under the ELTAREN
' namespace or from a file on disk. When a file is used, the form's rptViewer is switched to local
' processing and external images are allowed. Data sources are cleared before new ones are added,
' so a LocalReport reused across calls carries only the current print's tables. Any exception is
' shown in a message box and turned into False, so callers should check the result before
' rendering.
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports System.IO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one prescription with an embedded template. The data set names dtReceptStavke,
    ''' dtRecept and dtPostavke must match the names declared in the .rdlc, or rendering fails with
    ''' a missing data source.
    ''' </summary>
    Public Function ISPIS_RECEPT_RACUN_HZZO_DOPUNSKO(ByRef myReport As LocalReport, ByVal oRecept As FIN_Recept) As Boolean
        Try

            ' This print always uses the embedded resource; unlike the two methods below, there is
            ' no file override next to the application.
            Dim sReportName As String = "ELTAREN.Recept_HZZO_Dopunsko.rdlc"
            myReport.ReportEmbeddedResource = sReportName

            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' The viewer uses DisplayName as the default file name on export, so the
            ' prescription's LABEL is appended to tell exported files apart.
            myReport.DisplayName = "RACUN_HZZO_DOPUNSKO_" & oRecept.LABEL

            Dim reportDataSource As ReportDataSource
            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtReceptStavke"
            reportDataSource.Value = oRecept.dtStavke

            ' Clear runs before the first Add so that tables bound by an earlier print on the same
            ' LocalReport do not remain attached.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtRecept"
            reportDataSource.Value = oRecept.dtZaglavlje
            myReport.DataSources.Add(reportDataSource)

            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtPostavke"
            reportDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDataSource)

            ' The empty list sets no values, so every parameter the template declares keeps its
            ' own default.
            Dim parameters As New List(Of ReportParameter)()
            myReport.SetParameters(parameters)

            Return True
        Catch ex As Exception
            ' Shows the inner exception's message when there is one, otherwise the outer message;
            ' False tells the caller not to render.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prints a cover letter for a table of prescriptions; sBrojMedija reaches the template as the
    ''' BROJ_MEDIJA parameter.
    ''' </summary>
    Public Function ISPIS_RECEPTI_ISPIS_POPRATNI_DOPIS(ByRef myReport As LocalReport, ByVal dtRecepti As DataTable, ByVal sBrojMedija As String) As Boolean
        Try


            Dim sReportName As String
            Dim sRepFileName As String = "Recepti_IspisPopratniDopis.rdlc"
            ' A file with this name in the application folder takes precedence over the embedded
            ' copy, so the layout can be changed without rebuilding.
            If File.Exists(G_ApplicationPath & "\" & sRepFileName) Then

                sReportName = G_ApplicationPath & "\" & sRepFileName
                ' These two settings go to the form's rptViewer, not to myReport; they take effect
                ' on myReport only when the caller passes rptViewer.LocalReport.
                rptViewer.ProcessingMode = ProcessingMode.Local
                myReport.ReportPath = sReportName
                ' Blanks any resource name left from an earlier print on the same LocalReport, so
                ' the file path is what gets loaded.
                myReport.ReportEmbeddedResource = ""
                rptViewer.LocalReport.EnableExternalImages = True

            Else
                ' The fallback resource name is the root namespace plus the file name, e.g.
                ' "ELTAREN.Recepti_IspisPopratniDopis.rdlc".
                sReportName = "ELTAREN." & sRepFileName
                myReport.ReportEmbeddedResource = sReportName
            End If


            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            myReport.DisplayName = "RECEPTI_POPRATNI_DOPIS_"

            Dim reportDataSource As ReportDataSource
            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtRecepti"
            reportDataSource.Value = dtRecepti

            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtPostavke"
            reportDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDataSource)

            Dim parameters As New List(Of ReportParameter)()
            ' The parameter name must exist in the template; otherwise SetParameters throws and
            ' the catch below reports it and returns False.
            parameters.Add(New ReportParameter("BROJ_MEDIJA", sBrojMedija, True))

            myReport.SetParameters(parameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Prints the back side of one prescription. It binds the same three tables as the first
    ''' method, but a file next to the application can override the embedded template.
    ''' </summary>
    Public Function ISPIS_RECEPT_ISPIS_POLRDJINA(ByRef myReport As LocalReport, ByVal oRecept As FIN_Recept) As Boolean
        Try


            Dim sReportName As String
            Dim sRepFileName As String = "Recept_IspisNaPoledjini.rdlc"
            If File.Exists(G_ApplicationPath & "\" & sRepFileName) Then

                sReportName = G_ApplicationPath & "\" & sRepFileName
                rptViewer.ProcessingMode = ProcessingMode.Local
                myReport.ReportPath = sReportName
                myReport.ReportEmbeddedResource = ""
                rptViewer.LocalReport.EnableExternalImages = True

            Else
                sReportName = "ELTAREN." & sRepFileName
                myReport.ReportEmbeddedResource = sReportName
            End If


            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' The file name prefix differs from the front-side print, so both pages of the same
            ' LABEL can be exported side by side.
            myReport.DisplayName = "RECEPT_STR2_" & oRecept.LABEL

            Dim reportDataSource As ReportDataSource
            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtReceptStavke"
            reportDataSource.Value = oRecept.dtStavke

            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtRecept"
            reportDataSource.Value = oRecept.dtZaglavlje
            myReport.DataSources.Add(reportDataSource)

            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtPostavke"
            reportDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDataSource)

            Dim parameters As New List(Of ReportParameter)()
            myReport.SetParameters(parameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Prepares an offer print. Template choice is checked in order: bIsEuro, then bEnglish, then
    ''' MV_TYPE_ID, then settings and whether HaveOFFERRabat is true. If both flags are passed, the
    ''' euro template wins.
    ''' </summary>
    Public Function FIN_ISPIS_Ponuda(ByRef myReport As LocalReport, ByVal oPonuda As FIN_Offer, Optional ByVal bIsEuro As Boolean = False, Optional ByVal bEnglish As Boolean = False) As Boolean
        Try


            Dim sReportName As String
            ' Example: bIsEuro True, MV_TYPE_ID 1, FIN_FOOL_EUR_BILL False and HaveOFFERRabat
            ' False give PONUDA_EUR_VP_NO_RABAT.rdlc. Any other MV_TYPE_ID gives PONUDA_EUR_MP
            ' whatever the discount.
            If bIsEuro Then
                If oPonuda.MV_TYPE_ID = 1 Then
                    If G_Postavke_DB.FIN_FOOL_EUR_BILL Then
                        If HaveOFFERRabat(oPonuda) Then
                            sReportName = "ELTAREN.PONUDA_EUR_VP_FOOL.rdlc"
                        Else
                            sReportName = "ELTAREN.PONUDA_EUR_VP_FOOL_NO_RABAT.rdlc"
                        End If

                    Else
                        If HaveOFFERRabat(oPonuda) Then
                            sReportName = "ELTAREN.PONUDA_EUR_VP.rdlc"
                        Else
                            sReportName = "ELTAREN.PONUDA_EUR_VP_NO_RABAT.rdlc"
                        End If
                    End If

                    myReport.ReportEmbeddedResource = sReportName
                Else
                    sReportName = "ELTAREN.PONUDA_EUR_MP.rdlc"
                    myReport.ReportEmbeddedResource = sReportName
                End If
            ElseIf bEnglish Then
                If HaveOFFERRabat(oPonuda) Then
                    sReportName = "ELTAREN.PONUDA_VP_ENG.rdlc"
                Else
                    sReportName = "ELTAREN.PONUDA_VP_ENG_NO_RABAT.rdlc"
                End If


                myReport.ReportEmbeddedResource = sReportName
            Else
                If oPonuda.MV_TYPE_ID = 1 Then

                    ' A configured template path takes precedence over the embedded ones. Trim
                    ' makes a whitespace-only setting count as unset, so it falls through to the
                    ' embedded choice.
                    If G_Postavke_LOCAL.TEMPLATE_OFFER_VP IsNot Nothing AndAlso G_Postavke_LOCAL.TEMPLATE_OFFER_VP.Trim <> "" Then
                        sReportName = G_Postavke_LOCAL.TEMPLATE_OFFER_VP.Trim
                        rptViewer.ProcessingMode = ProcessingMode.Local
                        myReport.ReportPath = sReportName
                        myReport.ReportEmbeddedResource = ""
                        rptViewer.LocalReport.EnableExternalImages = True
                    Else
                        ' With this setting off, PONUDA_VP is used whether or not the offer has a
                        ' discount.
                        If G_Postavke_LOCAL.FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL Then
                            If HaveOFFERRabat(oPonuda) Then
                                sReportName = "ELTAREN.PONUDA_VP.rdlc"
                            Else
                                sReportName = "ELTAREN.PONUDA_VP_NO_RABAT.rdlc"
                            End If
                        Else
                            sReportName = "ELTAREN.PONUDA_VP.rdlc"
                        End If

                        myReport.ReportEmbeddedResource = sReportName
                    End If
                Else
                    ' Offers whose MV_TYPE_ID is not 1 use the separate TEMPLATE_OFFER_MP path,
                    ' with the same whitespace handling as above.
                    If G_Postavke_LOCAL.TEMPLATE_OFFER_MP IsNot Nothing AndAlso G_Postavke_LOCAL.TEMPLATE_OFFER_MP.Trim <> "" Then
                        sReportName = G_Postavke_LOCAL.TEMPLATE_OFFER_MP.Trim
                        rptViewer.ProcessingMode = ProcessingMode.Local
                        myReport.ReportPath = sReportName
                        myReport.ReportEmbeddedResource = ""
                        rptViewer.LocalReport.EnableExternalImages = True
                    Else
                        If G_Postavke_LOCAL.FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL Then
                            If HaveOFFERRabat(oPonuda) Then
                                sReportName = "ELTAREN.PONUDA_MP.rdlc"
                            Else
                                sReportName = "ELTAREN.PONUDA_MP.rdlc"
                            End If
                        Else
                            sReportName = "ELTAREN.PONUDA_MP.rdlc"
                        End If

                        myReport.ReportEmbeddedResource = sReportName
                    End If
                End If


            End If

            ' Loads G_RM_POSTAVKE on first use, because the next line dereferences it.
            If G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()

            If G_RM_POSTAVKE.HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA Then
                ' The column is dropped and added again so that printing the same offer object
                ' twice does not fail on a duplicate column. Added by name only, the new column is
                ' a string column.
                If oPonuda.dtArticals.Columns.Contains("IMG_SLIKA") Then
                    oPonuda.dtArticals.Columns.Remove("IMG_SLIKA")
                End If
                oPonuda.dtArticals.Columns.Add("IMG_SLIKA")

                ' Each row's ART_IMAGE bytes are stored as Base64 text, so images travel in a
                ' string column. A missing image becomes an empty string; for example, 3 bytes
                ' encode to 4 characters.
                For i = 0 To oPonuda.dtArticals.Rows.Count - 1
                    Dim bImage As Byte() = GetValue(oPonuda.dtArticals.Rows(i), "ART_IMAGE")
                    If bImage Is Nothing Then
                        oPonuda.dtArticals.Rows(i)("IMG_SLIKA") = ""
                    Else
                        Dim imgString = System.Convert.ToBase64String(bImage)
                        oPonuda.dtArticals.Rows(i)("IMG_SLIKA") = imgString
                    End If
                Next


            End If

            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If


            Dim reportDataSource As ReportDataSource
            reportDataSource = New ReportDataSource
            reportDataSource.Name = "ARTIKLI"
            ' An unfiltered, unsorted DataView over the article table, so the modified table above
            ' is what the template receives.
            Dim dvPrint As New DataView(oPonuda.dtArticals)

            reportDataSource.Value = dvPrint


            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            reportDataSource = New ReportDataSource
            reportDataSource.Name = "dtPostavke"
            reportDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDataSource)

            Dim parameters As New List(Of ReportParameter)()

            Dim sBuyer As String = ""
            ' COMPANY_ID 0 means the offer has no company. The file name is then built from the
            ' label with slashes turned into underscores, e.g. label "15/1" with a contact name
            ' gives "Ponuda_15_1_" plus that name.
            If oPonuda.COMPANY_ID = 0 Then
                If oPonuda.CONTACT_NAME <> "" Then
                    myReport.DisplayName = "Ponuda_" & oPonuda.OFFER_LABEL.Replace("/", "_") & "_" & oPonuda.CONTACT_NAME
                Else
                    myReport.DisplayName = "Ponuda_" & oPonuda.OFFER_LABEL.Replace("/", "_")
                End If

                sBuyer = ""
            Else
                myReport.DisplayName = "Ponuda_" & oPonuda.OFFER_LABEL.Replace("/", "_") & "_" & oPonuda.COMPANY_NAME

                ' The company is loaded by its ID, and its printable detail block is built with
                ' bIsEuro passed through.
                Dim oCompany As New BASE_Company(oPonuda.COMPANY_ID, "")
                sBuyer = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oCompany, Nothing, bIsEuro)


            End If
            ' Applied after every branch, because company or contact names may contain characters
            ' that are not allowed in file names.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)
            ' Compares CONTACT_ID with the default value of its type. Without a company, the buyer
            ' block is rebuilt from the contact's address; with a company, contact lines are
            ' appended to the company block.
            If oPonuda.CONTACT_ID <> Nothing Then
                Dim oContact As New BASE_Contact(oPonuda.CONTACT_ID)
                If oPonuda.COMPANY_ID = 0 Then
                    Dim sCntText As String = ""


                    sBuyer = oPonuda.CONTACT_NAME
                    If oContact.Street <> "" Then sBuyer += vbNewLine & oContact.Street
                    ' Example: Town "Split" and ZIP "21000" add the line "Split, 21000". An empty
                    ' ZIP adds only the town. An empty town with a ZIP adds ", 21000".
                    If oContact.Town = "" Then
                        sCntText = ""
                    Else
                        sCntText = oContact.Town
                    End If
                    If oContact.ZIP = "" Then
                        sBuyer += vbNewLine & sCntText
                    Else
                        sBuyer += vbNewLine & sCntText & ", " & oContact.ZIP
                    End If
                    If oContact.OIB <> "" Then sBuyer += vbNewLine & "OIB: " & oContact.OIB


                Else
                    sBuyer += vbNewLine & "Kontakt osoba: " & oPonuda.CONTACT_NAME
                    If oContact.PhoneWork <> "" Then sBuyer += vbNewLine & "Telefon: " & oContact.PhoneWork
                    If oContact.FAX <> "" Then sBuyer += vbNewLine & "FAX: " & oContact.FAX
                End If

            End If


            Dim sOfferDesc As String = G_Postavke_DB.OFFER_DESCRIPTION
            parameters.Add(New ReportParameter("BUYER", sBuyer, True))


            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCmp As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCmpB2 As String = G_Postavke_DB.COMPANY_DATA_B2
            parameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCmp, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCmpB2, True))


            ' For euro or English prints the EUR description is used, but only if it is not empty;
            ' otherwise the default OFFER_DESCRIPTION is used.
            If (bIsEuro Or bEnglish) And G_Postavke_DB.FIN_OFFER_DESCRIPTION_EUR <> "" Then
                parameters.Add(New ReportParameter("OFFER_DESC_STATIC", G_Postavke_DB.FIN_OFFER_DESCRIPTION_EUR, True))
            Else
                parameters.Add(New ReportParameter("OFFER_DESC_STATIC", G_Postavke_DB.OFFER_DESCRIPTION, True))
            End If
            ' The payment reference goes on a new line after the offer's own description, ending
            ' with BROJ. The English wording is tied to bIsEuro, so an English print that is not
            ' euro gets the Croatian sentence.
            If G_Postavke_LOCAL.FIN_PRINT_POZIV_NA_BROJ Then
                If bIsEuro Then
                    Dim sPozivNaBroj = "When paying, please quote the reference number 00  " & oPonuda.BROJ.ToString()
                    parameters.Add(New ReportParameter("OFFER_DESCRIPTION", oPonuda.DESCRIPTION & vbCrLf & sPozivNaBroj, True))
                Else
                    Dim sPozivNaBroj = "Prilikom plaćanja molimo pozovite se na broj 00  " & oPonuda.BROJ.ToString()
                    parameters.Add(New ReportParameter("OFFER_DESCRIPTION", oPonuda.DESCRIPTION & vbCrLf & sPozivNaBroj, True))
                End If

            Else
                parameters.Add(New ReportParameter("OFFER_DESCRIPTION", oPonuda.DESCRIPTION, True))
            End If


            ' Sent as 1 or 0, so the template can use it as a numeric switch for showing the code
            ' column.
            If G_Postavke_DB.SET_SIFRA_ISPIS_PON Then
                parameters.Add(New ReportParameter("PRINT_SIFRA", 1, True))
            Else
                parameters.Add(New ReportParameter("PRINT_SIFRA", 0, True))
            End If

            parameters.Add(New ReportParameter("PONUDA_BROJ", oPonuda.OFFER_LABEL, True))
            parameters.Add(New ReportParameter("PONUDA_DATUM", DateToString(oPonuda.DATE_DOCUMENT, False), True))
            ' The creator's USER_CREATED_OZNAKA is used when it is not blank, falling back to
            ' USER_CREATED. When the setting is off, " - " is printed.
            If G_Postavke_DB.FIN_PRINT_OFFER_USER_CREATED Then
                If oPonuda.USER_CREATED_OZNAKA.Trim <> "" Then
                    parameters.Add(New ReportParameter("PONUDA_SASTAVIO", oPonuda.USER_CREATED_OZNAKA, True))
                Else
                    parameters.Add(New ReportParameter("PONUDA_SASTAVIO", oPonuda.USER_CREATED, True))
                End If

            Else
                parameters.Add(New ReportParameter("PONUDA_SASTAVIO", " - ", True))
            End If


            parameters.Add(New ReportParameter("PONUDA_DATUM_VALJANOST", DateToString(oPonuda.DATE_VALID, False), True))

            ' The logo is passed as Base64 text. It becomes an empty string when no logo is stored
            ' or logo printing is disabled.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim logo = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                parameters.Add(New ReportParameter("COMPANY_LOGO", logo, True))

            End If
            ' 0 means the default grey, Gainsboro. Any other value is read as an ARGB integer and
            ' sent as an HTML colour; for example &HFF336699 becomes "#336699", with alpha
            ' dropped.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Drawing.Color.Gainsboro), True))
            Else
                parameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' IS_IN_PDV is False only when FIN_IS_IN_PDV is off and the offer's PDV is exactly
            ' zero; every other combination gives True.
            If Not G_Postavke_DB.FIN_IS_IN_PDV And oPonuda.PDV = 0 Then
                parameters.Add(New ReportParameter("IS_IN_PDV", False, True))
            Else
                parameters.Add(New ReportParameter("IS_IN_PDV", True, True))
            End If

            parameters.Add(New ReportParameter("OFF_PP_PERCENTAGE", oPonuda.PP_PERCENTAGE, True))
            parameters.Add(New ReportParameter("OFF_PP_OSNOVICA", oPonuda.PP_OSNOVICA, True))
            parameters.Add(New ReportParameter("OFF_PP_IZNOS", oPonuda.PP_IZNOS, True))
            parameters.Add(New ReportParameter("DESCRIPTION_FONT_SIZE", G_Postavke_DB.FIN_DESC_FONT_SIZE, True))

            Dim dMPC As Double = oPonuda.Get_TOTAL_MPC()
            parameters.Add(New ReportParameter("OFF_TOTAL_MPC", dMPC, True))


            ' IMG_BARCODE is added only when this setting is on, so the template's parameter must
            ' have a default for prints without it.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then


                Dim IMG_BARCODE As String = Get_2D_BarCodeImageString(oPonuda.Get_2D_BARCODE_TXT)


                parameters.Add(New ReportParameter("IMG_BARCODE", IMG_BARCODE, True))
            End If


            ' Euro prints ask for the exchange rate, starting from the offer's date and stored
            ' rate. Cancelling returns False before SetParameters runs, but the data sources above
            ' have already been replaced.
            If bIsEuro Then
                Using frmV As New frm_BASE_ValutaDate(oPonuda.DATE_DOCUMENT, oPonuda.OFF_EUR_TECAJ)
                    If frmV.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        parameters.Add(New ReportParameter("EUR_TECAJ", frmV.CHOSED_VALUE, True))
                        ' A changed rate is written back to the offer. A save error aborts the
                        ' print and is shown.
                        If oPonuda.OFF_EUR_TECAJ <> frmV.CHOSED_VALUE Then
                            oPonuda.OFF_EUR_TECAJ = frmV.CHOSED_VALUE
                            oPonuda.UpdateTecaj()
                        End If
                    Else
                        Return False
                    End If
                End Using

            End If

            ' All collected parameters are sent in a single call; a name the template does not
            ' declare makes it throw into the catch below.
            myReport.SetParameters(parameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


End Class

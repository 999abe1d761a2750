' Prepares a LocalReport for several item and stock-listing prints. Each function picks an
' embedded RDLC template, clears and refills the report's named data sources, and builds a
' parameter list with the company name, header colour and setting-driven flags before calling
' SetParameters. Settings come from the shared G_Postavke_DB and G_Postavke_LOCAL objects, so the
' output depends on their state at call time. The template is assigned before SetParameters
' because parameter names are checked against that template. Each function returns True when the
' report is ready, and False after showing an error message or when the user cancels.
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Imports Infragistics.Win

Imports Microsoft.Reporting.WinForms
Imports DRATATO.mod_Global

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form


#Region "RM"

    ''' <summary>
    ''' Sets up the full list for an RM_Inventura object. Which of two templates is used depends on
    ''' whether the item rows carry any purchase price, and bPrintEmptyList is passed to the
    ''' template as EMPTY_LIST.
    ''' </summary>
    Function RM_IspisIventura_VP(ByRef myReport As LocalReport, ByVal oInventura As RM_Inventura, ByVal bPrintEmptyList As Boolean) As Boolean

        ' Running total of SIS_PRICE_NABAVA over all item rows. A Double starts at 0, so an empty
        ' dtStavke yields 0.
        Dim dZbrojVrijednostSatnice As Double

        Try
            Dim sReportName As String = ""


            ' Any exception while summing is swallowed and the total reached so far is kept, so
            ' the print still goes ahead. The template choice then rests only on the rows summed
            ' before the failure.
            Try
                For s As Integer = 0 To oInventura.dtStavke.Rows.Count - 1

                    dZbrojVrijednostSatnice = dZbrojVrijednostSatnice + DRATATO.mod_Global.GetValue(oInventura.dtStavke.Rows(s), "SIS_PRICE_NABAVA")
                Next
            Catch exZbroj As Exception
            End Try

            ' A zero total picks the plain template and anything else picks the _NC one. Example:
            ' rows priced 2.5 and 0 sum to 2.5, so _NC is used, while rows priced 3 and -3 cancel
            ' to 0 and pick the plain template.
            If dZbrojVrijednostSatnice = 0 Then
                sReportName = "ELTAREN.rpt_RM_InventuraIspis_VP.rdlc"
            Else
                sReportName = "ELTAREN.rpt_RM_InventuraIspis_VP_NC.rdlc"
            End If


            myReport.ReportEmbeddedResource = sReportName

            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If


            Dim myData1 As New ReportDataSource


            ' Blanks SI_LABEL in the caller's own header table, so the change remains after the
            ' print. Row 0 must exist; otherwise the index error reaches the outer Catch and the
            ' function returns False.
            If G_Postavke_LOCAL.RM_HIDE_IVENTURA_LABEL = True Then
                oInventura.dtZaglavlje.Rows(0)("SI_LABEL") = ""
            End If


            ' Clearing first stops sources from an earlier report on the same LocalReport from
            ' lingering. Each Name below must match a dataset name in the template.
            myReport.DataSources.Clear()

            myData1 = New ReportDataSource With {
            .Name = "dtZaglavlje",
            .Value = oInventura.dtZaglavlje
            }
            myReport.DataSources.Add(myData1)


            myData1 = New ReportDataSource With {
            .Name = "dtStavke",
            .Value = oInventura.dtStavke
            }
            myReport.DataSources.Add(myData1)


            ' dtPostavke exposes the whole settings table, so the template can read setting fields
            ' directly.
            myData1 = New ReportDataSource With {
                    .Name = "dtPostavke",
                    .Value = G_Postavke_DB.DT_DATA
            }


            myReport.DataSources.Add(myData1)

            ' ReportParameter takes string values, so VB converts Boolean arguments such as
            ' bPrintEmptyList and True arrives as the text "True".
            Dim ListParams As New List(Of ReportParameter)

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sDataB1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sDataB2 As String = G_Postavke_DB.COMPANY_DATA_B2


            ListParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            ListParams.Add(New ReportParameter("COMPANY_DATA_B1", sDataB1, True))
            ListParams.Add(New ReportParameter("COMPANY_DATA_B2", sDataB2, True))
            ListParams.Add(New ReportParameter("EMPTY_LIST", bPrintEmptyList, True))
            ' This template always receives MORE_THEN_ZERO as False; only the short list lets the
            ' caller set it.
            ListParams.Add(New ReportParameter("MORE_THEN_ZERO", False, True))
            ListParams.Add(New ReportParameter("CONVERSION_FIX_VALUE", G_Postavke_DB.CONVERSION_FIX_VALUE, True))


            ' An empty string is sent when there is no logo or when logo printing is switched off.
            ' The logo bytes are read only in the Else branch.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                ListParams.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                ' The logo bytes are sent as Base64 text because the parameter can only carry a
                ' string.
                Dim cimg = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                ListParams.Add(New ReportParameter("COMPANY_LOGO", cimg, True))
            End If

            ' A stored colour of 0 falls back to Gainsboro, which ToHtml returns as the name
            ' "Gainsboro". Any other value is read as a packed ARGB integer and ToHtml drops the
            ' alpha, so &HFF336699 becomes "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                ListParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                ListParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' PRINT_SIFRA follows the IspisSifraOnSkladisniDokument check, so this list and other
            ' documents using that check agree on whether item codes print.
            If IspisSifraOnSkladisniDokument() Then
                ListParams.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                ListParams.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If


            'TU JE SAD OZNAKA DOBAVLJACA
            If G_Postavke_LOCAL.RM_SHOW_OZNAKA_DOBAVLJACA = True Then
                ListParams.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", True, True))
            Else
                ListParams.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", False, True))
            End If


            ' SetParameters checks each name against the template loaded above, so a name the
            ' template does not define raises an exception, which is caught below.
            myReport.SetParameters(ListParams)

            ListParams.Add(New ReportParameter("MORE_THEN_ZERO", False, True))

            Return True
        Catch ex As Exception
            ' Shows the inner exception's message when there is one, since the outer exception may
            ' only wrap the cause. The caller sees just False.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Sets up the short list and first asks the user for a sort order, returning False if that
    ''' dialog is not confirmed. bOnlyValuesGreaterThenZero and bGroupData are passed on as
    ''' MORE_THEN_ZERO and GROUP_DATA.
    ''' </summary>
    Function RM_IspisIventura_SHORT(ByRef myReport As LocalReport, oInventura As RM_Inventura, bOnlyValuesGreaterThenZero As Boolean, bGroupData As Boolean) As Boolean

        Try

            Dim sReportName As String = ""

            sReportName = "ELTAREN.rpt_RM_InventuraIspis_Short.rdlc"


            myReport.ReportEmbeddedResource = sReportName

            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If


            Dim myData1 As New ReportDataSource

            If G_Postavke_LOCAL.RM_HIDE_IVENTURA_LABEL = True Then
                oInventura.dtZaglavlje.Rows(0)("SI_LABEL") = ""
            End If

            ' dtPostavke and dtZaglavlje are added before the dialog, so on cancel the report
            ' keeps those two sources without dtStavke.
            myReport.DataSources.Clear()

            myData1 = New ReportDataSource With {
            .Name = "dtPostavke",
            .Value = G_Postavke_DB.DT_DATA
            }

            myReport.DataSources.Add(myData1)

            myData1 = New ReportDataSource With {
        .Name = "dtZaglavlje",
        .Value = oInventura.dtZaglavlje
        }
            myReport.DataSources.Add(myData1)

            ' dtStavke gets its Value only after sorting, as a DataView over the caller's table,
            ' so the table's own rows are not reordered.
            myData1 = New ReportDataSource With {.Name = "dtStavke"}

            ' Options 1 to 3 map to sorting by name, by code and by entry order in the branches
            ' below.
            Dim F_Sort As New DRATATO.frm_BASE_ChoseFORM(True)
            F_Sort.ADD_OPTION(1, "Sortiranje po nazivu artikla", 0)
            F_Sort.ADD_OPTION(2, "Sortiranje po šifri artikla", 0)
            F_Sort.ADD_OPTION(3, "Sortiranje po redosljedu unosa", 0)

            Dim DTV_SortData As New DataView(oInventura.dtStavke)

            If F_Sort.ShowDialog = DialogResult.OK Then

                ' With grouping, AG_NAME always leads the sort so that rows of one group arrive
                ' together. The chosen option only orders rows within a group, and option 3 keeps
                ' entry order inside each group.
                If bGroupData = True Then  'DODATNO

                    If F_Sort.OptionChosed = 1 Then

                        ' DataView.Sort takes comma-separated columns, ascending by default, so
                        ' this orders by AG_NAME and then by ART_NAZIV among equal group names.
                        DTV_SortData.Sort = "AG_NAME,ART_NAZIV"

                    ElseIf F_Sort.OptionChosed = 2 Then

                        DTV_SortData.Sort = "AG_NAME,ART_SIFRA "

                    ElseIf F_Sort.OptionChosed = 3 Then

                        DTV_SortData.Sort = "AG_NAME"

                    End If

                Else

                    If F_Sort.OptionChosed = 1 Then

                        DTV_SortData.Sort = "ART_NAZIV"

                    ElseIf F_Sort.OptionChosed = 2 Then

                        DTV_SortData.Sort = "ART_SIFRA"

                    ElseIf F_Sort.OptionChosed = 3 Then

                        ' An empty Sort leaves the rows in table order. An option outside 1 to 3
                        ' leaves Sort at its default, with the same effect.
                        DTV_SortData.Sort = ""

                    End If

                End If

                ' The dialog is disposed on both paths, because it is needed only for the choice.
                F_Sort.Dispose()
                myData1.Value = DTV_SortData
                myReport.DataSources.Add(myData1)

            Else
                F_Sort.Dispose()
                Return False
            End If


            Dim ListParams As New List(Of ReportParameter)

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sDataB1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sDataB2 As String = G_Postavke_DB.COMPANY_DATA_B2


            ListParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            ListParams.Add(New ReportParameter("COMPANY_DATA_B1", sDataB1, True))
            ListParams.Add(New ReportParameter("COMPANY_DATA_B2", sDataB2, True))

            ' Unlike the full list, MORE_THEN_ZERO here carries the caller's choice, and
            ' GROUP_DATA tells the template whether the rows arrive grouped by AG_NAME.
            ListParams.Add(New ReportParameter("MORE_THEN_ZERO", bOnlyValuesGreaterThenZero, True))
            ListParams.Add(New ReportParameter("GROUP_DATA", bGroupData, True))

            ListParams.Add(New ReportParameter("CONVERSION_FIX_VALUE", G_Postavke_DB.CONVERSION_FIX_VALUE, True))


            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                ListParams.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim cimg = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                ListParams.Add(New ReportParameter("COMPANY_LOGO", cimg, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                ListParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                ListParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            If IspisSifraOnSkladisniDokument() Then
                ListParams.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                ListParams.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If


            'TU JE SAD OZNAKA DOBAVLJACA
            If G_Postavke_LOCAL.RM_SHOW_OZNAKA_DOBAVLJACA = True Then
                ListParams.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", True, True))
            Else
                ListParams.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", False, True))
            End If

            myReport.SetParameters(ListParams)


            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Binds an already computed result table to the firm-total template. sFilter is printed as
    ''' FILTER so the page shows the selection behind the data; nothing here filters or sorts
    ''' dtResult.
    ''' </summary>
    Function RM_IZV_ARTIKLI_SKLAD_GROUP_FIRMA_TOTAL(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean

        Try


            Dim sReportName As String = "ELTAREN.rpt_RM_IZV_ARTIKLI_SKLAD_GROUP_FIRMA_TOTAL.rdlc"

            myReport.ReportEmbeddedResource = sReportName
            myReport.DataSources.Clear()

            ' The template reads a single dataset named dtData.
            Dim myReportData As New ReportDataSource With {
                .Name = "dtData",
                .Value = dtResult
            }
            myReport.DataSources.Add(myReportData)

            Dim ListParams As New List(Of ReportParameter)

            Dim FirmaName As String = ""
            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sDataB1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sDataB2 As String = G_Postavke_DB.COMPANY_DATA_B2


            ListParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            ListParams.Add(New ReportParameter("COMPANY_DATA_B1", sDataB1, True))
            ListParams.Add(New ReportParameter("COMPANY_DATA_B2", sDataB2, True))
            ListParams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                ListParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                ListParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            ' SHOW_DATE_ISPIS is taken from the local settings, while the header fields above come
            ' from the database settings.
            ListParams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            myReport.SetParameters(ListParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same setup as the total variant but with the detail template. The two differ only in the
    ''' resource name, so a change to the parameter list usually belongs in both.
    ''' </summary>
    Function RM_IZV_ARTIKLI_SKLAD_GROUP_FIRMA_DETAIL(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean

        Try


            Dim sReportName As String = "ELTAREN.rpt_RM_IZV_ARTIKLI_SKLAD_GROUP_FIRMA_DETAIL.rdlc"

            myReport.ReportEmbeddedResource = sReportName
            myReport.DataSources.Clear()

            Dim myReportData As New ReportDataSource With {
                .Name = "dtData",
                .Value = dtResult
            }
            myReport.DataSources.Add(myReportData)

            Dim ListParams As New List(Of ReportParameter)

            Dim FirmaName As String = ""
            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sDataB1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sDataB2 As String = G_Postavke_DB.COMPANY_DATA_B2


            ListParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            ListParams.Add(New ReportParameter("COMPANY_DATA_B1", sDataB1, True))
            ListParams.Add(New ReportParameter("COMPANY_DATA_B2", sDataB2, True))
            ListParams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                ListParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                ListParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            ListParams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            myReport.SetParameters(ListParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return False
        End Try

    End Function



#End Region

End Class

' Loads embedded report templates into a caller-supplied LocalReport for stock recaps, a warehouse
' log, a mandatory-field listing and two inventory printouts. Every method follows the same order:
' choose the template resource, clear the report's data sources, attach the named data sources,
' then build and apply a parameter list. The company name, header lines and header colour come
' from the shared G_Postavke_DB settings, and G_Postavke_LOCAL switches some labels and columns.
' Each method returns True once parameters are set, and on any exception it shows the innermost
' available message and returns False. Callers are expected to render or refresh the report only
' after a True result.
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Imports DRATATO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

#Region "Report functions (RM) - Funkcije za ispis "


    ''' <summary>
    ''' Binds the rows of dtResult to the fixed recap template under the data source name "dtLista",
    ''' then passes the company text, the filter description and the header colour as visible
    ''' parameters.
    ''' </summary>
    Public Function RM_ISPIS_REKAP_IZDATNICA_MT(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String) As Boolean
        Dim myReportDataSource As ReportDataSource

        Try
            ' The template is loaded from resources embedded in the assembly, so this string must
            ' match the resource's namespace-qualified name exactly.
            Dim sReportPath As String = "ELTAREN.rpt_RM_RekapIzdatnica_MT.rdlc"
            myReport.ReportEmbeddedResource = sReportPath

            myReportDataSource = New ReportDataSource

            myReportDataSource.Name = "dtLista"
            ' The report reads the table through a new unsorted, unfiltered view, so rows appear
            ' in the table's own order unless the template sorts them.
            Dim dv2 As New System.Data.DataView(dtResult)

            myReportDataSource.Value = dv2
            ' Clearing first means a report object reused across several print calls ends up with
            ' only this method's source, not ones left from an earlier call.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myReportDataSource)

            Dim myReportParameters As New List(Of ReportParameter)
            Dim sPrinter As String = ""

            'podaci o firmi 
            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            ' A stored colour of 0 means none was chosen, so Gainsboro is used. Otherwise the
            ' integer is read as ARGB, and ToHtml drops the alpha byte: for example, &HFF336699
            ' becomes "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            ' SetParameters checks the names against the template loaded above, so each name here
            ' must exist in the rdlc. An unknown name throws and ends in the Catch below.
            myReport.SetParameters(myReportParameters)

            ' The integer 1 converts to the Boolean return value True.
            Return 1
        Catch ex As Exception
            ' The inner exception is shown when there is one, because report processing errors
            ' often wrap the useful message. Callers receive only False and must not show a second
            ' message.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like the recap method above, except that bIsPrimka chooses between two templates. Both
    ''' templates receive the same "dtLista" source and the same parameter set, so each must declare
    ''' all of these parameters.
    ''' </summary>
    Public Function RM_ISPIS_REKAP_SKL_DOC(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String, ByVal bIsPrimka As Boolean) As Boolean
        Dim myReportDataSource As ReportDataSource

        Try

            Dim sReportPath As String = ""

            ' True selects the Primke recap layout and False selects the general
            ' warehouse-document recap.
            If (bIsPrimka) Then
                sReportPath = "ELTAREN.rpt_RM_RekapPrimke.rdlc"
            Else
                sReportPath = "ELTAREN.rpt_RM_RekapSklDoc.rdlc"
            End If

            myReport.ReportEmbeddedResource = sReportPath

            myReportDataSource = New ReportDataSource

            myReportDataSource.Name = "dtLista"
            Dim dv2 As New System.Data.DataView(dtResult)

            myReportDataSource.Value = dv2
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myReportDataSource)

            Dim myReportParameters As New List(Of ReportParameter)
            Dim sPrinter As String = ""

            'podaci o firmi 
            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            myReport.SetParameters(myReportParameters)

            Return 1
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other list methods, this one takes a DataView instead of a table. Any sort or
    ''' RowFilter the caller set on the view carries through to the printed log.
    ''' </summary>
    Public Function RM_ISPIS_DNEVNIK_SKLADISTA(ByRef myReport As LocalReport, ByVal dvResult As DataView, ByVal sFilter As String) As Boolean

        Dim myReportDataSource As ReportDataSource

        Try

            Dim sReportPath As String = ""
            sReportPath = "ELTAREN.rpt_RM_DnevnikSkladista.rdlc"

            myReport.ReportEmbeddedResource = sReportPath

            myReportDataSource = New ReportDataSource

            myReportDataSource.Name = "dtLista"


            ' The caller's view object is handed to the report itself, not a copy, so changing the
            ' view before rendering changes what is printed.
            myReportDataSource.Value = dvResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myReportDataSource)

            Dim myReportParameters As New List(Of ReportParameter)
            Dim sPrinter As String = ""

            'podaci o firmi 
            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            myReport.SetParameters(myReportParameters)

            Return 1
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Besides the "dtLista" rows, this template also gets the global settings table as
    ''' "dtPostavke", presumably so its expressions can read settings values directly.
    ''' </summary>
    Public Function RM_ISPIS_IZV_RM_OBLIGATORY_FILD_INSERT(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String) As Boolean
        Dim myReportDataSource As ReportDataSource

        Try
            Dim sReportPath As String = "ELTAREN.rpt_RM_IZV_RM_OBLIGATORY_FILD_INSERT.rdlc"
            myReport.ReportEmbeddedResource = sReportPath

            myReportDataSource = New ReportDataSource

            myReportDataSource.Name = "dtLista"
            Dim dv2 As New System.Data.DataView(dtResult)

            myReportDataSource.Value = dv2
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myReportDataSource)

            ' The second source is added without another Clear, so after this call the report
            ' holds exactly two sources.
            myReportDataSource = New ReportDataSource
            myReportDataSource.Name = "dtPostavke"
            myReportDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(myReportDataSource)

            Dim myReportParameters As New List(Of ReportParameter)
            Dim sPrinter As String = ""

            'podaci o firmi 
            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            myReportParameters.Add(New ReportParameter("FILTER", sFilter, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            myReport.SetParameters(myReportParameters)

            Return 1
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the inventory printout in three steps: it picks one of three templates from the two
    ''' flags, attaches the settings, header and item tables, and asks the user for a sort order
    ''' before attaching the items. Cancelling the sort dialog returns False after the header and
    ''' settings sources have already been attached, so the report is left partly configured.
    ''' bPrintKnjigStanje only becomes a parameter and does not affect which template is chosen.
    ''' </summary>
    Public Function RM_IspisIventura(ByRef myReport As LocalReport, ByVal oInventura As RM_Inventura, ByVal bPrintEmptyList As Boolean, ByVal bPrintKnjigStanje As Boolean, ByVal bGroupArticals As Boolean) As Boolean
        Dim myReportDataSource As ReportDataSource

        Try

            Dim sReportPath As String = ""
            ' bGroupArticals matters only for the empty list. When bPrintEmptyList is False, the
            ' template with retail price totals is used whether or not grouping is requested.
            If (bPrintEmptyList) Then
                If bGroupArticals Then
                    sReportPath = "ELTAREN.rpt_RM_Inventura.rdlc"
                Else
                    sReportPath = "ELTAREN.rpt_RM_Inventura_NoGroup.rdlc"
                End If
            Else
                sReportPath = "ELTAREN.rpt_RM_Inventura_WITH_MPC_TOTAL.rdlc"
            End If

            myReport.ReportEmbeddedResource = sReportPath

            If (sReportPath = "") Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            myReportDataSource = New ReportDataSource
            myReport.DataSources.Clear()

            ' This writes into the caller's header table, not a copy, so the blanked SI_LABEL
            ' stays blank after printing. It also assumes the header has at least one row, or the
            ' exception is caught and False is returned.
            If G_Postavke_LOCAL.RM_HIDE_IVENTURA_LABEL Then
                oInventura.dtZaglavlje.Rows(0)("SI_LABEL") = ""
            End If
            myReportDataSource = New ReportDataSource
            myReportDataSource.Name = "dtPostavke"
            myReportDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(myReportDataSource)

            myReportDataSource = New ReportDataSource
            myReportDataSource.Name = "dtZaglavlje"
            myReportDataSource.Value = oInventura.dtZaglavlje
            myReport.DataSources.Add(myReportDataSource)

            myReportDataSource = New ReportDataSource
            myReportDataSource.Name = "dtStavke"
            ' The chooser offers three numbered options. Only OptionChosed values 1 to 3 set a
            ' sort, and any other value leaves Sort empty, so rows keep their table order.
            Dim FormSort As New frm_BASE_ChoseFORM(True)
            FormSort.ADD_OPTION(1, "Sortiranje po nazivu artikla", 0)
            FormSort.ADD_OPTION(2, "Sortiranje po šifri artikla", 0)
            FormSort.ADD_OPTION(3, "Sortiranje po redosljedu unosa", 0)

            Dim dv7 As New System.Data.DataView(oInventura.dtStavke)
            If FormSort.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' When grouping, AG_NAME is always the first sort key, so items are ordered within
                ' each article group by the chosen second key. This matches the group-by layout of
                ' the grouped template.
                If (bGroupArticals) Then
                    If FormSort.OptionChosed = 1 Then
                        dv7.Sort = "AG_NAME,ART_NAZIV"
                    ElseIf FormSort.OptionChosed = 2 Then
                        dv7.Sort = "AG_NAME,ART_SIFRA "
                    ElseIf FormSort.OptionChosed = 3 Then
                        ' Option 3 sorts by SIS_ID, which gives entry order when the IDs increase
                        ' with each inserted item.
                        dv7.Sort = "AG_NAME,SIS_ID"
                    End If
                Else
                    If FormSort.OptionChosed = 1 Then
                        dv7.Sort = "ART_NAZIV"
                    ElseIf FormSort.OptionChosed = 2 Then
                        dv7.Sort = "ART_SIFRA"
                    ElseIf FormSort.OptionChosed = 3 Then
                        dv7.Sort = "SIS_ID"
                    End If
                End If
                ' The dialog is disposed on both branches because ShowDialog forms are not
                ' disposed automatically when they close.
                FormSort.Dispose()
                myReportDataSource.Value = dv7
                ' The items source is added only on OK, so it is always the last of the three
                ' sources.
                myReport.DataSources.Add(myReportDataSource)
            Else
                FormSort.Dispose()
                Return False
            End If

            Dim myReportParameters As New List(Of ReportParameter)

            'podaci o firmi 
            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            ' The flags are passed as Boolean values, and the template decides from them, for
            ' example, whether counted quantities are left blank on the empty list.
            myReportParameters.Add(New ReportParameter("EMPTY_LIST", bPrintEmptyList, True))
            myReportParameters.Add(New ReportParameter("PRINT_KNJIG_STANJE", bPrintKnjigStanje, True))

            ' The logo goes to the template as a Base64 string, presumably for an image whose
            ' source is an expression. An empty string is sent when no logo is stored or logo
            ' printing is off.
            If (G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO) Then
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim img As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", img, True))
            End If
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            'izgled artikla
            myReportParameters.Add(New ReportParameter("PRINT_SIFRA", True, True))
            If (G_Postavke_LOCAL.RM_SHOW_OZNAKA_DOBAVLJACA) Then
                myReportParameters.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", True, True))
            Else
                myReportParameters.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", False, True))
            End If

            'printanje datuma
            myReportParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            myReport.SetParameters(myReportParameters)

            Return 1
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prints the inventory in a retail or a cost-price layout, chosen from the sum of the items'
    ''' SIS_PRICE_NABAVA values. It attaches the header, items and settings tables without asking
    ''' for a sort, names the exported file after the warehouse and document date, and passes the
    ''' conversion and display settings.
    ''' </summary>
    Public Function RM_IspisIventura_MP(ByRef myReport As LocalReport, ByVal oInventura As RM_Inventura, ByVal bPrintEmptyList As Boolean) As Boolean
        Dim myReportDataSource As ReportDataSource

        Try

            Dim dSumPrice As Double
            Dim sReportPath As String = ""
            Try
                ' The loop is wrapped in its own Try, so an error on any row stops the summing
                ' without failing the print. The partial sum reached so far still decides the
                ' template.
                For i As Integer = 0 To oInventura.dtStavke.Rows.Count - 1
                    dSumPrice += GetValue(oInventura.dtStavke.Rows(i), "SIS_PRICE_NABAVA")
                Next
            Catch ex As Exception
            End Try

            ' The retail template is chosen when the total is exactly 0. That includes a table
            ' with no rows and cases where values cancel: for example, 5 and -5 add to 0 and
            ' select the retail layout. Any nonzero total, such as 12.5, selects the cost-price
            ' template.
            If dSumPrice = 0 Then
                sReportPath = "ELTAREN.rpt_RM_InventuraIspis_MP.rdlc"
            Else
                sReportPath = "ELTAREN.rpt_RM_InventuraIspis_VP_NC.rdlc"
            End If
            myReport.ReportEmbeddedResource = sReportPath

            If (sReportPath = "") Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            myReportDataSource = New ReportDataSource

            ' As in the method above, this blanks the label in the caller's header table
            ' permanently and expects header row 0 to exist.
            If G_Postavke_LOCAL.RM_HIDE_IVENTURA_LABEL Then
                oInventura.dtZaglavlje.Rows(0)("SI_LABEL") = ""
            End If

            ' DisplayName becomes the default file name when the report is exported. For example,
            ' a warehouse named "A" gives "INVENTURA__A__" followed by the eight-digit date in
            ' year, month, day order.
            myReport.DisplayName = "INVENTURA__" & oInventura.SKLADISTE_NAME & "__" & oInventura.DATE_DOCUMENT.ToString("yyyyMMdd")

            myReport.DataSources.Clear()

            myReportDataSource = New ReportDataSource
            myReportDataSource.Name = "dtZaglavlje"
            myReportDataSource.Value = oInventura.dtZaglavlje
            myReport.DataSources.Add(myReportDataSource)


            myReportDataSource = New ReportDataSource
            myReportDataSource.Name = "dtStavke"
            ' The items table is bound directly, with no view, so rows print in table order unless
            ' the template sorts them.
            myReportDataSource.Value = oInventura.dtStavke
            myReport.DataSources.Add(myReportDataSource)

            myReportDataSource = New ReportDataSource
            myReportDataSource.Name = "dtPostavke"
            myReportDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(myReportDataSource)

            Dim myReportParameters As New List(Of ReportParameter)

            'podaci o firmi 
            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myReportParameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            myReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            myReportParameters.Add(New ReportParameter("EMPTY_LIST", bPrintEmptyList, True))
            ' MORE_THEN_ZERO is always sent as False from here, so any template logic that depends
            ' on it always takes the False case.
            myReportParameters.Add(New ReportParameter("MORE_THEN_ZERO", False, True))
            ' The conversion value is passed as a parameter so that the template can compute
            ' second-currency figures from the fixed rate held in settings.
            myReportParameters.Add(New ReportParameter("CONVERSION_FIX_VALUE", G_Postavke_DB.CONVERSION_FIX_VALUE, True))

            If (G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO) Then
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim img As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                myReportParameters.Add(New ReportParameter("COMPANY_LOGO", img, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                myReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            'izgled artikla
            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                myReportParameters.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                myReportParameters.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If
            If (G_Postavke_LOCAL.RM_SHOW_OZNAKA_DOBAVLJACA) Then
                myReportParameters.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", True, True))
            Else
                myReportParameters.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", False, True))
            End If

            myReport.SetParameters(myReportParameters)

            Return 1
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

End Class

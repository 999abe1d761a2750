' Prepares a caller-supplied LocalReport for printing sales-by-period, margin (RUC) and retail
' bill recapitulation reports. Each function follows the same path: it selects an embedded RDLC,
' clears and rebinds the data sources under the dataset name that layout expects, and builds a
' parameter list. That list combines shared header values from G_Postavke_DB and G_Postavke_LOCAL
' with report-specific values, and is applied with a single SetParameters call. The bill-margin
' report also computes bill-level totals from its rows, and the recapitulation report adds a
' second dataset built by SetPaymentTable. Any exception is shown in a message box and turned into
' a False return, so the caller can skip rendering.
Imports Microsoft.Reporting.WinForms

Imports DRATATO.mod_Global
Imports DRATATO.mod_Local
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Types
Imports ELTAREN.mod_Local_Types
Imports DRATATO.mod_Type_FIN
Imports DRATATO.mod_Type_MP

Partial Public Class frm_Report
    Inherits Form


#Region "        FIN IZVJESTAJI"

#Region "             FIN IZVJEŠTAJ PRODAJA PO PERIODIMA"


    ''' <summary>
    ''' Binds the DT_TIMPUT table and summary values carried in _REP_DATA to the periodic sales
    ''' layout. It returns True once the parameters are applied. The caller still has to render or
    ''' refresh the viewer.
    ''' </summary>
    Public Function FIN_ISPIS_PRODAJA_PO_DANIMA(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean

        Try
            'REPORT NAME
            Dim sRepName As String = "ELTAREN.rpt_FIN_IZV_PRODAJA_PERIODICNA.rdlc"
            ' The layout must be selected before SetParameters, because LocalReport checks each
            ' parameter name against this definition and throws on a name it does not declare.
            myReport.ReportEmbeddedResource = sRepName

            'DATA SOURCE
            myReport.DataSources.Clear()

            Dim rsData As New ReportDataSource
            ' This name has to equal the dataset name in the RDLC, or the report has no data to
            ' render. The sales layouts use "dtIzvjestaj", while the margin layouts below use
            ' "dtData".
            rsData.Name = "dtIzvjestaj"
            rsData.Value = _REP_DATA.DT_TIMPUT

            myReport.DataSources.Add(rsData)

            'PARAMETERS
            Dim rparams As New List(Of ReportParameter)

            'HEADER PARAMS
            Dim sPRRNumber As String = ""

            ' The company name and the two company data lines come from DB-level settings. Every
            ' report in this class sends them under the same parameter names.
            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            rparams.Add(New ReportParameter("COMPANY", sCompany, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            rparams.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))

            ' A value of 0 means no header colour is configured, so Gainsboro is used. Otherwise
            ' the integer is read as ARGB and ToHtml drops the alpha byte. For example, &HFF336699
            ' and &H336699 both give "#336699", while Gainsboro, being a known colour, comes out
            ' as its name.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Report parameters only carry strings, so the chart image is turned into bytes by
            ' ImageToBytes and then into Base64 text. Any failure in that conversion ends up in
            ' the Catch below, and the whole report setup then returns False.
            rparams.Add(New ReportParameter("GRAF_IMAGE", Convert.ToBase64String(ImageToBytes(_REP_DATA.IMAGE_1)), True))

            ' ReportParameter takes a String value here, so these numbers are converted implicitly
            ' using the current culture. For example, 1234.5 becomes "1234,5" under a
            ' decimal-comma culture.
            rparams.Add(New ReportParameter("COUNT_TOTAL", _REP_DATA.COUNT_TOTAL, True))
            rparams.Add(New ReportParameter("COUNT_TOTAL_WORKED", _REP_DATA.COUNT_WORKED, True))
            rparams.Add(New ReportParameter("VALUE_TOTAL", _REP_DATA.VALUE_TOTAL, True))


            ' Unlike the header values, this flag comes from G_Postavke_LOCAL rather than the DB
            ' settings.
            rparams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            'SET REPORT parameters
            myReport.SetParameters(rparams)
            Return True
        Catch ex As Exception
            ' The inner exception's message is preferred because the reporting library often wraps
            ' the real cause inside an outer exception. The False return tells the caller that the
            ' report is not ready.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same data source, dataset name and parameters as the daily version; only the RDLC differs. A
    ''' change to one of these two functions usually has to be mirrored in the other.
    ''' </summary>
    Public Function FIN_ISPIS_PRODAJA_PO_MJESECIMA(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean

        Try
            'REPORT NAME
            Dim sRepName As String = "ELTAREN.rpt_FIN_IZV_PRODAJA_PERIODICNA_MJESEC.rdlc"
            myReport.ReportEmbeddedResource = sRepName

            'DATA SOURCE
            myReport.DataSources.Clear()

            Dim rsData As New ReportDataSource
            rsData.Name = "dtIzvjestaj"
            rsData.Value = _REP_DATA.DT_TIMPUT

            myReport.DataSources.Add(rsData)

            'PARAMETERS
            Dim rparams As New List(Of ReportParameter)

            'HEADER PARAMS
            Dim sPRRNumber As String = ""

            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            rparams.Add(New ReportParameter("COMPANY", sCompany, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            rparams.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            rparams.Add(New ReportParameter("GRAF_IMAGE", Convert.ToBase64String(ImageToBytes(_REP_DATA.IMAGE_1)), True))

            rparams.Add(New ReportParameter("COUNT_TOTAL", _REP_DATA.COUNT_TOTAL, True))
            rparams.Add(New ReportParameter("COUNT_TOTAL_WORKED", _REP_DATA.COUNT_WORKED, True))
            rparams.Add(New ReportParameter("VALUE_TOTAL", _REP_DATA.VALUE_TOTAL, True))


            rparams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            'SET REPORT parameters
            myReport.SetParameters(rparams)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "         FIN IZVJEŠTAJ RUC PO ARTIKLU"

    ''' <summary>
    ''' Binds a per-article margin table and passes only the header parameters. Unlike the sales
    ''' reports, it sends no chart or count values, and the filter text comes straight from the
    ''' caller.
    ''' </summary>
    Public Function FIN_ISPIS_RUC(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean

        Try
            'REPORT NAME
            Dim sRepName As String = "ELTAREN.rpt_FIN_IZV_RUC.rdlc"
            myReport.ReportEmbeddedResource = sRepName

            'DATA SOURCE
            myReport.DataSources.Clear()

            Dim rsData As New ReportDataSource
            ' The margin layouts expect their dataset under "dtData".
            rsData.Name = "dtData"
            rsData.Value = dtResult

            myReport.DataSources.Add(rsData)

            'PARAMETERS
            Dim rparams As New List(Of ReportParameter)

            'HEADER PARAMS
            Dim sPRRNumber As String = ""

            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            rparams.Add(New ReportParameter("COMPANY", sCompany, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            rparams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            rparams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            'SET REPORT parameters
            myReport.SetParameters(rparams)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Binds the margin-by-article-per-bill table and also computes totals of price, fiscal total
    ''' and PDV across bills. These totals are sent as the RN_*_TOT parameters next to the usual
    ''' header values.
    ''' </summary>
    Public Function FIN_IZV_RUC_ART_BILL(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean

        Try
            'REPORT NAME
            Dim sRepName As String = "ELTAREN.rpt_FIN_IZV_RUC_ART_BILL.rdlc"
            myReport.ReportEmbeddedResource = sRepName

            'DATA SOURCE
            myReport.DataSources.Clear()

            Dim rsData As New ReportDataSource
            rsData.Name = "dtData"
            rsData.Value = dtResult

            myReport.DataSources.Add(rsData)

            'TOTALI RUC
            Dim _dSumRUC As New Hashtable

            Dim dwTOTAL_VPC As Double = 0
            Dim dwTOTAL_MPC As Double = 0
            Dim dwTOTAL_PDV As Double = 0


            For i As Integer = 0 To dtResult.Rows.Count - 1
                Dim bl_id As Integer = GetValue(dtResult.Rows(i), "BL_ID")
                Dim VPC As Double = GetValue(dtResult.Rows(i), "BL_PRICE")
                Dim MPC As Double = GetValue(dtResult.Rows(i), "BL_FIS_TOTAL")
                Dim PDV As Double = GetValue(dtResult.Rows(i), "BL_PDV")
                ' BL_LABEL is the deduplication key, and only the first row seen for each label
                ' contributes. For example, rows (A, 100), (A, 100), (B, 50) in BL_PRICE give
                ' dwTOTAL_VPC = 150. A later row with the same label but different amounts is
                ' ignored.
                Dim LABEL As String = GetValue(dtResult.Rows(i), "BL_LABEL")

                If Not _dSumRUC.ContainsKey(LABEL) Then
                    _dSumRUC.Add(LABEL, 0)

                    dwTOTAL_VPC = dwTOTAL_VPC + VPC
                    dwTOTAL_MPC = dwTOTAL_MPC + MPC
                    dwTOTAL_PDV = dwTOTAL_PDV + PDV
                End If
            Next

            Dim arReportParameters As New List(Of ReportParameter)

            ' The Double totals are converted to strings with the current culture when they are
            ' passed. The RDLC therefore receives text, not numbers.
            arReportParameters.Add(New ReportParameter("RN_VPC_TOT", dwTOTAL_VPC, True))
            arReportParameters.Add(New ReportParameter("RN_MPC_TOT", dwTOTAL_MPC, True))
            arReportParameters.Add(New ReportParameter("RN_PDV_TOT", dwTOTAL_PDV, True))
            'END TOTALI


            Dim sPAY_NAME As String = ""

            Dim sCompany_Header As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData1_Header As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2_Header As String = G_Postavke_DB.COMPANY_DATA_B2

            arReportParameters.Add(New ReportParameter("COMPANY", sCompany_Header, True))
            arReportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1_Header, True))
            arReportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2_Header, True))
            arReportParameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                arReportParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' This report sends no GRAF_IMAGE or count parameters, only the totals and the shared
            ' header set.
            arReportParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            'SET REPORT parameters
            myReport.SetParameters(arReportParameters)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same dataset name and parameter set as FIN_ISPIS_RUC; only the layout that groups the rows
    ''' differs.
    ''' </summary>
    Public Function FIN_IZV_RUC_ART_GROUP(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean

        Try
            'REPORT NAME
            Dim sRepName As String = "ELTAREN.rpt_FIN_IZV_RUC_ART_GROUP.rdlc"
            myReport.ReportEmbeddedResource = sRepName

            'DATA SOURCE
            myReport.DataSources.Clear()

            Dim rsData As New ReportDataSource
            rsData.Name = "dtData"
            rsData.Value = dtResult

            myReport.DataSources.Add(rsData)

            'PARAMETERS
            Dim rparams As New List(Of ReportParameter)

            'HEADER PARAMS
            Dim sPRRNumber As String = ""

            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            rparams.Add(New ReportParameter("COMPANY", sCompany, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            rparams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            rparams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            'SET REPORT parameters
            myReport.SetParameters(rparams)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Again identical to FIN_ISPIS_RUC apart from the RDLC name, so shared header changes must be
    ''' applied in all margin functions.
    ''' </summary>
    Public Function FIN_IZV_RUC_ART_MPC(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean

        Try
            'REPORT NAME
            Dim sRepName As String = "ELTAREN.rpt_FIN_IZV_RUC_ART_MPC.rdlc"
            myReport.ReportEmbeddedResource = sRepName

            'DATA SOURCE
            myReport.DataSources.Clear()

            Dim rsData As New ReportDataSource
            rsData.Name = "dtData"
            rsData.Value = dtResult

            myReport.DataSources.Add(rsData)

            'PARAMETERS
            Dim rparams As New List(Of ReportParameter)

            'HEADER PARAMS
            Dim sPRRNumber As String = ""

            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            rparams.Add(New ReportParameter("COMPANY", sCompany, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            rparams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            rparams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            'SET REPORT parameters
            myReport.SetParameters(rparams)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


#End Region

#End Region


#Region "        MALOPRODAJA IZVJEŠTAJI"

    ''' <summary>
    ''' Flattens up to three payment slots per bill into rows of ID, PAY_NAME and PAY_TOTAL. It
    ''' reads BL_NP1_ID..BL_NP3_ID with NP_1..NP_3 and BL_TOTAL1..BL_TOTAL3. For example, a bill
    ''' paying 80 through slot 1 (ID 1) and 20 through slot 2 (ID 3), with slot 3 at 0, yields two
    ''' rows. No summing happens here; any grouping by payment type is left to the report.
    ''' </summary>
    Public Function SetPaymentTable(inDT As DataTable) As DataTable
        Dim outDT As New DataTable

        Try


            outDT = New DataTable
            outDT.Columns.Add("ID", GetType(Integer))
            outDT.Columns.Add("PAY_NAME", GetType(String))
            outDT.Columns.Add("PAY_TOTAL", GetType(Double))

            'SET payment
            Dim POS_ID As Integer
            Dim POS_NAME As String
            Dim POS_TOTAL As Double
            Dim nRow As DataRow

            For i As Integer = 0 To inDT.Rows.Count - 1
                'payment 1
                POS_ID = GetValue(inDT.Rows(i), "BL_NP1_ID")
                POS_NAME = GetValue(inDT.Rows(i), "NP_1")
                POS_TOTAL = GetValue(inDT.Rows(i), "BL_TOTAL1")

                ' A slot ID of 0 marks an unused slot, so that slot produces no row.
                If POS_ID <> 0 Then
                    nRow = outDT.Rows.Add()
                    nRow("ID") = POS_ID
                    nRow("PAY_NAME") = POS_NAME
                    nRow("PAY_TOTAL") = POS_TOTAL
                End If

                'payment 2
                POS_ID = GetValue(inDT.Rows(i), "BL_NP2_ID")
                POS_NAME = GetValue(inDT.Rows(i), "NP_2")
                POS_TOTAL = GetValue(inDT.Rows(i), "BL_TOTAL2")

                If POS_ID <> 0 Then
                    nRow = outDT.Rows.Add()
                    nRow("ID") = POS_ID
                    nRow("PAY_NAME") = POS_NAME
                    nRow("PAY_TOTAL") = POS_TOTAL
                End If

                'payment 3
                POS_ID = GetValue(inDT.Rows(i), "BL_NP3_ID")
                POS_NAME = GetValue(inDT.Rows(i), "NP_3")
                POS_TOTAL = GetValue(inDT.Rows(i), "BL_TOTAL3")

                If POS_ID <> 0 Then
                    nRow = outDT.Rows.Add()
                    nRow("ID") = POS_ID
                    nRow("PAY_NAME") = POS_NAME
                    nRow("PAY_TOTAL") = POS_TOTAL
                End If
            Next
        Catch ex As Exception

        End Try

        ' Exceptions inside the loop are swallowed. The table is still returned with the rows
        ' added before the failure, or with no rows if the input could not be read at all.
        Return outDT
    End Function

#Region "   rekapitulacija racuna"

    ''' <summary>
    ''' Prepares the retail bill recapitulation with two datasets: the bills themselves and the
    ''' payment rows derived from them. bGROUP_BY_PAY is sent to the layout as the GROUP_BY_PAY
    ''' parameter.
    ''' </summary>
    Public Function MP_ISPIS_Rekapitulacija_R1(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String, Optional bGROUP_BY_PAY As Boolean = False) As Boolean

        Try
            'REPORT NAME
            Dim sRepName As String = "ELTAREN.rpt_MP_RekapitulacijaRacuna.rdlc"
            myReport.ReportEmbeddedResource = sRepName

            'DATA SOURCE
            myReport.DataSources.Clear()

            Dim _dtRekapitulacija As New ReportDataSource
            _dtRekapitulacija.Name = "dtData"
            _dtRekapitulacija.Value = dtResult

            myReport.DataSources.Add(_dtRekapitulacija)

            ' The variable now points to a new ReportDataSource instance. The first dataset has
            ' already been added to the collection, so it keeps its own name and value.
            _dtRekapitulacija = New ReportDataSource
            _dtRekapitulacija.Name = "dtPayType"
            ' SetPaymentTable handles its own errors, so a problem there never reaches this Catch.
            ' In that case the report simply gets a partial or empty dtPayType dataset.
            _dtRekapitulacija.Value = SetPaymentTable(dtResult)

            myReport.DataSources.Add(_dtRekapitulacija)

            'PARAMETERS
            Dim rparams As New List(Of ReportParameter)

            'HEADER PARAMS
            Dim sPRRNumber As String = ""

            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            rparams.Add(New ReportParameter("COMPANY", sCompany, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            rparams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                rparams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            rparams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))
            ' The Boolean is converted to the text "True" or "False" by the String-based
            ' constructor.
            rparams.Add(New ReportParameter("GROUP_BY_PAY", bGROUP_BY_PAY, True))
            'SET REPORT parameters
            myReport.SetParameters(rparams)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

#End Region

End Class

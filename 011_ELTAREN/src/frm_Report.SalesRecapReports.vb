' Prepares a caller-supplied LocalReport for one of several sales recap and price-list printouts.
' Each function picks an embedded RDLC template, binds the caller's rows as a named data source,
' and passes company, filter, header-colour and sometimes logo values as report parameters. The
' caller fills the data (a DataTable or DataView) and builds the filter text first, then renders
' the report when the function returns True. Settings are read from the global G_Postavke_DB (and
' once from G_Postavke_LOCAL) at call time, so a settings change shows up on the next call. Every
' function follows the same order: template, then cleared and re-added data sources, then
' SetParameters. Any exception is shown in a message box and turned into a False result rather
' than thrown.
Imports DRATATO.mod_Database
Imports DRATATO.mod_Global
Imports Microsoft.Reporting.WinForms
Partial Public Class frm_Report
    Inherits Form

    ''' <summary>
    ''' Binds the article sales recap template to dtResult under the dataset name "dtList" and sets
    ''' the company, filter and header-colour parameters. myReport is passed ByRef but never
    ''' reassigned, so the caller's own LocalReport object is the one configured.
    ''' </summary>
    Public Function FIN_ISPIS_REK_PROD_ARTIKALA(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String) As Boolean
        Try
            ' The value is the manifest name of the RDLC embedded in the assembly (root namespace
            ' plus file name), not a disk path. If it does not match the embedded resource,
            ' loading the definition throws, and the Catch below turns that into False.
            Dim sPath As String = "ELTAREN.rpt_FIN_RekapitulacijaProdajeArtikli.rdlc"
            myReport.ReportEmbeddedResource = sPath
            ' The ReportDataSource Name must equal the dataset name declared inside the RDLC. A
            ' data source under any other name is not matched to the report's dataset, and
            ' rendering fails for lack of data.
            Dim DsList As New ReportDataSource
            DsList.Name = "dtList"

            ' The default DataView wraps the caller's table without a sort or row filter. All rows
            ' reach the report in table order.
            Dim vdView As New DataView(dtResult)
            DsList.Value = vdView

            ' Clearing first matters when the same LocalReport is reused for another printout: a
            ' data source left over from an earlier report would otherwise stay attached next to
            ' the new one.
            myReport.DataSources.Clear()

            myReport.DataSources.Add(DsList)

            Dim sCompanyName As String
            Dim sCompanyAddress1, sCompanyAddress2 As String
            Dim sNone As String = ""
            ' Company name and the two extra company lines are read from the global settings on
            ' every call. They appear in the report header through the COMPANY and
            ' COMPANY_DATA_B1/B2 parameters.
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyAddress2 = G_Postavke_DB.COMPANY_DATA_B2
            Dim report_parameters As New List(Of ReportParameter)
            ' The third ReportParameter argument is the visible flag. Each name must be a
            ' parameter the RDLC declares, otherwise SetParameters throws and the function returns
            ' False.
            report_parameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress1, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyAddress2, True))
            report_parameters.Add(New ReportParameter("FILTER", sFilter, True))

            ' Zero in the stored header colour means no colour was chosen, so the default
            ' Gainsboro is used. ColorTranslator.ToHtml returns the name "Gainsboro" for that
            ' known colour.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                ' Color.FromArgb(Integer) unpacks the stored number as ARGB bytes, and ToHtml
                ' writes only RGB. For example, 16711680 (hex FF0000) becomes "#FF0000", with the
                ' alpha byte ignored.
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' This must come after ReportEmbeddedResource is set, because the parameters are
            ' checked against the loaded report definition. An unknown name or a missing required
            ' value throws here.
            myReport.SetParameters(report_parameters)
            Return True

        Catch ex As Exception
            ' Shows the inner exception's message when there is one, since report-processing
            ' errors often wrap the real cause. Otherwise it shows the outer message.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Tips report: the same steps as the article recap, plus a second dataset "dtPostavke" bound
    ''' directly to the settings table DT_DATA and a SHOW_DATE_ISPIS parameter.
    ''' </summary>
    Public Function FIN_ISPIS_NAPOJNICE(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String) As Boolean
        Try
            Dim sPath As String = "ELTAREN.IZVJESTAJ_NAPOJNICE.rdlc"
            myReport.ReportEmbeddedResource = sPath
            Dim DsList As New ReportDataSource
            DsList.Name = "dtList"

            Dim vdView As New DataView(dtResult)
            DsList.Value = vdView

            myReport.DataSources.Clear()

            myReport.DataSources.Add(DsList)

            ' A new ReportDataSource is needed here. Renaming and re-pointing the one already
            ' added would change that entry instead of adding a second dataset.
            DsList = New ReportDataSource
            DsList.Name = "dtPostavke"
            DsList.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(DsList)

            Dim sCompanyName As String
            Dim sCompanyAddress1, sCompanyAddress2 As String
            Dim sNone As String = ""
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyAddress2 = G_Postavke_DB.COMPANY_DATA_B2
            Dim report_parameters As New List(Of ReportParameter)
            report_parameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress1, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyAddress2, True))
            report_parameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            ' ReportParameter values are strings, so the local setting is converted with CStr. The
            ' RDLC receives its string form.
            report_parameters.Add(New ReportParameter("SHOW_DATE_ISPIS", CStr(G_Postavke_LOCAL.SHOW_DATE_ISPIS), True))
            myReport.SetParameters(report_parameters)
            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Grouped-by-article-and-month variant. Unlike the functions above, it takes a ready DataView,
    ''' so any sort or row filter the caller set on it is kept. The report is bound under
    ''' "dtArtikli" and gets HEADER and COMPANY_LOGO parameters instead of the company text lines.
    ''' </summary>
    Public Function FIN_ISPIS_REK_PROD_ARTIKALA_GroupArtikalMjesec(ByRef myReport As LocalReport, ByVal dvResult As DataView, ByVal sFilter As String) As Boolean
        Try
            Dim sPath As String = "ELTAREN.rpt_ArtikliLista_GroupArtikalMjesec.rdlc"
            myReport.ReportEmbeddedResource = sPath
            Dim DsList As New ReportDataSource
            ' DisplayName is what the report viewer offers as the default file name when the
            ' report is exported.
            myReport.DisplayName = "Rekapitulacija_prodaje_artikala_Ispis"
            DsList.Name = "dtArtikli"

            ' The caller's DataView is bound as given, not wrapped in a new view.
            DsList.Value = dvResult

            myReport.DataSources.Clear()

            myReport.DataSources.Add(DsList)
            Dim report_parameters As New List(Of ReportParameter)

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' The header text comes from GetReportHeader, defined elsewhere in this class, and is
            ' evaluated on each call.
            report_parameters.Add(New ReportParameter("HEADER", GetReportHeader(), True))
            report_parameters.Add(New ReportParameter("FILTER", sFilter, True))

            ' VB's Or does not short-circuit, so both conditions are evaluated. That is harmless
            ' here because neither reads from the logo bytes. An empty string is passed when there
            ' is no logo or logo printing is off, leaving the report with nothing to decode.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                report_parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                ' The image bytes are Base64-encoded so they fit a string parameter; the report
                ' decodes them back into an image. Every 3 bytes become 4 characters, so a
                ' 3,000-byte logo is sent as 4,000 characters.
                Dim base64String As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                report_parameters.Add(New ReportParameter("COMPANY_LOGO", base64String, True))
            End If

            myReport.SetParameters(report_parameters)
            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Identical to the article-and-month variant except for the template. It shares the
    ''' "dtArtikli" dataset name, DisplayName and parameter set, so both RDLCs must declare the same
    ''' dataset and parameters.
    ''' </summary>
    Public Function FIN_ISPIS_REK_PROD_ARTIKALA_GroupArtikal(ByRef myReport As LocalReport, ByVal dvResult As DataView, ByVal sFilter As String) As Boolean
        Try
            Dim sPath As String = "ELTAREN.rpt_ArtikliLista_GroupArtikal.rdlc"
            myReport.ReportEmbeddedResource = sPath
            Dim DsList As New ReportDataSource
            myReport.DisplayName = "Rekapitulacija_prodaje_artikala_Ispis"
            DsList.Name = "dtArtikli"

            DsList.Value = dvResult

            myReport.DataSources.Clear()

            myReport.DataSources.Add(DsList)
            Dim report_parameters As New List(Of ReportParameter)

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            report_parameters.Add(New ReportParameter("HEADER", GetReportHeader(), True))
            report_parameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                report_parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64String As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                report_parameters.Add(New ReportParameter("COMPANY_LOGO", base64String, True))
            End If

            myReport.SetParameters(report_parameters)
            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sales recap by article group: the same dataset name "dtList" and the same company, filter
    ''' and header-colour parameters as the first function, with a different template.
    ''' </summary>
    Public Function FIN_ISPIS_REKAPITULACIJA_PRODAJE_PO_GRUPI_ARTIKALA(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String) As Boolean
        Try
            Dim sPath As String = "ELTAREN.rpt_FIN_RekapitulacijaProdajePoGrupiArtikala.rdlc"
            myReport.ReportEmbeddedResource = sPath
            Dim DsList As New ReportDataSource
            DsList.Name = "dtList"

            Dim vdView As New DataView(dtResult)
            DsList.Value = vdView

            myReport.DataSources.Clear()

            myReport.DataSources.Add(DsList)

            Dim sCompanyName As String
            Dim sCompanyAddress1, sCompanyAddress2 As String
            Dim sNone As String = ""
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyAddress2 = G_Postavke_DB.COMPANY_DATA_B2
            Dim report_parameters As New List(Of ReportParameter)
            report_parameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress1, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyAddress2, True))
            report_parameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(report_parameters)
            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Payment-method summary. bGroupByDay selects the per-day or the overall template. Both get
    ''' the same "dtRacuni" dataset and the same parameter list.
    ''' </summary>
    Public Function FIN_ISPIS_ZbirnoNacinPlacanja(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String, ByVal bGroupByDay As Boolean) As Boolean
        Try
            Dim sPath As String
            ' Both templates receive identical data and parameters. A field or parameter added for
            ' one must be declared in the other too, or that variant fails in SetParameters or at
            ' render.
            If bGroupByDay Then
                sPath = "ELTAREN.rpt_FIN_ZbirnoNacinPlacanjaPoDanima.rdlc"
            Else
                sPath = "ELTAREN.rpt_FIN_ZbirnoNacinPlacanja.rdlc"
            End If
            myReport.ReportEmbeddedResource = sPath
            Dim DsList As New ReportDataSource
            ' The dataset name here is "dtRacuni", not "dtList", so these templates are not
            ' interchangeable with the recap templates.
            DsList.Name = "dtRacuni"

            Dim vdView As New DataView(dtResult)
            DsList.Value = vdView

            myReport.DataSources.Clear()

            myReport.DataSources.Add(DsList)

            Dim sCompanyName As String
            Dim sCompanyAddress1, sCompanyAddress2 As String
            Dim sNone As String = ""
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyAddress2 = G_Postavke_DB.COMPANY_DATA_B2
            Dim report_parameters As New List(Of ReportParameter)
            report_parameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress1, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyAddress2, True))
            report_parameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(report_parameters)
            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Per-day tax summary, bound under the dataset name "dt_TAXES". It sends the same company,
    ''' filter and header-colour parameters as the payment summary.
    ''' </summary>
    Public Function FIN_ISPIS_Zbirno_TAXES_PO_DANIMA(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String) As Boolean
        Try
            Dim sPath As String = "ELTAREN.rpt_FIN_ZbirnoTaxesPoDanima.rdlc"
            myReport.ReportEmbeddedResource = sPath
            Dim DsList As New ReportDataSource
            ' The underscore in "dt_TAXES" is part of the name and has to match the RDLC dataset
            ' exactly.
            DsList.Name = "dt_TAXES"

            Dim vdView As New DataView(dtResult)
            DsList.Value = vdView

            myReport.DataSources.Clear()

            myReport.DataSources.Add(DsList)

            Dim sCompanyName As String
            Dim sCompanyAddress1, sCompanyAddress2 As String
            Dim sNone As String = ""
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyAddress2 = G_Postavke_DB.COMPANY_DATA_B2
            Dim report_parameters As New List(Of ReportParameter)
            report_parameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress1, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyAddress2, True))
            report_parameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(report_parameters)
            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Per-user summary. It uses the "dtRacuni" dataset name with its own template and the shared
    ''' company, filter and header-colour parameters.
    ''' </summary>
    Public Function FIN_ISPIS_ZbirnoKorisnik(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String) As Boolean
        Try
            Dim sPath As String = "ELTAREN.rpt_FIN_ZbirnoKorisnik.rdlc"
            myReport.ReportEmbeddedResource = sPath
            Dim DsList As New ReportDataSource
            DsList.Name = "dtRacuni"

            Dim vdView As New DataView(dtResult)
            DsList.Value = vdView

            myReport.DataSources.Clear()

            myReport.DataSources.Add(DsList)

            Dim sCompanyName As String
            Dim sCompanyAddress1, sCompanyAddress2 As String
            Dim sNone As String = ""
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyAddress2 = G_Postavke_DB.COMPANY_DATA_B2
            Dim report_parameters As New List(Of ReportParameter)
            report_parameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress1, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyAddress2, True))
            report_parameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(report_parameters)
            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Price-list printout. The caller's DataView of articles is bound as "dtArtikli" and the
    ''' settings table as "dtPostavke". It takes no filter, so no FILTER parameter is sent, and the
    ''' template must not require one.
    ''' </summary>
    Public Function FIN_ISPIS_Cjenik(ByRef myReport As LocalReport, ByVal dvArtikli As DataView) As Boolean
        Try
            Dim sPath As String = ""

            sPath = "ELTAREN.ISPIS_CJENIK_INFO_VALUTA.rdlc"

            myReport.ReportEmbeddedResource = sPath
            If sPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            'select datasource
            Dim DsArtikli As New ReportDataSource
            ' Clearing runs before the first data source is added, so only the two datasets below
            ' remain attached.
            myReport.DataSources.Clear()

            DsArtikli = New ReportDataSource
            DsArtikli.Name = "dtArtikli"
            DsArtikli.Value = dvArtikli
            myReport.DataSources.Add(DsArtikli)

            ' The settings table is bound as its own dataset so the template can read setting
            ' columns directly, beside the COMPANY parameters below.
            DsArtikli = New ReportDataSource
            DsArtikli.Name = "dtPostavke"
            DsArtikli.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(DsArtikli)

            Dim sCompanyName As String
            Dim sCompanyAddress1, sCompanyAddress2 As String
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyAddress2 = G_Postavke_DB.COMPANY_DATA_B2
            Dim report_parameters As New List(Of ReportParameter)
            report_parameters.Add(New ReportParameter("COMPANY", sCompanyName, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress1, True))
            report_parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyAddress2, True))
            ' Same logo rule as the grouped article reports: an empty string when there is no logo
            ' or logo printing is off, otherwise the Base64 text of the stored bytes.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                report_parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64String As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                report_parameters.Add(New ReportParameter("COMPANY_LOGO", base64String, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                report_parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Parameters are set only after both data sources are attached. An exception here
            ' still returns False after the message box, leaving the data sources bound.
            myReport.SetParameters(report_parameters)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
End Class

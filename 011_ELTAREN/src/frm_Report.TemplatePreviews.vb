' Prepares a LocalReport for preview by pointing it at an RDLC template, either a file path or an
' embedded resource, and binding the named data sources or parameters that template expects. Each
' method follows the same sequence: set the report source, clear and refill DataSources, then
' adjust DisplayName. Each returns True on success, or shows a message box and returns False on an
' empty path or any exception. Several methods share G_Postavke_DB.DT_DATA and add IMG_LOGO and
' HEADER_COLOR columns to its first row on first use, so whichever of them runs first fixes those
' values for later calls.
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

#Region "FIN - Print Preview"

    ''' <summary>
    ''' Binds a bill to a file template under the names dtArtikli, dtZaglavlje and dtPostavke, which
    ''' must match the template's dataset names exactly. It never adds the logo and header-color
    ''' columns to the settings table, so a bill template sees them only if another method here has
    ''' already added them.
    ''' </summary>
    Public Function FIN_ISPIS_Predlozak_BILL(ByRef myReport As LocalReport, oBILL As FIN_Bill, sReportPath As String) As Boolean
        Try
            Dim reportPath As String = sReportPath
            ' ProcessingMode and EnableExternalImages are set on the form's own viewer, not on
            ' myReport, so they affect myReport only when the caller passes rptViewer.LocalReport.
            rptViewer.ProcessingMode = ProcessingMode.Local
            'setup the report
            myReport.ReportPath = reportPath
            myReport.ReportEmbeddedResource = ""
            rptViewer.LocalReport.EnableExternalImages = True

            'we need a datasource object to bind the data to the reportdatasource
            Dim reportDatasource As New ReportDataSource()
            Dim RPT_NAME As String
            RPT_NAME = ""

            ' The empty-path check comes after ReportPath has been assigned, so the report already
            ' holds the empty path when False is returned.
            If reportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            reportDatasource.Name = "dtArtikli"
            ' Wrapping the table in a DataView binds the table's rows as they stand at render time
            ' instead of a separate copy made here.
            Dim dvReport As New DataView(oBILL.dtArticals)
            reportDatasource.Value = dvReport
            ' Clearing happens only before the first Add, so sources left from a previous template
            ' are dropped and every later source is appended.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDatasource)


            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtZaglavlje"
            reportDatasource.Value = oBILL.dtZaglavlje
            myReport.DataSources.Add(reportDatasource)

            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtPostavke"
            reportDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDatasource)

            ' The label is appended to the existing name, so repeated calls on the same report
            ' keep growing it, e.g. "Racun" becomes "Racun_R1" and then "Racun_R1_R1".
            myReport.DisplayName = myReport.DisplayName & "_" & oBILL.OFFER_LABEL
            Return True
        Catch ex As Exception
            ' The inner exception's message is preferred when one exists, otherwise the outer
            ' message is shown.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function


    'Prodajni nalozi
    Public Function ISPIS_Predlozak_SO(ByRef myReport As LocalReport, oSO As FIN_SellerOrder, sReportPath As String) As Boolean
        Try
            Dim reportPath As String = sReportPath
            rptViewer.ProcessingMode = ProcessingMode.Local
            'setup the report
            myReport.ReportPath = reportPath
            myReport.ReportEmbeddedResource = ""
            rptViewer.LocalReport.EnableExternalImages = True

            'we need a datasource object to bind the data to the reportdatasource
            Dim reportDatasource As New ReportDataSource()
            Dim RPT_NAME As String
            RPT_NAME = ""

            If reportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Both columns are added together only when IMG_LOGO is missing, so the logo and color
            ' are computed once per session; later changes to the logo or color setting are not
            ' picked up here. Rows(0) requires at least one settings row; with none, the exception
            ' is caught and False is returned, but the columns remain added, so later calls skip
            ' this block.
            If G_Postavke_DB.DT_DATA.Columns.Contains("IMG_LOGO") = False Then
                G_Postavke_DB.DT_DATA.Columns.Add("IMG_LOGO")
                G_Postavke_DB.DT_DATA.Columns.Add("HEADER_COLOR")
                ' With no logo, or logo printing turned off, an empty string is stored; otherwise
                ' the image bytes become a Base64 string that the template can render from text.
                If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                    G_Postavke_DB.DT_DATA.Rows(0).Item("IMG_LOGO") = ""
                Else
                    Dim imgstr As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                    G_Postavke_DB.DT_DATA.Rows(0).Item("IMG_LOGO") = imgstr

                End If

                ' Comparing with Nothing treats a color value of 0 as unset; any other value is
                ' converted with its alpha dropped, e.g. &HFF336699 becomes "#336699".
                If G_Postavke_DB.BOJA_ZAGLAVLJA = Nothing Then
                    G_Postavke_DB.DT_DATA.Rows(0).Item("HEADER_COLOR") = ""
                Else
                    G_Postavke_DB.DT_DATA.Rows(0).Item("HEADER_COLOR") = ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA))
                End If

            End If

            reportDatasource.Name = "dtArtikli"
            Dim dvReport As New DataView(oSO.dtArticals)
            reportDatasource.Value = dvReport
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDatasource)


            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtZaglavlje"
            reportDatasource.Value = oSO.dtZaglavlje
            myReport.DataSources.Add(reportDatasource)

            reportDatasource = New ReportDataSource
            ' The document-count table is exposed under the name dDocs, and the template must use
            ' that exact spelling.
            reportDatasource.Name = "dDocs"
            reportDatasource.Value = oSO.dtDocumentCounts
            myReport.DataSources.Add(reportDatasource)

            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtPostavke"
            reportDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDatasource)

            ' Bills linked to this sales order are loaded from the database on every preview,
            ' using the order's ID, and bound as dtRacuni.
            Dim DB As New DAL_DB_FINANCE(G_ConString)
            Dim dtRacuni As DataTable = DB.BILLS_Get_By_SO_ID(oSO.ID)

            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtRacuni"
            reportDatasource.Value = dtRacuni
            myReport.DataSources.Add(reportDatasource)

            myReport.DisplayName = myReport.DisplayName & "_" & oSO.SO_LABELA
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

#Region "SERVIS"
    ''' <summary>
    ''' Takes both the template path and the display name from the template object instead of from a
    ''' path argument.
    ''' </summary>
    Public Function ISPIS_Predlozak_Radnja(ByRef myReport As LocalReport, oRadnja As SER_RADNJA, oPredlozak As cls_Predlozak) As Boolean
        Try
            Dim reportPath As String = oPredlozak.PATH
            rptViewer.ProcessingMode = ProcessingMode.Local
            'setup the report
            myReport.ReportPath = reportPath
            myReport.ReportEmbeddedResource = ""
            rptViewer.LocalReport.EnableExternalImages = True

            'we need a datasource object to bind the data to the reportdatasource
            Dim RPT_NAME As String
            RPT_NAME = ""

            If reportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If


            ' The first data source is created only after the empty-path check has passed.
            Dim reportDatasource As New ReportDataSource()


            If G_Postavke_DB.DT_DATA.Columns.Contains("IMG_LOGO") = False Then
                G_Postavke_DB.DT_DATA.Columns.Add("IMG_LOGO")
                G_Postavke_DB.DT_DATA.Columns.Add("HEADER_COLOR")
                If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                    G_Postavke_DB.DT_DATA.Rows(0).Item("IMG_LOGO") = ""
                Else
                    Dim imgstr As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                    G_Postavke_DB.DT_DATA.Rows(0).Item("IMG_LOGO") = imgstr

                End If

                If G_Postavke_DB.BOJA_ZAGLAVLJA = Nothing Then
                    G_Postavke_DB.DT_DATA.Rows(0).Item("HEADER_COLOR") = ""
                Else
                    G_Postavke_DB.DT_DATA.Rows(0).Item("HEADER_COLOR") = ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA))


                End If
            End If

            ' The task table is bound through a DataView under dtRadnja, with the settings table
            ' added next as dtPostavke.
            reportDatasource.Name = "dtRadnja"
            Dim dvReport As New DataView(oRadnja.dtRadnja)
            reportDatasource.Value = dvReport
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDatasource)

            'dodaj i postavke

            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtPostavke"
            reportDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDatasource)

            Dim sEMBEDEDRESSOURCE As String = ""

            sEMBEDEDRESSOURCE = myReport.ReportPath

            ' DisplayName is replaced rather than appended, so repeated previews of the same
            ' report keep a stable name.
            myReport.DisplayName = oPredlozak.NAZIV

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Uses a fixed embedded template instead of a file path and leaves ProcessingMode and
    ''' EnableExternalImages untouched. The resource name must match the project's default namespace
    ''' plus the .rdlc file name.
    ''' </summary>
    Public Function ISPIS_Radnja(ByRef myReport As LocalReport, oRadnja As SER_RADNJA) As Boolean
        Try

            Dim reportPath As String = "ELTAREN.RadnjaIspis.rdlc"
            'setup the report
            myReport.ReportEmbeddedResource = reportPath

            ' Resetting DisplayName to a fixed base before adding the order label keeps the suffix
            ' from piling up across calls.
            myReport.DisplayName = "Rekapitulacija_utrzaka"

            'we need a datasource object to bind the data to the reportdatasource
            Dim reportDatasource As New ReportDataSource()

            If G_Postavke_DB.DT_DATA.Columns.Contains("IMG_LOGO") = False Then
                G_Postavke_DB.DT_DATA.Columns.Add("IMG_LOGO")
                G_Postavke_DB.DT_DATA.Columns.Add("HEADER_COLOR")
                If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                    G_Postavke_DB.DT_DATA.Rows(0).Item("IMG_LOGO") = ""
                Else
                    Dim imgstr As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                    G_Postavke_DB.DT_DATA.Rows(0).Item("IMG_LOGO") = imgstr

                End If

                If G_Postavke_DB.BOJA_ZAGLAVLJA = Nothing Then
                    G_Postavke_DB.DT_DATA.Rows(0).Item("HEADER_COLOR") = ""
                Else
                    G_Postavke_DB.DT_DATA.Rows(0).Item("HEADER_COLOR") = ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA))


                End If
            End If


            reportDatasource.Name = "dtRadnja"
            Dim dvReport As New DataView(oRadnja.dtRadnja)
            reportDatasource.Value = dvReport
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDatasource)

            'dodaj i postavke
            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtPostavke"
            reportDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDatasource)

            myReport.DisplayName = myReport.DisplayName & "_" & oRadnja.SERVISNI_NALOG_LABEL
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Binds an article and its packaging rows under dtArtikal and dtAmbalaza, plus the settings
    ''' table; like the bill method, it leaves the settings table's columns as they are.
    ''' </summary>
    Public Function SER_ISPIS_PredlozakArtikal(ByRef myReport As LocalReport, oArtikal As FIN_Artical, sReportPath As String) As Boolean
        Try
            Dim reportPath As String = sReportPath
            rptViewer.ProcessingMode = ProcessingMode.Local
            'setup the report
            myReport.ReportPath = reportPath
            myReport.ReportEmbeddedResource = ""
            rptViewer.LocalReport.EnableExternalImages = True

            'we need a datasource object to bind the data to the reportdatasource
            Dim reportDatasource As New ReportDataSource()
            Dim RPT_NAME As String
            RPT_NAME = ""

            If reportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            reportDatasource.Name = "dtArtikal"
            Dim dvReport As New DataView(oArtikal.m_dtArtical)
            reportDatasource.Value = dvReport
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDatasource)


            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtAmbalaza"
            reportDatasource.Value = oArtikal.dtAmbalaza
            myReport.DataSources.Add(reportDatasource)

            reportDatasource = New ReportDataSource
            reportDatasource.Name = "dtPostavke"
            reportDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDatasource)

            ' The article code is appended to the current display name, so repeated calls grow the
            ' name just as the bill method does.
            myReport.DisplayName = myReport.DisplayName & "_" & oArtikal.SIFRA
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Feeds the template only through parameters: the bitmap is turned into bytes, then into a
    ''' Base64 string, and passed along with the vessel name. The third argument marks each
    ''' parameter as visible. SetParameters throws if the template does not declare THREE_IMAGE or
    ''' VESSEL_NAME, and the catch then returns False.
    ''' </summary>
    Public Function SER_EQUIPMENT_THREE(ByRef myReport As LocalReport, IMAGE_BMP As Drawing.Bitmap, ByVal VESSEL_NAME As String) As Boolean
        Try

            Dim reportPath As String = "ELTAREN.rpt_ISPIS_EQUIPMENT_THREE.rdlc"
            'setup the report
            myReport.ReportEmbeddedResource = reportPath

            ' Clears data sources left by an earlier template, because this template uses
            ' parameters only.
            myReport.DataSources.Clear()

            Dim params As New List(Of ReportParameter)()
            params.Add(New ReportParameter("THREE_IMAGE", Convert.ToBase64String(ImageToBytes(IMAGE_BMP)), True))
            params.Add(New ReportParameter("VESSEL_NAME", VESSEL_NAME, True))

            ' DisplayName is not changed here, so it keeps whatever name the report already had.
            myReport.SetParameters(params)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

End Class

' Prepares a ReportViewer LocalReport for one of several embedded RDLC layouts, filling it with a
' caller-supplied DataTable and report parameters. Each method points the report at an embedded
' .rdlc resource, clears its data sources, and adds the table under the dataset name that layout
' expects. All methods except EVIDENCIJE_ISPIS_E6 also add the shared settings table
' G_Postavke_DB.DT_DATA as "dtPostavke". Parameters are set last, after the layout and data are in
' place. Errors are caught and shown in a message box rather than rethrown, and none of the
' methods render or refresh the report.
Option Explicit On
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

#Region "Evidencije"
    ''' <summary>
    ''' Returns True once the layout, data and all parameters are set, or False after showing the
    ''' error, so the caller can skip displaying a half-configured report. Unlike the other methods,
    ''' it sends company branding, header color, logo, filter and title as parameters instead of
    ''' adding a settings data source.
    ''' </summary>
    Public Function EVIDENCIJE_ISPIS_E6(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String, sTitle As String) As Boolean

        Try

            Dim sReportName As String = "ELTAREN.rptEvidencije_E6.rdlc"
            ' The resource name must match the .rdlc's embedded manifest name exactly, or loading
            ' the definition fails and the catch block shows the error.
            myReport.ReportEmbeddedResource = sReportName
            rptViewer.LocalReport.EnableExternalImages = True
            'Datasource
            Dim myDatasource As New Microsoft.Reporting.WinForms.ReportDataSource

            ' The name must equal the dataset name inside the .rdlc, otherwise the report cannot
            ' bind its data.
            myDatasource.Name = "dtList"
            myDatasource.Value = dtResult
            ' Clearing first drops data sources left on the same LocalReport by a previously shown
            ' layout, so only this report's sources remain.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myDatasource)

            'Parameters
            Dim params As New List(Of ReportParameter)()

            Dim sNADIMAK_MINUS_ZARADA_NAZIV As String = ""

            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            params.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            params.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            params.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            ' The filter text is passed through unchanged, so whatever description the caller
            ' built is what prints.
            params.Add(New ReportParameter("FILTER", sFilter, True))

            ' A stored value of 0 is treated as no custom header color and falls back to
            ' Gainsboro, which ColorTranslator.ToHtml renders as the name "Gainsboro".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                ' The integer is read as a packed ARGB value, and ToHtml drops the alpha byte, so
                ' &HFF336699 becomes "#336699".
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' An empty string is sent when no logo is stored or logo printing is turned off, so
            ' the layout still gets the parameter in both cases.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                params.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                ' The logo bytes are sent as Base64 text because report parameters only carry
                ' strings; the layout is expected to decode it back into an image.
                Dim base64Logo As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                params.Add(New ReportParameter("COMPANY_LOGO", base64Logo, True))
            End If


            params.Add(New ReportParameter("TITLE", sTitle, True))
            ' CStr turns the setting into its text form, since the parameter value must be a
            ' string.
            params.Add(New ReportParameter("SHOW_DATE_ISPIS", CStr(G_Postavke_LOCAL.SHOW_DATE_ISPIS), True))
            'kraj

            myReport.SetParameters(params)

            Return True
        Catch ex As Exception
            Dim sMessage As String = ex.Message
            ' The inner exception's message replaces the outer one when present, since it usually
            ' names the actual cause.
            If ex.InnerException IsNot Nothing Then sMessage = ex.InnerException.Message
            MessageBox.Show(sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "Izvještaji prodaja"
    ''' <summary>
    ''' Returns nothing, so a caller cannot tell whether setup succeeded; a failure only shows up as
    ''' the message box.
    ''' </summary>
    Public Sub Print_PAYMENT_FISKAL(ByRef myReport As LocalReport, dtRes As DataTable)

        Try

            Dim sReportName As String = "ELTAREN.IZVJESTAJ_NACIN_PLACANJA_FISK.rdlc"
            myReport.ReportEmbeddedResource = sReportName

            'Reporting service-----------------------------------------------
            myReport.ReportEmbeddedResource = sReportName
            'Datasource-----------------------------------------------
            Dim myDatasource As New Microsoft.Reporting.WinForms.ReportDataSource
            ' Binds the caller's table under the "dtIZV_PAYMENT" dataset name the payment-method
            ' layout expects.
            myDatasource.Name = "dtIZV_PAYMENT"
            myDatasource.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myDatasource)

            'Datasource-----------------------------------------------
            myDatasource = New Microsoft.Reporting.WinForms.ReportDataSource
            ' Added after the Clear above, so the report ends up with exactly two sources, the
            ' payment data and the settings table.
            myDatasource.Name = "dtPostavke"
            myDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(myDatasource)

            'Parameters-----------------------------------------------
            Dim params As New List(Of ReportParameter)()

            ' No parameters are added here; the layout takes everything it needs from its two data
            ' sources.
            myReport.SetParameters(params)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as Print_PAYMENT_FISKAL with a different layout, reusing the
    ''' "dtIZV_PAYMENT" dataset name for its data.
    ''' </summary>
    Public Sub Print_UTRSCI_TOTAL_PERIOD(ByRef myReport As LocalReport, dtRes As DataTable)

        Try

            Dim sReportName As String = "ELTAREN.IZVJESTAJ_UTRSCI_TOTAL_PERIOD.rdlc"
            myReport.ReportEmbeddedResource = sReportName

            'Reporting service-----------------------------------------------
            myReport.ReportEmbeddedResource = sReportName
            'Datasource-----------------------------------------------
            Dim myDatasource As New Microsoft.Reporting.WinForms.ReportDataSource
            myDatasource.Name = "dtIZV_PAYMENT"
            myDatasource.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myDatasource)

            'Datasource-----------------------------------------------
            myDatasource = New Microsoft.Reporting.WinForms.ReportDataSource
            ' Settings come from the same shared G_Postavke_DB.DT_DATA table used by the other
            ' sales and article reports.
            myDatasource.Name = "dtPostavke"
            myDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(myDatasource)

            'Parameters-----------------------------------------------
            Dim params As New List(Of ReportParameter)()

            myReport.SetParameters(params)
            'END Reporting service-----------------------------------------------
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Artikli"
    ''' <summary>
    ''' Summary version of the receipts/issues recap. Its data binds as "dtData", and it passes no
    ''' filter parameter.
    ''' </summary>
    Public Sub Print_REKAPITULACIJA_ULAZA_IZLAZA(ByRef myReport As LocalReport, dtRes As DataTable)

        Try

            Dim sReportName As String = "ELTAREN.IZVJESTAJ_REKAPITULACIJA_ULAZA_IZLAZA.rdlc"
            myReport.ReportEmbeddedResource = sReportName

            'Reporting service-----------------------------------------------
            myReport.ReportEmbeddedResource = sReportName
            'Datasource-----------------------------------------------
            Dim myDatasource As New Microsoft.Reporting.WinForms.ReportDataSource
            ' The recap layouts in this region all bind their main data under "dtData", unlike the
            ' sales reports above.
            myDatasource.Name = "dtData"
            myDatasource.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myDatasource)

            'Datasource-----------------------------------------------
            myDatasource = New Microsoft.Reporting.WinForms.ReportDataSource
            myDatasource.Name = "dtPostavke"
            myDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(myDatasource)

            'Parameters-----------------------------------------------
            Dim params As New List(Of ReportParameter)()

            myReport.SetParameters(params)
            'END Reporting service-----------------------------------------------
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Detail version of the recap. It binds data the same way as the summary but also needs the
    ''' caller's filter description as the FILTER parameter.
    ''' </summary>
    Public Sub Print_IZVJESTAJ_REKAPITULACIJA_ULAZA_IZLAZA_DETAIL(ByRef myReport As LocalReport, dtRes As DataTable, sFilterDesc As String)

        Try

            Dim sReportName As String = "ELTAREN.IZVJESTAJ_REKAPITULACIJA_ULAZA_IZLAZA_DETAIL.rdlc"
            myReport.ReportEmbeddedResource = sReportName

            'Reporting service-----------------------------------------------
            myReport.ReportEmbeddedResource = sReportName
            'Datasource-----------------------------------------------
            Dim myDatasource As New Microsoft.Reporting.WinForms.ReportDataSource
            myDatasource.Name = "dtData"
            myDatasource.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myDatasource)

            'Datasource-----------------------------------------------
            myDatasource = New Microsoft.Reporting.WinForms.ReportDataSource
            myDatasource.Name = "dtPostavke"
            myDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(myDatasource)

            'Parameters-----------------------------------------------
            Dim params As New List(Of ReportParameter)()
            ' The layout must declare a FILTER parameter; SetParameters throws for a name the
            ' report does not define, which ends in the message box.
            params.Add(New ReportParameter("FILTER", sFilterDesc, True))

            myReport.SetParameters(params)

            'END Reporting service-----------------------------------------------
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Grouped variant of the recap. Apart from the embedded layout it loads, its setup is
    ''' identical to the detail version.
    ''' </summary>
    Public Sub Print_IZVJESTAJ_REKAPITULACIJA_ULAZA_IZLAZA_GROUP_ARTIKAL_PARTNER(ByRef myReport As LocalReport, dtRes As DataTable, sFilterDesc As String)

        Try

            Dim sReportName As String = "ELTAREN.IZVJESTAJ_REKAPITULACIJA_ULAZA_IZLAZA_GROUP_ARTIKAL_PARTNER.rdlc"
            myReport.ReportEmbeddedResource = sReportName

            'Reporting service-----------------------------------------------
            myReport.ReportEmbeddedResource = sReportName
            'Datasource-----------------------------------------------
            Dim myDatasource As New Microsoft.Reporting.WinForms.ReportDataSource
            myDatasource.Name = "dtData"
            myDatasource.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myDatasource)

            'Datasource-----------------------------------------------
            myDatasource = New Microsoft.Reporting.WinForms.ReportDataSource
            myDatasource.Name = "dtPostavke"
            myDatasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(myDatasource)

            'Parameters-----------------------------------------------
            Dim params As New List(Of ReportParameter)()
            ' The filter text lets the printed report show which selection produced the grouped
            ' totals.
            params.Add(New ReportParameter("FILTER", sFilterDesc, True))

            myReport.SetParameters(params)

            'END Reporting service-----------------------------------------------
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class

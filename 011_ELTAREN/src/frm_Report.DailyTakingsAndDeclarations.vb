' Configures a caller-supplied LocalReport for each printable view. Every method picks an embedded
' RDLC layout, replaces the report's data sources with the supplied tables under the dataset names
' that layout expects, and then sets its parameters. The declaration printers bind one label table
' plus the shared settings table and pass no parameters. The takings, receipt and summary printers
' also push the company name, two company data lines, the caller's filter text and a header
' colour, all from G_Postavke_DB. Errors are shown in a message box instead of being thrown, and
' the Boolean functions then return False.
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the 4_10 declaration report from dtRes. bBARKOD picks the barcode layout; bMPC is
    ''' checked only when bBARKOD is False. So bBARKOD=True with bMPC=True still gives
    ''' rpt_DEKLARACIJA_4_10, while False/True gives the NO_BARCODE_MPC layout.
    ''' </summary>
    Sub Print_DEKLARACIJE_4_10(ByRef myReport As LocalReport, ByVal dtRes As DataTable, ByVal bBARKOD As Boolean, Optional bMPC As Boolean = False)
        Try
            'REPORT VIEWER
            Dim sResource As String

            If bBARKOD Then
                sResource = "ELTAREN.rpt_DEKLARACIJA_4_10.rdlc"
            Else
                If bMPC Then
                    sResource = "ELTAREN.rpt_DEKLARACIJA_NO_BARCODE_MPC_4_10.rdlc"

                Else
                    sResource = "ELTAREN.rpt_DEKLARACIJA_NO_BARCODE_4_10.rdlc"
                End If
            End If


            ' Resource names must match the embedded RDLC exactly, including the ELTAREN
            ' prefix. A wrong name only fails once the report is processed.
            myReport.ReportEmbeddedResource = sResource
            myReport.ReportEmbeddedResource = sResource
            ' The label rows are bound under the dataset name dtETIKETE, which is the name each of
            ' the three 4_10 layouts must use for its dataset.
            Dim rds As New ReportDataSource
            rds.Name = "dtETIKETE"
            rds.Value = dtRes
            ' The report object may have been set up earlier, so its old sources are removed
            ' before the two sources for this layout are added.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rds)

            rds = New ReportDataSource
            rds.Name = "dtPostavke"
            ' The settings table comes from the global G_Postavke_DB rather than from the caller,
            ' so every declaration print uses whatever settings are loaded at that moment.
            rds.Value = mod_Global.G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rds)

            Dim rpc As New List(Of ReportParameter)

            ' The list is empty, so this call sets no parameter values on the layout.
            myReport.SetParameters(rpc)
        Catch ex As Exception
            ' The caption goes through mod_Language with "Greška" as its fallback text. Only
            ' ex.Message is shown, unlike the functions below, which prefer the inner exception's
            ' message. The caller gets no failure signal beyond this box.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the 4_10 printer, but there is no MPC variant: bBARKOD alone chooses between
    ''' the two 6_17 layouts.
    ''' </summary>
    Sub Print_DEKLARACIJE_6_17(ByRef myReport As LocalReport, ByVal dtRes As DataTable, ByVal bBARKOD As Boolean)
        Try
            'REPORT VIEWER
            Dim sResource As String

            If bBARKOD Then
                sResource = "ELTAREN.rpt_DEKLARACIJA_6_17.rdlc"
            Else
                sResource = "ELTAREN.rpt_DEKLARACIJA_NO_BARCODE_6_17.rdlc"
            End If


            myReport.ReportEmbeddedResource = sResource
            myReport.ReportEmbeddedResource = sResource
            Dim rds As New ReportDataSource
            rds.Name = "dtETIKETE"
            rds.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rds)

            rds = New ReportDataSource
            rds.Name = "dtPostavke"
            rds.Value = mod_Global.G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rds)

            Dim rpc As New List(Of ReportParameter)

            myReport.SetParameters(rpc)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

#Region "DNEVNI UTRZAK"

    ''' <summary>
    ''' Binds the four tables of dsResult by position to dt_PT, dt_KORISNIK, dt_TAXES and
    ''' dt_GOTOVINA, plus the global settings as dtPostavke. It returns True once the parameters are
    ''' set.
    ''' </summary>
    Function MP_ISPIS_DnevniUtrzak(ByRef myReport As LocalReport, dsResult As DataSet, sFilter As String) As Boolean
        Try
            Dim sResource As String
            sResource = "ELTAREN.rpt_MP_DnevniUtrzak.rdlc"

            myReport.ReportEmbeddedResource = sResource
            ' Clearing happens before any source is added, so a failure partway through leaves the
            ' report holding only the sources added so far.
            myReport.DataSources.Clear()


            Dim rdsIZVJESTAJ As ReportDataSource = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_PT"
            ' The dataset must hold at least four tables in this order. With fewer, Tables(n)
            ' throws, the catch shows the message, and the function returns False.
            rdsIZVJESTAJ.Value = dsResult.Tables(0)
            myReport.DataSources.Add(rdsIZVJESTAJ)

            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_KORISNIK"
            rdsIZVJESTAJ.Value = dsResult.Tables(1)
            myReport.DataSources.Add(rdsIZVJESTAJ)

            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_TAXES"
            rdsIZVJESTAJ.Value = dsResult.Tables(2)
            myReport.DataSources.Add(rdsIZVJESTAJ)


            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_GOTOVINA"
            rdsIZVJESTAJ.Value = dsResult.Tables(3)
            myReport.DataSources.Add(rdsIZVJESTAJ)


            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dtPostavke"
            rdsIZVJESTAJ.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rdsIZVJESTAJ)

            Dim params As New List(Of ReportParameter)
            Dim sCompanyNM As String
            Dim sCompanyB1 As String
            Dim sCompanyB2 As String
            Dim sCompanyZR As String = ""

            ' COMPANY_DATA_B1 and COMPANY_DATA_B2 are passed unchanged as two separate parameters;
            ' the layout decides how they are shown.
            sCompanyNM = G_Postavke_DB.COMPANY.CompanyName
            sCompanyB1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyB2 = G_Postavke_DB.COMPANY_DATA_B2


            ' The third argument marks each parameter as visible. FILTER carries the caller's text
            ' as given, so an empty filter reaches the layout as an empty string.
            params.Add(New ReportParameter("COMPANY", sCompanyNM, True))
            params.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyB1, True))
            params.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyB2, True))
            params.Add(New ReportParameter("FILTER", sFilter, True))


            ' A stored 0, which as ARGB would be fully transparent black, falls back to Gainsboro.
            ' ColorTranslator.ToHtml returns the colour's name for a named colour, so the layout
            ' receives "Gainsboro" rather than a hex code.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                ' Any other value is read as a packed ARGB integer. ToHtml drops the alpha byte,
                ' so &HFF336699 becomes "#336699".
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(params)

            Return True


        Catch ex As Exception
            ' The inner exception's message is preferred when present, because report processing
            ' often wraps the useful error. The caption here is a fixed "Greška" and is not
            ' localised.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function




    ''' <summary>
    ''' Chooses between two recapitulation layouts with the local setting
    ''' MP_REKAPITULACIJA_UTRZAKA_FOOL. Both layouts receive the same four sources and parameters,
    ''' so they must declare the same dataset and parameter names.
    ''' </summary>
    Function MP_ISPIS_DnevniUtrzakRekapitulacija(ByRef myReport As LocalReport, dsResult As DataSet, sFilter As String) As Boolean
        Try
            Dim sResource As String

            If G_Postavke_LOCAL.MP_REKAPITULACIJA_UTRZAKA_FOOL Then
                sResource = "ELTAREN.rpt_FIN_DnevniUtrzakRekapitulacija_fool.rdlc"
            Else
                ' This resource name contains a space, and it must still match the embedded
                ' resource name character for character.
                sResource = "ELTAREN.rpt_FIN_DnevniUtrzakRekapitulacija_bez korisnika.rdlc"
            End If


            myReport.ReportEmbeddedResource = sResource
            ' DisplayName is what the viewer offers as the default file name when the report is
            ' exported.
            myReport.DisplayName = "Rekapitulacija_utrzaka"
            myReport.DataSources.Clear()

            Dim rdsIZVJESTAJ As ReportDataSource = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_REK"
            ' Here the table order is dt_REK, dt_PT, dt_KORISNIK, dt_TAXES, which differs from the
            ' daily takings report. No dtPostavke source is added in this path.
            rdsIZVJESTAJ.Value = dsResult.Tables(0)
            myReport.DataSources.Add(rdsIZVJESTAJ)

            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_PT"
            rdsIZVJESTAJ.Value = dsResult.Tables(1)
            myReport.DataSources.Add(rdsIZVJESTAJ)

            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_KORISNIK"
            rdsIZVJESTAJ.Value = dsResult.Tables(2)
            myReport.DataSources.Add(rdsIZVJESTAJ)

            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_TAXES"
            rdsIZVJESTAJ.Value = dsResult.Tables(3)
            myReport.DataSources.Add(rdsIZVJESTAJ)

            Dim params As New List(Of ReportParameter)
            Dim sCompanyNM As String
            Dim sCompanyB1 As String
            Dim sCompanyB2 As String
            Dim sCompanyZR As String = ""

            sCompanyNM = G_Postavke_DB.COMPANY.CompanyName
            sCompanyB1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyB2 = G_Postavke_DB.COMPANY_DATA_B2


            params.Add(New ReportParameter("COMPANY", sCompanyNM, True))
            params.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyB1, True))
            params.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyB2, True))
            params.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            myReport.SetParameters(params)

            Return True


        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    'Financijska_Rekapitulacija_Pprodaje
    Function ISPIS_Financijska_Rekapitulacija_Pprodaje(ByRef myReport As LocalReport, dsResult As DataSet, sFilter As String) As Boolean
        Try
            Dim sResource As String
            ' Uses a single fixed layout with three positional tables. It reuses the same
            ' DisplayName as the recapitulation report, so exports from both get the same default
            ' name.
            sResource = "ELTAREN.rpt_FIN_ISPIS_Financijska_Rekapitulacija_Prodaje.rdlc"


            myReport.ReportEmbeddedResource = sResource
            myReport.DisplayName = "Rekapitulacija_utrzaka"
            myReport.DataSources.Clear()

            Dim rdsIZVJESTAJ As ReportDataSource = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_PT"
            rdsIZVJESTAJ.Value = dsResult.Tables(0)
            myReport.DataSources.Add(rdsIZVJESTAJ)


            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_TAXES"
            rdsIZVJESTAJ.Value = dsResult.Tables(1)
            myReport.DataSources.Add(rdsIZVJESTAJ)

            rdsIZVJESTAJ = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dt_TAXES_MARZA"
            ' dt_TAXES_MARZA is bound to the third table, so dsResult must hold at least three
            ' tables or the catch returns False.
            rdsIZVJESTAJ.Value = dsResult.Tables(2)
            myReport.DataSources.Add(rdsIZVJESTAJ)

            Dim params As New List(Of ReportParameter)
            Dim sCompanyNM As String
            Dim sCompanyB1 As String
            Dim sCompanyB2 As String
            Dim sCompanyZR As String = ""

            sCompanyNM = G_Postavke_DB.COMPANY.CompanyName
            sCompanyB1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyB2 = G_Postavke_DB.COMPANY_DATA_B2


            params.Add(New ReportParameter("COMPANY", sCompanyNM, True))
            params.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyB1, True))
            params.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyB2, True))
            params.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            myReport.SetParameters(params)

            Return True


        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region


#Region "RACUNI"

    'MP_ISPIS_RacuniLista
    Function MP_ISPIS_RacuniLista(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean
        ' Binds a single table, dtResult, as dtRacuni and then sets the standard company, filter
        ' and header colour parameters.
        Try
            Dim sResource As String
            sResource = "ELTAREN.rpt_MP_RacuniLista.rdlc"
            myReport.ReportEmbeddedResource = sResource

            Dim rdsIZVJESTAJ As ReportDataSource = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dtRacuni"
            ' The table is wrapped in a new DataView with no filter or sort, so the report sees
            ' every row in the table's current order.
            Dim dv As New DataView(dtResult)
            rdsIZVJESTAJ.Value = dv
            ' Clear runs after the source is built but before it is added, so the layout ends up
            ' with exactly one source.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rdsIZVJESTAJ)

            Dim params As New List(Of ReportParameter)
            Dim sCompanyNM As String
            Dim sCompanyB1 As String
            Dim sCompanyB2 As String
            Dim sCompanyZR As String = ""

            sCompanyNM = G_Postavke_DB.COMPANY.CompanyName
            sCompanyB1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyB2 = G_Postavke_DB.COMPANY_DATA_B2


            params.Add(New ReportParameter("COMPANY", sCompanyNM, True))
            params.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyB1, True))
            params.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyB2, True))
            params.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(params)

            Return True


        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "ZBIRNA"
    'MP_ISPIS_ZbirnoNacinPlacanja
    Function MP_ISPIS_ZbirnoNacinPlacanja(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean
        ' Has the same shape as the receipt list, including the dtRacuni dataset name, but uses
        ' the payment-method summary layout. Its RDLC must therefore name its dataset dtRacuni
        ' too.
        Try
            Dim sResource As String
            sResource = "ELTAREN.rpt_MP_ZbirnoNacinPlacanja.rdlc"
            myReport.ReportEmbeddedResource = sResource

            Dim rdsIZVJESTAJ As ReportDataSource = New ReportDataSource()
            rdsIZVJESTAJ.Name = "dtRacuni"
            ' A fresh view is created on every call, so nothing carries over between prints of the
            ' same table.
            Dim dv As New DataView(dtResult)
            rdsIZVJESTAJ.Value = dv
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rdsIZVJESTAJ)

            Dim params As New List(Of ReportParameter)
            Dim sCompanyNM As String
            Dim sCompanyB1 As String
            Dim sCompanyB2 As String
            Dim sCompanyZR As String = ""

            sCompanyNM = G_Postavke_DB.COMPANY.CompanyName
            sCompanyB1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyB2 = G_Postavke_DB.COMPANY_DATA_B2


            params.Add(New ReportParameter("COMPANY", sCompanyNM, True))
            params.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyB1, True))
            params.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyB2, True))
            params.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(params)

            Return True


        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Per-user summary printer. It binds dtResult through a DataView as dtRacuni, exactly like the
    ''' other two single-table reports, and differs only in the embedded layout it loads.
    ''' </summary>
    Function MP_ISPIS_ZbirnoKorisnik(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean
        Try
            Dim sResource As String
            sResource = "ELTAREN.rpt_MP_ZbirnoKorisnik.rdlc"
            myReport.ReportEmbeddedResource = sResource

            Dim rdsIZVJESTAJ As ReportDataSource = New ReportDataSource()
            ' All three single-table layouts share the dataset name dtRacuni, so renaming it in
            ' one RDLC requires changing only that report's method here.
            rdsIZVJESTAJ.Name = "dtRacuni"
            Dim dv As New DataView(dtResult)
            rdsIZVJESTAJ.Value = dv
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rdsIZVJESTAJ)

            Dim params As New List(Of ReportParameter)
            Dim sCompanyNM As String
            Dim sCompanyB1 As String
            Dim sCompanyB2 As String
            Dim sCompanyZR As String = ""

            sCompanyNM = G_Postavke_DB.COMPANY.CompanyName
            sCompanyB1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyB2 = G_Postavke_DB.COMPANY_DATA_B2


            params.Add(New ReportParameter("COMPANY", sCompanyNM, True))
            params.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyB1, True))
            params.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyB2, True))
            params.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                params.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(params)

            Return True


        Catch ex As Exception
            ' On any failure the report may hold the new layout with incomplete sources or
            ' parameters, and the False return is the caller's only signal not to render it.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region


End Class

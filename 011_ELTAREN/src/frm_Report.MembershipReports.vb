' Configures a caller-supplied Microsoft Reporting LocalReport for nine printouts, one function
' per layout. Each function does the same things. It points the report at an embedded RDLC
' definition. It replaces the report's data sources with a single named source built from the data
' handed in. It then sends company header text, the filter text and a header colour from the
' global settings objects as report parameters. Callers pass either a FIN_REPORT, whose DT_TIMPUT,
' FILTER_ISPIS and REPORT_TITLE are read, or a bare DataTable with a filter string. Each function
' returns True when the report is ready to render and False after showing the error, so the caller
' should render only on True.
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports DRATATO.mod_Global

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the data source name "dtZADUZENJA", which must equal the dataset name inside the RDLC.
    ''' MEM_IZV_ZADUZENJA_GROUP reuses the same name and the same parameters, so one FIN_REPORT
    ''' table can feed either layout.
    ''' </summary>
    Function MEM_IZV_ZADUZENJA_DETALJNI(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean
        Try

            '----------------------------------------------
            Dim sREPORT As String = "ELTAREN.rpt_MEM_CLANOVI_ZADUZENJA.rdlc"
            ' The string is a manifest resource name made of the project root namespace plus the
            ' file name, so the .rdlc must be compiled in as an embedded resource or processing
            ' fails when the report is rendered.
            myReport.ReportEmbeddedResource = sREPORT

            ' Cleared first so that sources from a layout this LocalReport showed earlier do not
            ' remain beside the new one when the same instance is reused.
            myReport.DataSources.Clear()
            '-----------------------------------------------

            'FILL REPORT

            Dim reportDataSource As New ReportDataSource
            ' If this name does not match the RDLC dataset, nothing fails here. The error appears
            ' at render time, reporting that no data source instance was supplied for the dataset.
            reportDataSource.Name = "dtZADUZENJA"
            ' DT_TIMPUT is bound as it stands and nothing here filters or sorts it, so the report
            ' lists whatever rows the caller put into that table.
            reportDataSource.Value = _REP_DATA.DT_TIMPUT
            myReport.DataSources.Add(reportDataSource)

            ' DisplayName is shown by the viewer and offered as the default export file name. Only
            ' this function sets it, so the other functions leave whatever value the LocalReport
            ' already held.
            myReport.DisplayName = "Zaduzenja"

            ' Create list to hold report parameters.
            ' Add parameters.
            Dim listParams As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            ' The company name and the two header lines are read from the global settings on every
            ' call, so a settings change shows on the next report without reopening the form.
            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            ' The third argument is the Visible flag. SetParameters throws for any name the RDLC
            ' does not declare, and that exception ends in the Catch below, so every name added
            ' here must exist in this layout.
            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            listParams.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))
            listParams.Add(New ReportParameter("REPORT_TITLE", _REP_DATA.REPORT_TITLE, True))

            ' Zero in BOJA_ZAGLAVLJA means no colour was chosen, and the code falls back to
            ' Gainsboro. ToHtml returns the name for a known colour, so the report receives the
            ' text "Gainsboro".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                ' Any other value is read as a packed ARGB integer. ToHtml writes an unnamed
                ' colour as #RRGGBB and drops alpha: &HFF336699 gives A=FF, R=33, G=66, B=99 and
                ' the parameter "#336699". Fully transparent black, value 0, can never be chosen
                ' because it hits the fallback.
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            ' The setting arrives in the report as the parameter's text value, and the layout
            ' reads it from there.
            listParams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)

            ''-----------------

            Return True

        Catch ex As Exception
            ' Shows the inner exception's message when one exists, otherwise the outer message;
            ' deeper nesting is not followed. Returning False instead of rethrowing leaves the
            ' caller to skip rendering.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Does the same work as MEM_IZV_ZADUZENJA_DETALJNI with the same data source name and
    ''' parameters, but loads a different embedded layout and does not assign DisplayName.
    ''' </summary>
    Function MEM_IZV_ZADUZENJA_GROUP(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean
        Try

            '----------------------------------------------
            Dim sREPORT As String = "ELTAREN.rpt_MEM_CLANOVI_ZADUZENJA_GROUP.rdlc"
            ' Only this resource name differs from the detailed function. No grouping happens in
            ' code; the table is passed unchanged.
            myReport.ReportEmbeddedResource = sREPORT

            myReport.DataSources.Clear()
            '-----------------------------------------------

            'FILL REPORT

            Dim reportDataSource As New ReportDataSource
            reportDataSource.Name = "dtZADUZENJA"
            reportDataSource.Value = _REP_DATA.DT_TIMPUT
            myReport.DataSources.Add(reportDataSource)

            ' Create list to hold report parameters.
            ' Add parameters.
            Dim listParams As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            ' Sends the same seven parameters as the detailed function, including REPORT_TITLE and
            ' SHOW_DATE_ISPIS, so this layout must declare all seven names.
            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            listParams.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))
            listParams.Add(New ReportParameter("REPORT_TITLE", _REP_DATA.REPORT_TITLE, True))

            ' Applies the same header colour rule: 0 gives "Gainsboro" and anything else gives the
            ' #RRGGBB form of the stored ARGB value.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            listParams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)

            ''-----------------

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Unlike the two ZADUZENJA functions, this one names its data source "dtData", so this
    ''' layout's dataset must carry that name.
    ''' </summary>
    Function MEM_IZV_ISKAZNICE_HISTOTY(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean
        Try

            '----------------------------------------------
            Dim sREPORT As String = "ELTAREN.IZVJESTAJ_ISKAZNICE_HISTORY.rdlc"
            myReport.ReportEmbeddedResource = sREPORT

            ' Cleared after the resource name is set. Only the final state matters when the report
            ' is processed, so the order of these two steps does not change the result.
            myReport.DataSources.Clear()
            '-----------------------------------------------

            'FILL REPORT

            Dim reportDataSource As New ReportDataSource
            reportDataSource.Name = "dtData"
            reportDataSource.Value = _REP_DATA.DT_TIMPUT
            myReport.DataSources.Add(reportDataSource)

            ' Create list to hold report parameters.
            ' Add parameters.
            Dim listParams As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            ' Sends seven parameters again, with FILTER and REPORT_TITLE taken from the FIN_REPORT
            ' rather than from settings.
            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            listParams.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))
            listParams.Add(New ReportParameter("REPORT_TITLE", _REP_DATA.REPORT_TITLE, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            listParams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)

            ''-----------------

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Takes a plain DataTable and filter text instead of a FIN_REPORT, and sends only five
    ''' parameters, without REPORT_TITLE or SHOW_DATE_ISPIS. Any other parameter this layout
    ''' declares therefore needs a default value in the RDLC to render.
    ''' </summary>
    Function MEM_ISPIS_TELRETRA_DETALJNO(ByRef myReport As LocalReport, _
                                    ByVal dtResult As Data.DataTable, _
                                    ByVal sFilter As String) As Boolean
        Try

            '----------------------------------------------
            Dim sREPORT As String = "ELTAREN.rpt_MEM_TELRETRA_DETALNJO.rdlc"
            myReport.ReportEmbeddedResource = sREPORT

            '-----------------

            'FILL REPORT
            Dim reportDataSource As New ReportDataSource
            ' Uses the data source name "dtIMPUT", shared with the other DataTable-based MEM
            ' functions and with MEM_POSJETE.
            reportDataSource.Name = "dtIMPUT"
            reportDataSource.Value = dtResult
            ' Clear runs after the new source is built but before it is added, so the collection
            ' ends up holding exactly this one source.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            ' Set the report parameters for the report
            ' Create list to hold report parameters.
            ' Add parameters.
            Dim listParams As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            ' sFilter is passed through unchanged; no text is built from it here.
            listParams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Has the same shape as MEM_ISPIS_TELRETRA_DETALJNO: same data source name and the same five
    ''' parameters, with only the embedded layout differing.
    ''' </summary>
    Function MEM_ISPIS_CLANARINE(ByRef myReport As LocalReport, _
                                  ByVal dtResult As Data.DataTable, _
                                  ByVal sFilter As String) As Boolean
        Try

            '----------------------------------------------
            Dim sREPORT As String = "ELTAREN.rpt_MEM_LISTA.rdlc"
            myReport.ReportEmbeddedResource = sREPORT

            '-----------------

            'FILL REPORT
            Dim reportDataSource As New ReportDataSource
            reportDataSource.Name = "dtIMPUT"
            ' The DataTable itself is bound, so rows reach the report in the table's order unless
            ' the layout sorts them. Any ordering the caller needs must be applied before this
            ' call.
            reportDataSource.Value = dtResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            ' Set the report parameters for the report
            ' Create list to hold report parameters.
            ' Add parameters.
            Dim listParams As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            ' Sends the same five parameters as the other DataTable-based functions.
            listParams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Uses the same data source name and parameter set as MEM_ISPIS_TELRETRA_DETALJNO with its own
    ''' layout, so one DataTable shape can feed either one if their datasets declare the same
    ''' fields.
    ''' </summary>
    Function MEM_ISPIS_TELRETRA_KRVNE_GRUPE_DETALJNO(ByRef myReport As LocalReport, _
                                ByVal dtResult As Data.DataTable, _
                                ByVal sFilter As String) As Boolean
        Try

            '----------------------------------------------
            Dim sREPORT As String = "ELTAREN.rpt_MEM_TELRETRA_KRV_DETALNJO.rdlc"
            myReport.ReportEmbeddedResource = sREPORT

            '-----------------

            'FILL REPORT
            Dim reportDataSource As New ReportDataSource
            reportDataSource.Name = "dtIMPUT"
            reportDataSource.Value = dtResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            ' Set the report parameters for the report
            ' Create list to hold report parameters.
            ' Add parameters.
            Dim listParams As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            listParams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Picks the layout from G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE: True selects
    ''' rpt_MEM_PosjeteWithoutDuration and False selects rpt_MEM_Posjete. The data source and seven
    ''' parameters are identical for both, so both layouts must declare the same dataset and
    ''' parameter names.
    ''' </summary>
    Function MEM_POSJETE(ByRef myReport As LocalReport, _REP_DATA As FIN_REPORT) As Boolean
        Try

            ' ''----------------------------------------------
            Dim sREPORT As String

            If G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE = True Then
                sREPORT = "ELTAREN.rpt_MEM_PosjeteWithoutDuration.rdlc"
            Else
                sREPORT = "ELTAREN.rpt_MEM_Posjete.rdlc"
            End If

            myReport.ReportEmbeddedResource = sREPORT

            myReport.DataSources.Clear()
            '-----------------------------------------------

            'FILL REPORT 

            Dim reportDataSource As New ReportDataSource
            ' Named "dtIMPUT" like the DataTable-based functions, even though the rows come from
            ' FIN_REPORT.DT_TIMPUT.
            reportDataSource.Name = "dtIMPUT"
            reportDataSource.Value = _REP_DATA.DT_TIMPUT
            myReport.DataSources.Add(reportDataSource)

            ' '' Create Shortcut report parameters.
            Dim listParams As New List(Of ReportParameter)

            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            listParams.Add(New ReportParameter("FILTER", _REP_DATA.FILTER_ISPIS, True))
            listParams.Add(New ReportParameter("REPORT_TITLE", _REP_DATA.REPORT_TITLE, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            ' Unlike the other settings here, SHOW_DATE_ISPIS is read from G_Postavke_LOCAL rather
            ' than G_Postavke_DB.
            listParams.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)


            ''-----------------

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Picks the layout from G_Postavke_LOCAL.REZ_INDEX_GROUP: 0 selects rptRezervacijeResurs, and
    ''' any other value, for example 1 or -1, selects rptRezervacijeKorisnik_2. Both get the data
    ''' source "REZ" and five parameters, without REPORT_TITLE or SHOW_DATE_ISPIS.
    ''' </summary>
    Function REZ_ISPIS_PO_KORISNIKU(ByRef myReport As LocalReport, _
                                    ByVal _DT As System.Data.DataTable, _
                                    ByVal _FILTER_ISPIS As String) As Boolean
        Try

            Dim sREPORT As String
            '----------------------------------------------

            If G_Postavke_LOCAL.REZ_INDEX_GROUP = 0 Then
                sREPORT = "ELTAREN.rptRezervacijeResurs.rdlc"
            Else
                sREPORT = "ELTAREN.rptRezervacijeKorisnik_2.rdlc"
            End If

            myReport.ReportEmbeddedResource = sREPORT
            ' Cleared right after the layout is chosen, before the new source is built.
            myReport.DataSources.Clear()

            '-----------------------------------------------

            'FILL REPORT 

            Dim reportDataSource As New ReportDataSource
            reportDataSource.Name = "REZ"
            ' _DT is bound as it stands. REZ_INDEX_GROUP decides only which layout reads the
            ' table, not how the table is shaped.
            reportDataSource.Value = _DT
            myReport.DataSources.Add(reportDataSource)

            ' '' Create Shortcut report parameters.
            Dim listParams As New List(Of ReportParameter)

            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            ' The filter text comes from the caller's _FILTER_ISPIS argument, not from any
            ' settings object.
            listParams.Add(New ReportParameter("FILTER", _FILTER_ISPIS, True))


            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)

            ''-----------------

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Binds through a DataView over the table rather than the table itself, using the data source
    ''' name "dtRC" and the same five parameters as the other DataTable-based functions.
    ''' </summary>
    Function REZ_ISPIS_KNJIGA_GOSTIJU(ByRef myReport As LocalReport, _
                                    ByVal dtResult As Data.DataTable, _
                                    ByVal sFilter As String) As Boolean
        Try

            '----------------------------------------------
            Dim sREPORT As String = "ELTAREN.rpt_KnjigaGostiju.rdlc"

            myReport.ReportEmbeddedResource = sREPORT

            '-----------------

            'FILL REPORT
            Dim reportDataSource As New ReportDataSource
            reportDataSource.Name = "dtRC"
            ' A DataView built from just the table has no sort or row filter. Its default
            ' RowStateFilter shows current rows, so rows marked Deleted in dtResult are left out,
            ' while added and modified rows appear.
            Dim dv As New DataView(dtResult)
            reportDataSource.Value = dv
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            ' Set the report parameters for the report
            ' Create list to hold report parameters.
            ' Add parameters.
            Dim listParams As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String
            Dim sBodies As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listParams.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            listParams.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            listParams.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listParams.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Set the report parameters for the report
            myReport.SetParameters(listParams)

            Return True

        Catch ex As Exception
            ' Same error handling as the other functions: a message box with one level of inner
            ' message, then False so the caller can skip rendering.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function

End Class

' These methods configure a LocalReport passed in by the caller for printing retail books,
' discount recaps, inventory lists, ZPC documents, labels and declarations. Each one selects a
' report definition, either an embedded RDLC resource or an external file path from local
' settings, and binds a DataTable under the dataset name that the definition expects. It then
' supplies parameters before returning. The five Functions add header parameters built from
' G_Postavke_DB and G_Postavke_LOCAL, returning True when configuration finished and False after
' showing an error box. The label and declaration Subs bind a second dataset, dtPostavke, from the
' same settings and set no parameters. Rendering and refreshing the viewer are left to the caller.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinTree
Imports System.Data.OleDb

Imports DRATATO
Imports DRATATO.BASE_Language
Imports System
Imports System.Security
Imports Newtonsoft.Json
Imports System.Collections.Generic
Imports System.ComponentModel


Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Documents.Excel



Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2

Imports ExportToExcel


Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Points myReport at the embedded rpt_MP_KnjigaPrometa definition and binds dtResult as
    ''' "dtPromet". It sets the shared header parameters plus FILTER, which carries sFilter
    ''' unchanged. A False result means the report may be half configured and should not be
    ''' rendered.
    ''' </summary>
    Public Function MP_ISPIS_KNJIGA_PROMETA(ByRef myReport As LocalReport,
                                      ByVal dtResult As DataTable,
                                       sFilter As String) As Boolean


        ' Any failure in resource assignment, binding or SetParameters lands in the Catch below.
        ' If SetParameters fails, the data sources may already have been replaced while the
        ' parameters are not set.
        Try

            'definiraj report
            Dim rptEmbeddedPath = "ELTAREN.rpt_MP_KnjigaPrometa.rdlc"
            ' The name must match the assembly's manifest resource name exactly. If it is wrong,
            ' the failure appears when the definition is first loaded and is reported through the
            ' Catch.
            myReport.ReportEmbeddedResource = rptEmbeddedPath

            'Define report data source.
            Dim rptDataSource1 As New ReportDataSource()
            ' This name has to equal the dataset name declared inside the RDLC. Otherwise the
            ' report's dataset stays unbound even though a source was added.
            rptDataSource1.Name = "dtPromet"
            ' A new DataView has no RowFilter or Sort of its own, so the report sees every row in
            ' table order and ignores any filter set on dtResult.DefaultView.
            rptDataSource1.Value = New DataView(dtResult)

            'add data source (tablica sa pripremljenim podacima)
            myReport.DataSources.Clear()
            ' Clearing first removes sources left from a report configured earlier on the same
            ' LocalReport object, so only this dataset is bound.
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            Dim sCompany As String
            Dim sAdresa As String
            Dim sAdresa1 As String
            Dim sPorez As String = ""

            ' All five functions read the company header lines from the database-backed settings
            ' object, so every printout shows the same heading.
            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sAdresa = G_Postavke_DB.COMPANY_DATA_B1
            sAdresa1 = G_Postavke_DB.COMPANY_DATA_B2


            ' The third constructor argument makes each parameter visible. The names used here
            ' must exist in the RDLC, or SetParameters throws.
            reportParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sAdresa, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sAdresa1, True))
            reportParameters.Add(New ReportParameter("FILTER", sFilter, True))

            ' A stored color of 0 is treated as "not set" and falls back to Gainsboro, which
            ' ToHtml renders by name. Any other value is unpacked as ARGB, and ToHtml drops alpha.
            ' For example, &HFF336699 (-13408615) gives "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' ReportParameter values are strings, so the local setting is converted with CStr. The
            ' report expression must compare against that text form.
            reportParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", _
                                                       CStr(G_Postavke_LOCAL.SHOW_DATE_ISPIS), True))

            ' The definition is set before this call because parameters are checked against the
            ' loaded definition. A name the RDLC does not declare throws here, and the Catch
            ' returns False.
            myReport.SetParameters(reportParameters)

            Return True

        Catch ex As Exception
            ' The inner exception's message is preferred when one exists, since report processing
            ' wraps many underlying errors. Otherwise the exception's own message is shown.
            MessageBox.Show(If(ex.InnerException, ex).Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Follows the same pattern as the previous function for the rpt_MP_RekapitulacijaPopusta
    ''' definition. It binds the table as "dtData" and sets a fixed DisplayName.
    ''' </summary>
    Public Function MP_ISPIS_RekapitulacijaPopusta(ByRef myReport As LocalReport,
                                                           ByVal dtResult As DataTable,
                                                           sFilter As String) As Boolean


        Try

            'definiraj report
            Dim rptEmbeddedPath = "ELTAREN.rpt_MP_RekapitulacijaPopusta.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeddedPath

            ' Clearing happens before the source is built here, not just before adding as
            ' elsewhere, so an exception while building it leaves the report with no sources.
            myReport.DataSources.Clear()

            'Define report data source.

            Dim rptDataSource1 As New ReportDataSource()
            rptDataSource1.Name = "dtData"
            ' The DataTable itself is bound rather than a new DataView, unlike the other functions
            ' in this file.
            rptDataSource1.Value = dtResult
            'add data source (tablica sa pripremljenim podacima)
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            Dim sCompany As String
            Dim sAdresa As String
            Dim sAdresa1 As String
            Dim sPorez As String = ""

            ' DisplayName is the LocalReport's default file name when exporting from the viewer.
            myReport.DisplayName = "RekapitulacijaPopustaPoRacunima"
            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sAdresa = G_Postavke_DB.COMPANY_DATA_B1
            sAdresa1 = G_Postavke_DB.COMPANY_DATA_B2


            reportParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sAdresa, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sAdresa1, True))
            reportParameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            reportParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", _
                                                      CStr(G_Postavke_LOCAL.SHOW_DATE_ISPIS), True))

            myReport.SetParameters(reportParameters)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException, ex).Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Configures the grouped inventory report from the rpt_MP_KnjigaPopisaGroupDocuments
    ''' definition. The export name is derived from oFilter, and the rows are bound as "dtLista".
    ''' </summary>
    Public Function MP_ISPIS_KNJIGA_POPISA_GROUP_DOCUMENTS(ByRef myReport As LocalReport,
                                      ByVal dtResult As DataTable,
                                       sFilter As String, oFilter As BASE_FILTER) As Boolean


        Try

            'definiraj report
            Dim rptEmbeddedPath = "ELTAREN.rpt_MP_KnjigaPopisaGroupDocuments.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeddedPath

            'Define report data source.
            Dim rptDataSource1 As New ReportDataSource()
            ' The name starts with the prefix and the SKLADISTE value appended directly, since the
            ' inserted "" adds nothing. A date range or a year is then added as a suffix.
            myReport.DisplayName = "KNJIGA_POPISA_GRUPIRANA_PO_DOKUMENTIMA" & "" & oFilter.SKLADISTE
            ' A DateTo other than Date.MinValue counts as a range and yields "__yyyyMMdd_yyyyMMdd"
            ' using DateFrom and DateTo. Otherwise a nonzero YEAR yields "__" plus the year. If
            ' neither applies, the name ends at the warehouse value.
            If Not oFilter.DateTo.Equals(Date.MinValue) Then
                myReport.DisplayName = myReport.DisplayName & "__" & oFilter.DateFrom.ToString("yyyyMMdd") & "_" & oFilter.DateTo.ToString("yyyyMMdd")
            ElseIf Not oFilter.YEAR.Equals(0) Then
                myReport.DisplayName = myReport.DisplayName & "__" & oFilter.YEAR.ToString()
            End If


            rptDataSource1.Name = "dtLista"
            rptDataSource1.Value = New DataView(dtResult)
            'add data source (tablica sa pripremljenim podacima)
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            Dim sCompany As String
            Dim sAdresa As String
            Dim sAdresa1 As String
            Dim sPorez As String = ""

            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sAdresa = G_Postavke_DB.COMPANY_DATA_B1
            sAdresa1 = G_Postavke_DB.COMPANY_DATA_B2


            reportParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sAdresa, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sAdresa1, True))
            reportParameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            ' SHOW_DATE_ISPIS is the last parameter added. The list is then applied in a single
            ' SetParameters call, so the definition receives all parameters together.
            reportParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", _
                                                       CStr(G_Postavke_LOCAL.SHOW_DATE_ISPIS), True))
            
            myReport.SetParameters(reportParameters)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException, ex).Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Follows the same flow as the grouped variant, with the rpt_MP_KnjigaPopisa definition and
    ''' the "KNJIGA_POPISA" prefix. It uses the same "dtLista" dataset name and the same
    ''' date-or-year suffix rule.
    ''' </summary>
    Public Function MP_ISPIS_KNJIGA_POPISA(ByRef myReport As LocalReport,
                                      ByVal dtResult As DataTable,
                                       sFilter As String, oFilter As BASE_FILTER) As Boolean


        Try

            'definiraj report
            Dim rptEmbeddedPath = "ELTAREN.rpt_MP_KnjigaPopisa.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeddedPath

            'Define report data source.
            Dim rptDataSource1 As New ReportDataSource()
            ' Example: with DateTo left at Date.MinValue and YEAR nonzero, the name becomes
            ' "KNJIGA_POPISA", then the SKLADISTE value, then "__", then the year.
            myReport.DisplayName = "KNJIGA_POPISA" & "" & oFilter.SKLADISTE
            If Not oFilter.DateTo.Equals(Date.MinValue) Then
                myReport.DisplayName = myReport.DisplayName & "__" & oFilter.DateFrom.ToString("yyyyMMdd") & "_" & oFilter.DateTo.ToString("yyyyMMdd")


            ElseIf Not oFilter.YEAR.Equals(0) Then
                myReport.DisplayName = myReport.DisplayName & "__" & oFilter.YEAR.ToString()
            End If


            rptDataSource1.Name = "dtLista"
            rptDataSource1.Value = New DataView(dtResult)
            'add data source (tablica sa pripremljenim podacima)
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            Dim sCompany As String
            Dim sAdresa As String
            Dim sAdresa1 As String
            Dim sPorez As String = ""

            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sAdresa = G_Postavke_DB.COMPANY_DATA_B1
            sAdresa1 = G_Postavke_DB.COMPANY_DATA_B2


            reportParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sAdresa, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sAdresa1, True))
            reportParameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            reportParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", _
                                                       CStr(G_Postavke_LOCAL.SHOW_DATE_ISPIS), True))

            myReport.SetParameters(reportParameters)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException, ex).Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Configures the rpt_MP_ZPC definition with the rows as "dtLista". Document details come from
    ''' oZPC as four extra parameters instead of a caller-supplied filter string, and no DisplayName
    ''' is set, so any earlier one on myReport remains.
    ''' </summary>
    Public Function MP_ISPIS_ZPC(ByRef myReport As LocalReport,
                                 ByVal dtResult As DataTable,
                                 oZPC As MP_ZPC) As Boolean


        Try

            'definiraj report
            Dim rptEmbeddedPath = "ELTAREN.rpt_MP_ZPC.rdlc"
            myReport.ReportEmbeddedResource = rptEmbeddedPath

            'Define report data source.
            Dim rptDataSource1 As New ReportDataSource()

            rptDataSource1.Name = "dtLista"
            rptDataSource1.Value = New DataView(dtResult)
            'add data source (tablica sa pripremljenim podacima)
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            Dim sCompany As String
            Dim sAdresa As String
            Dim sAdresa1 As String
            Dim sPorez As String = ""

            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sAdresa = G_Postavke_DB.COMPANY_DATA_B1
            sAdresa1 = G_Postavke_DB.COMPANY_DATA_B2


            reportParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B1", sAdresa, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA_B2", sAdresa1, True))
            ' FILTER is still supplied, as an empty string, so this report receives the same
            ' header parameter names as the other functions.
            reportParameters.Add(New ReportParameter("FILTER", "", True))


            ' CStr converts each oZPC field using current-culture rules, so the report receives
            ' preformatted text, not typed values.
            reportParameters.Add(New ReportParameter("ZPC_DATE", CStr(oZPC.DATUM_DOKUMENTA), True))
            reportParameters.Add(New ReportParameter("ZPC_LABEL", CStr(oZPC.LABEL), True))
            reportParameters.Add(New ReportParameter("ZPC_VEZNI_DOCUMENT", CStr(oZPC.SDZ_LABEL), True))
            reportParameters.Add(New ReportParameter("ZPC_SKLADISTE", CStr(oZPC.SKL_NAME), True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                reportParameters.Add(New ReportParameter("HEADER_COLOR", _
                                                         ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            reportParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", _
                                                      CStr(G_Postavke_LOCAL.SHOW_DATE_ISPIS), True))

            myReport.SetParameters(reportParameters)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException, ex).Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Labels on the 4_10 layout. bKALKULACIJA chooses the __485_254 definition when True and the
    ''' plain one when False. DisplayName is not set here, so an export keeps whatever name myReport
    ''' already had.
    ''' </summary>
    Public Sub Print_ETIKETE_4_10(ByRef myReport As LocalReport,
                           dtRes As DataTable, bKALKULACIJA As Boolean)

        Try

            Dim rptEmbeddedPath As String
            If bKALKULACIJA Then
                rptEmbeddedPath = "ELTAREN.rpt_MP_ETIKETE_4_10__485_254.rdlc"
            Else
                rptEmbeddedPath = "ELTAREN.rpt_MP_ETIKETE_4_10.rdlc"
            End If


            myReport.ReportEmbeddedResource = rptEmbeddedPath
            myReport.ReportEmbeddedResource = rptEmbeddedPath

            Dim rptDataSource1 As New ReportDataSource()
            rptDataSource1.Name = "dtETIKETE"
            ' The label rows are bound directly as "dtETIKETE", which every label and declaration
            ' definition in this file uses.
            rptDataSource1.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource1)

            ' A fresh ReportDataSource is required because the first instance is already in the
            ' collection. Reassigning the variable leaves that added item unchanged.
            rptDataSource1 = New ReportDataSource()
            rptDataSource1.Name = "dtPostavke"
            ' The settings table is bound as a second dataset so the label layout can read
            ' configuration values next to the label rows.
            rptDataSource1.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rptDataSource1)

            ' No parameters are supplied. These definitions get settings only through the
            ' dtPostavke dataset.
            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            myReport.SetParameters(reportParameters)

        Catch ex As Exception
            ' As a Sub this gives the caller no failure signal. After an error the viewer may
            ' still render with cleared or partial data sources.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


    End Sub


    ''' <summary>
    ''' Labels on the 5_13 layout. When bKALKULACIJA is True it uses the plain definition, and when
    ''' False it uses the _barkod variant. Both bind the same two datasets.
    ''' </summary>
    Public Sub Print_ETIKETE_5_13(ByRef myReport As LocalReport,
                           dtRes As DataTable, bKALKULACIJA As Boolean)

        Try

            Dim rptEmbeddedPath As String
            If bKALKULACIJA Then
                rptEmbeddedPath = "ELTAREN.rpt_MP_ETIKETE_5_13.rdlc"
            Else
                rptEmbeddedPath = "ELTAREN.rpt_MP_ETIKETE_5_13_barkod.rdlc"
            End If


            myReport.DisplayName = "ETIKETE"

            myReport.ReportEmbeddedResource = rptEmbeddedPath
            myReport.ReportEmbeddedResource = rptEmbeddedPath

            Dim rptDataSource1 As New ReportDataSource()
            rptDataSource1.Name = "dtETIKETE"
            rptDataSource1.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource1)

            rptDataSource1 = New ReportDataSource()
            rptDataSource1.Name = "dtPostavke"
            rptDataSource1.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            myReport.SetParameters(reportParameters)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Loads a label definition from the file path stored in local settings rather than from an
    ''' embedded resource. The same two datasets are bound, so the user's template must declare
    ''' "dtETIKETE" and "dtPostavke".
    ''' </summary>
    Public Sub Print_ETIKETE_USER_TEMPLATE(ByRef myReport As LocalReport,
                                          dtRes As DataTable)

        Try

            Dim rptEmbeddedPath As String
            rptEmbeddedPath = G_Postavke_LOCAL.RM_TEMP_ETIKETA_PATH

            ' ProcessingMode and EnableExternalImages are set on the form's rptViewer, not on
            ' myReport. They affect this report only when the caller passes rptViewer.LocalReport.
            rptViewer.ProcessingMode = ProcessingMode.Local
            myReport.ReportPath = rptEmbeddedPath
            ' Clearing the embedded resource name left from earlier calls lets the file path alone
            ' define the report.
            myReport.ReportEmbeddedResource = ""

            ' External images are off by default in LocalReport. Enabling them lets the user's
            ' template show images referenced outside the report file.
            rptViewer.LocalReport.EnableExternalImages = True

            myReport.DisplayName = "ETIKETE"

            Dim rptDataSource1 As New ReportDataSource()
            rptDataSource1.Name = "dtETIKETE"
            rptDataSource1.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource1)

            rptDataSource1 = New ReportDataSource()
            rptDataSource1.Name = "dtPostavke"
            rptDataSource1.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            myReport.SetParameters(reportParameters)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Follows the same flow as the user label template, using RM_TEMP_DEKLARACIJA_PATH and the
    ''' "DEKLARACIJE" export name. The row dataset is still named "dtETIKETE", so declaration
    ''' templates must use that name.
    ''' </summary>
    Public Sub Print_DEKLARACIJA_USER_TEMPLATE(ByRef myReport As LocalReport,
                                          dtRes As DataTable)

        Try

            Dim rptEmbeddedPath As String
            rptEmbeddedPath = G_Postavke_LOCAL.RM_TEMP_DEKLARACIJA_PATH

            rptViewer.ProcessingMode = ProcessingMode.Local
            myReport.ReportPath = rptEmbeddedPath
            myReport.ReportEmbeddedResource = ""

            rptViewer.LocalReport.EnableExternalImages = True

            myReport.DisplayName = "DEKLARACIJE"

            Dim rptDataSource1 As New ReportDataSource()
            rptDataSource1.Name = "dtETIKETE"
            rptDataSource1.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource1)

            rptDataSource1 = New ReportDataSource()
            rptDataSource1.Name = "dtPostavke"
            rptDataSource1.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            myReport.SetParameters(reportParameters)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Declarations on the 5_13 layout. bBARKOD True selects the barcode definition and False
    ''' selects the NO_BARCODE one, with the same datasets and empty parameter list as the label
    ''' methods.
    ''' </summary>
    Public Sub Print_DEKLARACIJE_5_13(ByRef myReport As LocalReport,
                           dtRes As DataTable, bBARKOD As Boolean)

        Try

            Dim rptEmbeddedPath As String
            If bBARKOD Then
                rptEmbeddedPath = "ELTAREN.rpt_DEKLARACIJA_5_13.rdlc"
            Else
                rptEmbeddedPath = "ELTAREN.rpt_DEKLARACIJA_NO_BARCODE_5_13.rdlc"
            End If


            myReport.DisplayName = "DEKLARACIJE"

            myReport.ReportEmbeddedResource = rptEmbeddedPath
            myReport.ReportEmbeddedResource = rptEmbeddedPath

            Dim rptDataSource1 As New ReportDataSource()
            rptDataSource1.Name = "dtETIKETE"
            rptDataSource1.Value = dtRes
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource1)

            rptDataSource1 = New ReportDataSource()
            rptDataSource1.Name = "dtPostavke"
            rptDataSource1.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rptDataSource1)

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            myReport.SetParameters(reportParameters)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


    End Sub

End Class

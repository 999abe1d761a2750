' Prepares a Reporting LocalReport passed in by the caller for each project and work-journal
' printout, and shows it in the form's rptViewer. Every report method follows the same sequence:
' choose an embedded RDLC, clear and rebind the data sources under the dataset names that RDLC
' expects, add a one-row dtHeader table of column captions from GetProjectReportHeader, then set
' HEADER, COMPANY_LOGO and, for journal lists, FILTER parameters. The company header text and logo
' come from the global G_Postavke_DB settings. Failures are shown through SHOW_EXCEPTION_MESSAGE;
' the Sub variants only display the error, while the Boolean variants also return False.
Imports Microsoft
Imports DRATATO

Public Class frm_BASE_Report

    ''' <summary>
    ''' The viewer is switched to print layout when the form loads. Any exception here is swallowed,
    ''' so the form still opens in the viewer's default display mode.
    ''' </summary>
    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            rptViewer.SetDisplayMode(Reporting.WinForms.DisplayMode.PrintLayout)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Escape closes the form; every other key is passed with its event args to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)

        End If
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Builds the multi-line company block used as the HEADER report parameter. A non-empty
    ''' COMPANY_DATA_B1 text is used as is. Otherwise the block is assembled from the COMPANY
    ''' record: name, street, postal code and city, tax number and bank account. If neither source
    ''' is available, or an exception occurs, whatever has been built so far is returned, which may
    ''' be an empty string.
    ''' </summary>
    Public Function GetReportHeader() As String

        Dim strHeader As String = ""
        Try
            Dim oCompData As String = G_Postavke_DB.COMPANY_DATA_B1

            ' In VB a Nothing string compares equal to "", so a missing COMPANY_DATA_B1 falls
            ' through to the COMPANY branch just like an empty one.
            If CStr(oCompData) <> "" Then
                strHeader = oCompData

            ElseIf G_Postavke_DB.COMPANY IsNot Nothing Then
                strHeader = G_Postavke_DB.COMPANY.CompanyName & vbNewLine & G_Postavke_DB.COMPANY.ADDRES_STREET

                ' Each Trim before appending drops a trailing newline left by an empty field. For
                ' example, name "Acme" with an empty street gives "Acme" & vbNewLine, which trims
                ' to "Acme", and the next line follows directly with no blank line. Trim also
                ' strips any leading whitespace from the name.
                strHeader = strHeader.Trim & vbNewLine & G_Postavke_DB.COMPANY.ADDRES_POSTALCODE & " " & G_Postavke_DB.COMPANY.ADDRESS_CITY
                strHeader = strHeader.Trim & vbNewLine & "OIB: " & G_Postavke_DB.COMPANY.OIB
                strHeader = strHeader.Trim & vbNewLine & "Žiro rn.: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER
            End If
        Catch ex As Exception

        End Try
        Return strHeader
    End Function

#Region "PROJEKTI"
    ''' <summary>
    ''' Binds the project printout. oDS must hold at least four tables in this order: project (0),
    ''' tasks (1), expenses (2), income (3). With fewer tables, the index access throws after the
    ''' sources have already been cleared. The error is then shown, and the report is left with only
    ''' the sources added so far.
    ''' </summary>
    Public Sub PROJ_ISPIS_Predmet_Detail(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDS As DataSet)
        Try

            ' Embedded resource names take the form default namespace plus file name, and they
            ' must match the RDLC compiled into the assembly exactly, or rendering will fail to
            ' find the definition.
            Dim projectFile As String = "ELTAREN.rpt_PROJ_ISPIS_Projekt.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "Ispis_Projekta"
            ' Clearing first lets the same LocalReport be reused across calls without stale or
            ' duplicate dataset names from an earlier report.
            myReport.DataSources.Clear()


            Dim DataSource1 As New Reporting.WinForms.ReportDataSource()
            ' Each ReportDataSource name must equal a dataset name declared in the RDLC; a
            ' mismatch leaves that report region without data.
            DataSource1.Name = "dtProject"
            DataSource1.Value = oDS.Tables(0)
            myReport.DataSources.Add(DataSource1)

            Dim DataSource2 As New Reporting.WinForms.ReportDataSource()
            DataSource2.Name = "dtTASKS"
            DataSource2.Value = oDS.Tables(1)
            myReport.DataSources.Add(DataSource2)

            Dim DataSource3 As New Reporting.WinForms.ReportDataSource()
            DataSource3.Name = "dtExpenses"
            DataSource3.Value = oDS.Tables(2)
            myReport.DataSources.Add(DataSource3)

            Dim DataSource4 As New Reporting.WinForms.ReportDataSource()
            DataSource4.Name = "dtIncome"
            DataSource4.Value = oDS.Tables(3)
            myReport.DataSources.Add(DataSource4)

            Dim DataSource5 As New Reporting.WinForms.ReportDataSource()
            DataSource5.Name = "dtHeader"
            ' Column captions are supplied as data rather than hard-coded in the RDLC, so the
            ' report shows whatever text GetProjectReportHeader returns for each key.
            DataSource5.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource5)


            'FILL PARAMETERS


            Dim CompnayHeader As String = GetReportHeader()
            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            ' The third argument marks the parameter as visible.
            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            ' VB Or evaluates both sides, which is harmless here because both are plain property
            ' reads. An empty string is sent when there is no logo or logo printing is turned off.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                ' The logo bytes are passed as Base64 text because report parameters carry
                ' strings; for example, bytes {1, 2, 3} become "AQID".
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            ' Parameters are set only after ReportEmbeddedResource is assigned, so they apply to
            ' this RDLC. HEADER and COMPANY_LOGO must be declared there.
            myReport.SetParameters(oParams)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a single-row table whose six columns hold caption texts, one per column name. Each
    ''' value comes from SetControlStatic with a default text and a key equal to the column name. If
    ''' an exception occurs partway, the partly filled table is still returned.
    ''' </summary>
    Public Function GetProjectReportHeader() As DataTable
        Dim oDT As New DataTable
        Try

            ' The row is added before any column exists. Each later Columns.Add extends that
            ' existing row, so Rows(0) is valid for every assignment that follows.
            oDT.Rows.Add(oDT.NewRow)

            oDT.Columns.Add("PROJ_TASK_UNIT")
            oDT.Rows(0)("PROJ_TASK_UNIT") = SetControlStatic("Sati", "PROJ_TASK_UNIT", False)
            oDT.Columns.Add("PROJ_TASK_PLAN_UNITS")
            oDT.Rows(0)("PROJ_TASK_PLAN_UNITS") = SetControlStatic("Planirano sati", "PROJ_TASK_PLAN_UNITS", False)
            oDT.Columns.Add("PROJ_TASK_DONE_UNITS")
            oDT.Rows(0)("PROJ_TASK_DONE_UNITS") = SetControlStatic("Odrađeno sati", "PROJ_TASK_DONE_UNITS", False)
            oDT.Columns.Add("BASE_USER_UNIT_PRICE")
            oDT.Rows(0)("BASE_USER_UNIT_PRICE") = SetControlStatic("Cijena sata", "BASE_USER_UNIT_PRICE", False)

            oDT.Columns.Add("PROJ_UNIT_DIFFERENCE")
            oDT.Rows(0)("PROJ_UNIT_DIFFERENCE") = SetControlStatic("Razlika sati ", "PROJ_UNIT_DIFFERENCE", False)
            oDT.Columns.Add("PROJ_DONE_JUNITS_PRICE")
            oDT.Rows(0)("PROJ_DONE_JUNITS_PRICE") = SetControlStatic("Vrijednost odrađenih sati", "PROJ_DONE_JUNITS_PRICE", False)

        Catch ex As Exception

        End Try
        Return oDT
    End Function
    ''' <summary>
    ''' Binds the recapitulation printout under the same dataset names as PROJ_ISPIS_Predmet_Detail,
    ''' but with the first two tables swapped. Here tasks are expected at index 0 and the project at
    ''' index 1, while expenses and income stay at 2 and 3.
    ''' </summary>
    Public Sub PROJ_ISPIS_PredmetRekapitulacija_Detail(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDS As DataSet)
        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_ISPIS_RekapitulacijaProjekt.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "Ispis_Projekta"
            myReport.DataSources.Clear()


            Dim DataSource1 As New Reporting.WinForms.ReportDataSource()
            DataSource1.Name = "dtProject"
            ' Index 1 feeds dtProject here, the reverse of the detail report, so the caller's
            ' DataSet must be ordered accordingly.
            DataSource1.Value = oDS.Tables(1)
            myReport.DataSources.Add(DataSource1)

            Dim DataSource2 As New Reporting.WinForms.ReportDataSource()
            DataSource2.Name = "dtTASKS"
            DataSource2.Value = oDS.Tables(0)
            myReport.DataSources.Add(DataSource2)

            Dim DataSource3 As New Reporting.WinForms.ReportDataSource()
            DataSource3.Name = "dtExpenses"
            DataSource3.Value = oDS.Tables(2)
            myReport.DataSources.Add(DataSource3)

            Dim DataSource4 As New Reporting.WinForms.ReportDataSource()
            DataSource4.Name = "dtIncome"
            DataSource4.Value = oDS.Tables(3)
            myReport.DataSources.Add(DataSource4)

            Dim DataSource5 As New Reporting.WinForms.ReportDataSource()
            DataSource5.Name = "dtHeader"
            DataSource5.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource5)

            'FILL PARAMETERS


            Dim CompnayHeader As String = GetReportHeader()
            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds a single journal-item table as dsJornalItems, plus the shared caption table. sImput is
    ''' shown in the report through the FILTER parameter. On error the message is displayed and the
    ''' caller is not told.
    ''' </summary>
    Public Sub PROJ_JournalTaskItemList_GroupKorisnik(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sImput As String)
        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_JournalItemTaskList.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "DnevnikRada_Ispis"


            '''' MAIN

            Dim DataSource1 As New Reporting.WinForms.ReportDataSource
            ' The spelling dsJornalItems has to stay identical to the dataset name in the RDLC.
            DataSource1.Name = "dsJornalItems"
            DataSource1.Value = oDT


            ' The clear happens after DataSource1 is built but before anything is added, so only
            ' this call's sources end up on the report.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(DataSource1)

            Dim DataSource As New Reporting.WinForms.ReportDataSource
            DataSource.Name = "dtHeader"
            DataSource.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource)


            'FILL PARAMETERS
            Dim CompnayHeader As String = GetReportHeader()
            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            ' The filter text is passed unchanged; an empty sImput just prints an empty FILTER
            ' value.
            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("FILTER", sImput, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same binding as the task-list variant, but it loads the date-grouped journal RDLC. The
    ''' dsJornalItems table, dtHeader captions and HEADER, FILTER and COMPANY_LOGO parameters are
    ''' unchanged.
    ''' </summary>
    Public Sub PROJ_JournalItemList_GroupDate(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sImput As String)
        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_JournalItemList_GroupDate.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "DnevnikRada_Ispis"


            '''' MAIN

            Dim DataSource1 As New Reporting.WinForms.ReportDataSource
            DataSource1.Name = "dsJornalItems"
            DataSource1.Value = oDT


            myReport.DataSources.Clear()
            myReport.DataSources.Add(DataSource1)
            'FILL PARAMETERS
            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            Dim DataSource As New Reporting.WinForms.ReportDataSource
            DataSource.Name = "dtHeader"
            DataSource.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource)


            Dim CompnayHeader As String = GetReportHeader()

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("FILTER", sImput, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Task-grouped variant of the journal list, with identical data source names and parameters,
    ''' so the same oDT shape can feed any of these layouts.
    ''' </summary>
    Public Sub PROJ_JournalItemList_GroupTask(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sImput As String)
        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_JournalItemList_GroupTask.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "DnevnikRada_Ispis"


            '''' MAIN

            Dim DataSource1 As New Reporting.WinForms.ReportDataSource
            DataSource1.Name = "dsJornalItems"
            DataSource1.Value = oDT


            myReport.DataSources.Clear()
            myReport.DataSources.Add(DataSource1)

            Dim DataSource As New Reporting.WinForms.ReportDataSource
            DataSource.Name = "dtHeader"
            DataSource.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource)
            'FILL PARAMETERS
            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            Dim CompnayHeader As String = GetReportHeader()

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("FILTER", sImput, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' User-grouped variant of the journal list. It differs from
    ''' PROJ_JournalTaskItemList_GroupKorisnik only in the RDLC it loads.
    ''' </summary>
    Public Sub PROJ_JournalItemList_GroupKorisnik(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sImput As String)
        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_JournalItemList_GroupKorisnik.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "DnevnikRada_Ispis"


            '''' MAIN

            Dim DataSource1 As New Reporting.WinForms.ReportDataSource
            DataSource1.Name = "dsJornalItems"
            DataSource1.Value = oDT
            myReport.DataSources.Clear()
            myReport.DataSources.Add(DataSource1)

            Dim DataSource As New Reporting.WinForms.ReportDataSource
            DataSource.Name = "dtHeader"
            DataSource.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource)

            'FILL PARAMETERS
            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            Dim CompnayHeader As String = GetReportHeader()

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("FILTER", sImput, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Client-grouped journal report. Unlike the Sub variants, the main table is bound as
    ''' dtJournals, and the result tells the caller whether setup succeeded. Only after a True
    ''' return should the viewer be refreshed.
    ''' </summary>
    Public Function PM_PROJECTJOURNAL_GetByFilter_GroupNarucitelj(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sImput As String) As Boolean

        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_JournalItemList_GroupNarucitelj.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "DnevnikRada_Ispis"

            Dim DataSource1 As New Reporting.WinForms.ReportDataSource
            ' This family of reports uses the dataset name dtJournals, not dsJornalItems, so oDT
            ' must match the columns expected by these RDLC files.
            DataSource1.Name = "dtJournals"
            DataSource1.Value = oDT

            myReport.DataSources.Clear()
            myReport.DataSources.Add(DataSource1)


            Dim DataSource As New Reporting.WinForms.ReportDataSource
            DataSource.Name = "dtHeader"
            DataSource.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource)

            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            Dim CompnayHeader As String = GetReportHeader()

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("FILTER", sImput, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)
            ' True is returned only once every data source and parameter has been applied without
            ' an exception.
            Return True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' The error message has already been shown at this point; False lets the caller skip
            ' rendering a half-configured report.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Client-and-month grouped variant. It has the same bindings, parameters and True/False
    ''' contract as PM_PROJECTJOURNAL_GetByFilter_GroupNarucitelj; only the RDLC differs.
    ''' </summary>
    Public Function PM_PROJECTJOURNAL_GetByFilter_GroupNaruciteljMjesec(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sImput As String) As Boolean

        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_JournalItemList_GroupNaruciteljMjesec.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "DnevnikRada_Ispis"

            Dim DataSource1 As New Reporting.WinForms.ReportDataSource
            DataSource1.Name = "dtJournals"
            DataSource1.Value = oDT
            myReport.DataSources.Clear()
            myReport.DataSources.Add(DataSource1)

            Dim DataSource As New Reporting.WinForms.ReportDataSource
            DataSource.Name = "dtHeader"
            DataSource.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource)

            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            Dim CompnayHeader As String = GetReportHeader()

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("FILTER", sImput, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)
            Return True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Project-grouped variant with the dtJournals binding and Boolean result, sharing the dtHeader
    ''' captions and the company header with the other journal reports.
    ''' </summary>
    Public Function PM_PROJECTJOURNAL_GetByFilter_GroupProjekt(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sImput As String) As Boolean
        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_JournalItemList_GroupProjekt.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "DnevnikRada_Ispis"

            Dim DataSource1 As New Reporting.WinForms.ReportDataSource
            DataSource1.Name = "dtJournals"
            DataSource1.Value = oDT
            myReport.DataSources.Clear()
            myReport.DataSources.Add(DataSource1)

            Dim DataSource As New Reporting.WinForms.ReportDataSource
            DataSource.Name = "dtHeader"
            DataSource.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource)

            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            Dim CompnayHeader As String = GetReportHeader()

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("FILTER", sImput, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)
            Return True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Project-and-month grouped variant; again only the embedded RDLC name changes from the other
    ''' dtJournals reports.
    ''' </summary>
    Public Function PM_PROJECTJOURNAL_GetByFilter_GroupProjektMjesec(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sImput As String) As Boolean

        Try

            Dim projectFile As String = "ELTAREN.rpt_PROJ_JournalItemList_GroupProjektMjesec.rdlc"
            myReport.ReportEmbeddedResource = projectFile
            myReport.DisplayName = "DnevnikRada_Ispis"

            Dim DataSource1 As New Reporting.WinForms.ReportDataSource
            DataSource1.Name = "dtJournals"
            DataSource1.Value = oDT
            myReport.DataSources.Clear()
            myReport.DataSources.Add(DataSource1)

            Dim DataSource As New Reporting.WinForms.ReportDataSource
            DataSource.Name = "dtHeader"
            DataSource.Value = GetProjectReportHeader()
            myReport.DataSources.Add(DataSource)

            Dim oParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            Dim CompnayHeader As String = GetReportHeader()

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER", CompnayHeader, True))

            oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("FILTER", sImput, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim myBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oParams.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", myBase64, True))

            End If

            myReport.SetParameters(oParams)
            Return True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Nothing is done when rendering completes; the handler is attached but has no body.
    ''' </summary>
    Private Sub rptViewer_RenderingComplete(sender As Object, e As Reporting.WinForms.RenderingCompleteEventArgs) Handles rptViewer.RenderingComplete

    End Sub

#End Region
End Class

' Binds already-queried list data and shared company settings to embedded RDLC definitions on a
' LocalReport supplied by the caller, one method per printed list or card. Each method follows the
' same order: it picks the embedded report, replaces the report's data sources, then builds and
' applies one batch of parameters read from G_Postavke_DB plus the caller's filter text. The card
' and IOS methods add a second data source from the settings table, a BUYER block built by
' CreateCompanyDetailPrint, and an export name derived from the filtered company. Every method
' reports failure by showing the error in a message box and returning False instead of throwing,
' so callers must check the Boolean before rendering.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing
Imports System.Data
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports DRATATO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the advance recap report from an already filtered DataView. The caller's sFilter
    ''' text is only printed through the FILTER parameter and does not filter rows here. Returns
    ''' True once the parameters are accepted, and False after any exception has been shown to the
    ''' user.
    ''' </summary>
    Public Function FIN_ISPIS_RekapitulacijaAvansa(ByRef myReport As LocalReport, ByVal dvResult As DataView, ByVal sFilter As String) As Boolean
        Try
            Dim sReport As String = "ELTAREN.rpt_FIN_RekapAvansa.rdlc"

            ' The definition is set first so that the data sources and parameters below are
            ' matched against this report's dataset and parameter names. The resource name must
            ' match the embedded .rdlc exactly, or loading fails inside the Try.
            myReport.ReportEmbeddedResource = sReport

            Dim rptSource As New ReportDataSource
            ' The source name has to equal the dataset name declared in the .rdlc. If the names
            ' differ, the dataset stays unbound and the error appears when the report is
            ' processed, not here.
            rptSource.Name = "dtRekapAvans"
            rptSource.Value = dvResult
            ' Clearing first matters because the caller's LocalReport may be reused between
            ' prints. Without it, a source from a previous report would stay in the collection
            ' beside the new one.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptSource)

            ' All parameters are collected in one list and applied with a single SetParameters
            ' call, so the report receives them together.
            Dim arg As New System.Collections.Generic.List(Of ReportParameter)

            Dim sCompanyTitle As String = ""
            Dim sCompanyName As String = ""
            Dim sCompanyData1 As String = ""
            Dim sCompanyData2 As String = ""

            ' The company name and the two company detail lines are read from the global settings
            ' object on each call, not cached in the form.
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            ' The third argument makes each parameter visible. The names COMPANY, COMPANY_DATA_B1,
            ' COMPANY_DATA_B2, FILTER and HEADER_COLOR must be declared in the .rdlc, because
            ' SetParameters throws for an undeclared name and the method then returns False.
            arg.Add(New ReportParameter("COMPANY", sCompanyName, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            arg.Add(New ReportParameter("FILTER", sFilter, True))
            ' A stored colour of 0 falls back to Gainsboro, so 0 never reaches FromArgb, where it
            ' would give fully transparent black.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                ' Non-zero values are used as packed ARGB integers. For example, &HFF336699 gives
                ' R=&H33, G=&H66, B=&H99, and ColorTranslator.ToHtml turns it into "#336699",
                ' dropping the alpha byte, so the report receives an HTML colour string.
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(arg)
            Return True
        Catch ex As Exception
            ' The inner exception's message is preferred because report errors often wrap the real
            ' cause. The outer message is used only when there is no inner exception.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same flow as the advance recap, bound to the order list definition with the same five
    ''' parameters.
    ''' </summary>
    Public Function SER_ISPIS_LISTE(ByRef myReport As LocalReport, ByVal dvResult As DataView, ByVal sFilter As String) As Boolean
        Try
            Dim sReport As String = "ELTAREN.rpt_ISPIS_ListeNaloga.rdlc"

            myReport.ReportEmbeddedResource = sReport

            Dim rptSource As New ReportDataSource
            ' dtSN_List is also the dataset name used by the two following list reports, so all
            ' three .rdlc files must declare a dataset with this name.
            rptSource.Name = "dtSN_List"
            rptSource.Value = dvResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptSource)

            Dim arg As New System.Collections.Generic.List(Of ReportParameter)

            Dim sCompanyTitle As String = ""
            Dim sCompanyName As String = ""
            Dim sCompanyData1 As String = ""
            Dim sCompanyData2 As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            arg.Add(New ReportParameter("COMPANY", sCompanyName, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            arg.Add(New ReportParameter("FILTER", sFilter, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            myReport.SetParameters(arg)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other list methods, this one receives a DataTable rather than a DataView. It
    ''' hands the table to the report without wrapping it in a view, since ReportDataSource accepts
    ''' either.
    ''' </summary>
    Public Function SER_ISPIS_LISTE_STAVKI_RN(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String) As Boolean
        Try
            Dim sReport As String = "ELTAREN.rpt_ISPIS_ListeArtikalaNaloga.rdlc"

            myReport.ReportEmbeddedResource = sReport

            Dim rptSource As New ReportDataSource
            rptSource.Name = "dtSN_List"
            rptSource.Value = dtResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptSource)

            Dim arg As New System.Collections.Generic.List(Of ReportParameter)

            Dim sCompanyTitle As String = ""
            Dim sCompanyName As String = ""
            Dim sCompanyData1 As String = ""
            Dim sCompanyData2 As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            arg.Add(New ReportParameter("COMPANY", sCompanyName, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            arg.Add(New ReportParameter("FILTER", sFilter, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            myReport.SetParameters(arg)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Differs from SER_ISPIS_LISTE only in the embedded definition it loads. Which rows appear,
    ''' and in what order, comes entirely from the caller's view.
    ''' </summary>
    Public Function SER_ISPIS_LISTE_PLACANJA(ByRef myReport As LocalReport, ByVal dvResult As DataView, ByVal sFilter As String) As Boolean
        Try
            Dim sReport As String = "ELTAREN.rpt_ISPIS_ListeNalogPlacanja.rdlc"

            myReport.ReportEmbeddedResource = sReport

            Dim rptSource As New ReportDataSource
            rptSource.Name = "dtSN_List"
            rptSource.Value = dvResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptSource)

            Dim arg As New System.Collections.Generic.List(Of ReportParameter)

            Dim sCompanyTitle As String = ""
            Dim sCompanyName As String = ""
            Dim sCompanyData1 As String = ""
            Dim sCompanyData2 As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            arg.Add(New ReportParameter("COMPANY", sCompanyName, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            arg.Add(New ReportParameter("FILTER", sFilter, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            myReport.SetParameters(arg)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Adds a TITLE parameter to the standard five, so the same definition can print under a
    ''' heading chosen by the caller.
    ''' </summary>
    Public Function FIN_ISPIS_DuzniciRacuniLista(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String, ByVal sTitle As String) As Boolean

        Try
            Dim sReport As String = "ELTAREN.rpt_FIN_ListaRacunaDuznika.rdlc"

            myReport.ReportEmbeddedResource = sReport

            Dim rptSource As New ReportDataSource
            rptSource.Name = "dtRacuni"

            ' A new DataView over the table exposes its current rows, with deleted rows excluded
            ' and no row filter or sort of its own. Any filtering must therefore already be done
            ' in dtResult.
            Dim dvResult = New DataView(dtResult)

            rptSource.Value = dvResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptSource)

            Dim arg As New System.Collections.Generic.List(Of ReportParameter)

            Dim sCompanyTitle As String = ""
            Dim sCompanyName As String = ""
            Dim sCompanyData1 As String = ""
            Dim sCompanyData2 As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            arg.Add(New ReportParameter("COMPANY", sCompanyName, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            arg.Add(New ReportParameter("FILTER", sFilter, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            ' TITLE is added after HEADER_COLOR. Position in the list does not matter, because
            ' report parameters are matched by name.
            arg.Add(New ReportParameter("TITLE", sTitle, True))
            myReport.SetParameters(arg)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Same steps as FIN_ISPIS_DuzniciRacuniLista against a different definition. Both bind the
    ''' dataset as dtRacuni, so both .rdlc files must declare that dataset name and a TITLE
    ''' parameter.
    ''' </summary>
    Public Function FIN_ISPIS_DuzniciLista(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String, ByVal sTitle As String) As Boolean

        Try
            Dim sReport As String = "ELTAREN.rpt_FIN_ListaDuznika.rdlc"

            myReport.ReportEmbeddedResource = sReport

            Dim rptSource As New ReportDataSource
            rptSource.Name = "dtRacuni"

            Dim dvResult = New DataView(dtResult)

            rptSource.Value = dvResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptSource)

            Dim arg As New System.Collections.Generic.List(Of ReportParameter)

            Dim sCompanyTitle As String = ""
            Dim sCompanyName As String = ""
            Dim sCompanyData1 As String = ""
            Dim sCompanyData2 As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            arg.Add(New ReportParameter("COMPANY", sCompanyName, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            arg.Add(New ReportParameter("FILTER", sFilter, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            arg.Add(New ReportParameter("TITLE", sTitle, True))
            myReport.SetParameters(arg)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Builds the card report. The title comes from the card type in oFilter, the rows from
    ''' dtResult, the settings rows from a second data source, and the buyer block from the company
    ''' ID stored in oFilter.
    ''' </summary>
    Public Function FIN_ISPIS_KARTICA_KUPCA(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String, ByVal oFilter As BASE_FILTER) As Boolean
        Try
            Dim sReport As String = "ELTAREN.rpt_FIN_KARTICA_KUPCA.rdlc"
            myReport.ReportEmbeddedResource = sReport

            Dim sTitle As String = ""
            ' If INDEX matches none of the three card types, sTitle stays an empty string. The
            ' report then prints with an empty TITLE rather than failing.
            If oFilter.INDEX = BASE_FILTER.KARTICA_TYPE.KARTICA_KUPCA_DOBAVLJACA Then
                sTitle = "Kartica kupca / dobavljača za"
            ElseIf oFilter.INDEX = BASE_FILTER.KARTICA_TYPE.KARTICA_KUPCA Then
                sTitle = "Kartica kupca za"

            ElseIf oFilter.INDEX = BASE_FILTER.KARTICA_TYPE.KARTICA_DOBAVLJACA Then
                sTitle = "Kartica dobavljača za"
            End If

            Dim rptSource As New ReportDataSource
            myReport.DataSources.Clear()
            rptSource.Name = "dtKarticaKupca"

            Dim dvResult = New DataView(dtResult)

            rptSource.Value = dvResult
            myReport.DataSources.Add(rptSource)

            ' A fresh ReportDataSource is needed for the second dataset, because reassigning Name
            ' and Value on the first object would change the instance already added to the
            ' collection.
            rptSource = New ReportDataSource
            rptSource.Name = "dtPostavke"
            rptSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rptSource)

            ' DisplayName serves as the default file name when the report is exported from the
            ' viewer. That is why characters not allowed in file names are stripped from the
            ' company-based name.
            myReport.DisplayName = "KARTICA_" & oFilter.CompanyName
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            Dim arg As New System.Collections.Generic.List(Of ReportParameter)
            Dim sCompanyTitle As String = ""
            Dim sCompanyName As String = ""
            Dim sCompanyData1 As String = ""
            Dim sCompanyData2 As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            Dim sBuyerDetail As String = ""

            ' CreateCompanyDetailPrint receives a BASE_Company built from the filtered company's
            ' ID with an empty second argument. Its returned text is passed unchanged as BUYER,
            ' and an exception raised inside it is shown and returns False like any other.
            sBuyerDetail = CreateCompanyDetailPrint(False, New BASE_Company(oFilter.CompanyID, ""), Nothing, False)
            arg.Add(New ReportParameter("BUYER", sBuyerDetail, True))

            arg.Add(New ReportParameter("COMPANY", sCompanyName, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            arg.Add(New ReportParameter("FILTER", sFilter, True))
            ' TITLE carries the card type text chosen above. This definition must therefore
            ' declare BUYER and TITLE in addition to the standard five parameters.
            arg.Add(New ReportParameter("TITLE", sTitle, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            myReport.SetParameters(arg)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Follows the card's pattern: rows from dtResult bound as dtRacuniLista, settings from
    ''' DT_DATA, a BUYER block for oFilter.CompanyID, and an export name built from the filtered
    ''' company. It sends no TITLE, but adds an IBAN parameter.
    ''' </summary>
    Public Function FIN_ISPIS_IOS(ByRef myReport As LocalReport, ByVal dtResult As DataTable, ByVal sFilter As String, ByVal oFilter As BASE_FILTER) As Boolean
        Try
            Dim sReport As String = "ELTAREN.rpt_FIN_IOS.rdlc"
            myReport.ReportEmbeddedResource = sReport
            ' The export name is "IOS_" followed by the filtered company's name, with characters
            ' invalid in file names removed.
            myReport.DisplayName = RemoveFileIlegalCharacters("IOS" & "_" & oFilter.CompanyName)
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            Dim rptSource As New ReportDataSource
            myReport.DataSources.Clear()
            rptSource.Name = "dtRacuniLista"
            Dim dvResult = New DataView(dtResult)
            rptSource.Value = dvResult
            myReport.DataSources.Add(rptSource)
            ' The second source reuses the variable but creates a new object, leaving the
            ' dtRacuniLista source already in the collection untouched.
            rptSource = New ReportDataSource
            rptSource.Name = "dtPostavke"
            rptSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rptSource)
            Dim arg As New System.Collections.Generic.List(Of ReportParameter)
            Dim sCompanyTitle As String = ""
            Dim sCompanyName As String = ""
            Dim sCompanyData1 As String = ""
            Dim sCompanyData2 As String = ""
            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2
            Dim sBuyerDetail As String = ""
            sBuyerDetail = CreateCompanyDetailPrint(False, New BASE_Company(oFilter.CompanyID, ""), Nothing, False)
            arg.Add(New ReportParameter("BUYER", sBuyerDetail, True))
            arg.Add(New ReportParameter("COMPANY", sCompanyName, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            arg.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            arg.Add(New ReportParameter("FILTER", sFilter, True))
            ' IBAN is read from the same global COMPANY object that supplies the COMPANY
            ' parameter, not from the filtered company in oFilter.
            arg.Add(New ReportParameter("IBAN", G_Postavke_DB.COMPANY.ACCOUNT_NUMBER, True))
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                arg.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            myReport.SetParameters(arg)
            Return True
        Catch ex As Exception
            ' Errors from any step above end here, including the buyer lookup, a missing embedded
            ' resource and undeclared parameter names; the message is shown and False is returned.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


End Class

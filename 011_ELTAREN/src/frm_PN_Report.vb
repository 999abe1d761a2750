' Fills a caller-supplied LocalReport for printing travel orders: each public function picks an
' embedded RDLC template, binds named data sources and sets parameters. The three list functions
' bind a caller DataTable as "dtPN" plus the shared settings table as "dtPostavke", and add
' company header lines, the filter text and a header colour. The two single-order functions take a
' PN_PutniNalog and bind its advances and costs, then build parameters from the company, contact
' and vehicle objects created from the order's IDs. Each function needs the template assigned
' before SetParameters, because the parameters are checked against that template. On any exception
' each one shows the message and returns False, and the report may be left half configured.
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json

Public Class frm_PN_Report

#Region " Private "

    ''' <summary>
    ''' Any failure switching the viewer to print layout is ignored, so the form still opens in the
    ''' viewer's default layout.
    ''' </summary>
    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.rptViewer.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Catch ex As Exception

        End Try

    End Sub


#End Region

    ''' <summary>
    ''' Escape closes the form. Every other key is handed on to ShowPrecaci unchanged.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then

            Me.Close()

        Else

            ShowPrecaci(e)

        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Builds the travel order list report from rows the caller already filtered. sFilter is only
    ''' printed as the FILTER parameter and does not filter anything here.
    ''' </summary>
    Public Function PN_ISPIS_PutniNaloziLista(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean
        Try
            Dim sPredlozak As String = "ELTAREN.rpt_PN_ListaPutnihNaloga.rdlc"

            myReport.ReportEmbeddedResource = sPredlozak
            Dim datasource As ReportDataSource = New ReportDataSource()
            datasource.Name = "dtPN"
            ' The table is wrapped in a DataView, so rows in the deleted state are left out of the
            ' report.
            Dim dv As DataView = New DataView(dtResult)
            datasource.Value = dv
            ' The same LocalReport may be reused across calls, so clearing first keeps sources
            ' from an earlier template out of the collection. The names "dtPN" and "dtPostavke"
            ' must match the dataset names inside the RDLC.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource()
            datasource.Name = "dtPostavke"
            datasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(datasource)

            Dim parameters As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String


            Dim sBILL As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            ' The third constructor argument marks each parameter as visible. The names must exist
            ' in the template, or SetParameters throws and the function returns False.
            parameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            parameters.Add(New ReportParameter("FILTER", sFilter, True))
            parameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            ' A stored value of 0 means no header colour is set, and
            ' ColorTranslator.ToHtml(Color.Gainsboro) yields "Gainsboro". Any other value is read
            ' as a packed ARGB integer: -16776961 (0xFF0000FF) gives "#0000FF". ToHtml drops the
            ' alpha byte.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' The template is assigned above first, because SetParameters validates these names
            ' and values against the template's parameter definitions.
            myReport.SetParameters(parameters)

            Return True

        Catch ex As Exception
            ' Errors are reported to the user here rather than thrown. Callers must check the
            ' Boolean and skip showing the report when it is False.
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Identical bindings and parameters to PN_ISPIS_PutniNaloziLista, with only the embedded
    ''' template different. A change to the parameter set has to be repeated in all three list
    ''' functions and their templates.
    ''' </summary>
    Public Function PN_ISPIS_LokoVoznjeLista(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean
        Try
            Dim sPredlozak As String = "ELTAREN.rpt_PN_ListaLokovoznji.rdlc"

            myReport.ReportEmbeddedResource = sPredlozak
            Dim datasource As ReportDataSource = New ReportDataSource()
            datasource.Name = "dtPN"
            Dim dv As DataView = New DataView(dtResult)
            datasource.Value = dv
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource()
            datasource.Name = "dtPostavke"
            datasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(datasource)

            Dim parameters As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String


            Dim sBILL As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            parameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            parameters.Add(New ReportParameter("FILTER", sFilter, True))
            parameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(parameters)

            Return True

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Detail variant of the local drive list, bound the same way as the other two list functions.
    ''' The template receives the caller's table as "dtPN" and decides how much of each row to show.
    ''' </summary>
    Public Function PN_ISPIS_LokoVoznjeListaDetail(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String) As Boolean
        Try
            Dim sPredlozak As String = "ELTAREN.rpt_PN_ListaLokovoznjiDetail.rdlc"

            myReport.ReportEmbeddedResource = sPredlozak
            Dim datasource As ReportDataSource = New ReportDataSource()
            datasource.Name = "dtPN"
            Dim dv As DataView = New DataView(dtResult)
            datasource.Value = dv
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource()
            datasource.Name = "dtPostavke"
            datasource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(datasource)

            Dim parameters As New List(Of ReportParameter)
            Dim sCOMPANY As String
            Dim sCOMPANY_DATA_B1 As String
            Dim sCOMPANY_DATA_B2 As String


            Dim sBILL As String = ""

            sCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            sCOMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCOMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            parameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            parameters.Add(New ReportParameter("FILTER", sFilter, True))
            parameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(parameters)

            Return True

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Single travel order. Its advances and the settings table are the data sources (a local drive's also
    ''' its costs and their total), and everything else goes in as parameters.
    ''' </summary>
    Public Function PN_ISPIS_PutniNalog(ByRef myReport As LocalReport, oPN As PN_PutniNalog) As Boolean
        Try
            Dim sPredlozak As String = ""
            sPredlozak = "ELTAREN.rpt_PN_PutniNalog.rdlc"


            myReport.ReportEmbeddedResource = sPredlozak
            ' DisplayName becomes the default file name when the report is exported, so slashes in
            ' the order label are replaced first. For example, label "7/15" gives
            ' "PutniNalog_7_15", which is then passed through RemoveFileIlegalCharacters. A
            ' Nothing label throws here and ends in the catch block.
            myReport.DisplayName = "PutniNalog_" & oPN.LABELA.Replace("/", "_")
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            If sPredlozak = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim rds As ReportDataSource

            ' Advances are bound even when the table is empty. The template then relies on
            ' PN_HAVE_AKONTACIJA, not on the row count, to decide what to show.
            myReport.DataSources.Clear()
            rds = New ReportDataSource

            rds.Name = "dtAkontacije"
            rds.Value = oPN.dtAkontacija

            myReport.DataSources.Add(rds)

            rds = New ReportDataSource

            rds.Name = "dtPostavke"
            rds.Value = G_Postavke_DB.DT_DATA


            myReport.DataSources.Add(rds)

            Dim parameters As New List(Of ReportParameter)

            ' A local drive's statement (its "Ispis obračuna") also gets its drives and their total.
            If oPN.TIP_ID = 3 Then
                ' Only this order type gets the costs data source. The template has to tolerate
                ' "dtTroskovi_PN" being absent for other types.
                myReport.DataSources.Add(New ReportDataSource With {.Name = "dtTroskovi_PN", .Value = oPN.dtTrosak})
                ' The total is the sum of PNT_TOTAL_IZNOS over all cost rows: 120.5 and 79.5 give
                ' 200, which is then formatted by DoubleToString. An empty table sums to 0. A
                ' DBNull cell makes CDbl throw, and the whole function returns False.
                parameters.Add(New ReportParameter("PN_TROSKOVI", DoubleToString(oPN.dtTrosak.AsEnumerable().Sum(Function(r) CDbl(r("PNT_TOTAL_IZNOS")))), True))
            End If

            ' The Boolean is implicitly converted to the string "True" or "False" for the
            ' String-valued ReportParameter constructor.
            If oPN.dtAkontacija.Rows.Count > 0 Then
                parameters.Add(New ReportParameter("PN_HAVE_AKONTACIJA", True, True))
            Else
                parameters.Add(New ReportParameter("PN_HAVE_AKONTACIJA", False, True))
            End If


            ' Company, employee and vehicle details come from these objects, built from the
            ' order's stored IDs, not from fields on the order itself.
            Dim oCompany As New BASE_Company(oPN.COMPANY_ID, "")
            Dim oContact As New BASE_Contact(oPN.CONTACT_ID)
            Dim oVozilo As New RES_Resource(oPN.VOZILO_ID)

            parameters.Add(New ReportParameter("FIRMA_NAZIV", oCompany.CompanyName, True))
            parameters.Add(New ReportParameter("FIRMA_OIB", oCompany.OIB, True))
            parameters.Add(New ReportParameter("FIRMA_ADRESA", oCompany.ADDRES_STREET, True))
            parameters.Add(New ReportParameter("FIRMA_MJESTO", oCompany.ADDRESS_CITY, True))

            ' First and family name are joined with one space, so when both are empty the
            ' parameter is a single space.
            parameters.Add(New ReportParameter("PN_DJELATNIK", oContact.FIRST_NAME & " " & oContact.FamilyName, True))
            parameters.Add(New ReportParameter("PN_DJELATNIK_RADNO_MJESTO", oContact.Department, True))
            parameters.Add(New ReportParameter("PN_DJELATNIK_ZVANJE", oContact.PersonRole, True))

            parameters.Add(New ReportParameter("PN_BROJ", oPN.LABELA, True))

            parameters.Add(New ReportParameter("PN_DATUM_PUTOVANJA", Mod_Main.DateToString(oPN.DATE_PUTNI_NALOG, False), True))
            parameters.Add(New ReportParameter("PN_ZADACA_PUTOVANJA", oPN.ZADATAK, True))
            parameters.Add(New ReportParameter("PN_TRAJANJE_PUTOVANJA", oPN.DURATION, True))

            parameters.Add(New ReportParameter("PN_MJESTO_PUTOVANJA", oPN.ODREDISTE, True))

            ' The vehicle's IsPrivate flag picks the printed wording: a private car for True, an
            ' official car otherwise.
            If oVozilo.IsPrivate = True Then
                parameters.Add(New ReportParameter("PN_VLASNISTVO_AUTOMOBILA", "OSOBNOG AUTOMOBILA", True))
            Else
                parameters.Add(New ReportParameter("PN_VLASNISTVO_AUTOMOBILA", "SLUŽBENOG AUTOMOBILA", True))
            End If

            parameters.Add(New ReportParameter("PN_AUTOMOBIL", oPN.VOZILO, True))

            parameters.Add(New ReportParameter("PN_TROSAK_TERETI", oPN.TROSAK_TERETI, True))
            parameters.Add(New ReportParameter("PN_DANA_ZA_IZVJESCE", G_Postavke_PN.IZVJESTAJ_DANA, True))

            ' DATUM_ISPISA is the moment of printing, formatted like the travel date.
            ' SHOW_DATE_ISPIS comes from local settings, so it can differ per machine.
            parameters.Add(New ReportParameter("DATUM_ISPISA", Mod_Main.DateToString(Now, False), True))

            parameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            myReport.SetParameters(parameters)
            Return True

        Catch ex As Exception

            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Travel expense statement for one order. Unlike PN_ISPIS_PutniNalog, it binds the costs table
    ''' for every order type and passes no computed PN_TROSKOVI total, so any sum is left to the
    ''' template. It adds the report text, note flag, payout date and description.
    ''' </summary>
    Public Function PN_ISPIS_PutniRacun(ByRef myReport As LocalReport, oPN As PN_PutniNalog) As Boolean
        Try
            Dim sPredlozak As String = ""
            sPredlozak = "ELTAREN.rpt_PN_PutniRacun.rdlc"


            myReport.ReportEmbeddedResource = sPredlozak
            myReport.DisplayName = "PutniRacun_" & oPN.LABELA.Replace("/", "_")
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            If sPredlozak = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim rds As ReportDataSource

            ' Three sources are bound in turn after clearing: advances, costs and settings. The
            ' order of Value and Name assignment on each source does not matter, since the source
            ' is only added after both are set.
            myReport.DataSources.Clear()
            rds = New ReportDataSource


            rds.Value = oPN.dtAkontacija
            rds.Name = "dtAkontacije"
            myReport.DataSources.Add(rds)

            rds = New ReportDataSource

            rds.Name = "dtTroskovi_PN"
            rds.Value = oPN.dtTrosak

            myReport.DataSources.Add(rds)

            rds = New ReportDataSource

            rds.Name = "dtPostavke"
            rds.Value = G_Postavke_DB.DT_DATA


            myReport.DataSources.Add(rds)

            Dim parameters As New List(Of ReportParameter)

            If oPN.dtAkontacija.Rows.Count > 0 Then
                parameters.Add(New ReportParameter("PN_HAVE_AKONTACIJA", True, True))
            Else
                parameters.Add(New ReportParameter("PN_HAVE_AKONTACIJA", False, True))
            End If


            Dim oCompany As New BASE_Company(oPN.COMPANY_ID, "")
            Dim oContact As New BASE_Contact(oPN.CONTACT_ID)
            Dim oVozilo As New RES_Resource(oPN.VOZILO_ID)

            parameters.Add(New ReportParameter("FIRMA_NAZIV", oCompany.CompanyName, True))
            parameters.Add(New ReportParameter("FIRMA_OIB", oCompany.OIB, True))
            parameters.Add(New ReportParameter("FIRMA_ADRESA", oCompany.ADDRES_STREET, True))
            parameters.Add(New ReportParameter("FIRMA_MJESTO", oCompany.ADDRESS_CITY, True))

            parameters.Add(New ReportParameter("PN_DJELATNIK", oContact.FIRST_NAME & " " & oContact.FamilyName, True))
            parameters.Add(New ReportParameter("PN_DJELATNIK_RADNO_MJESTO", oContact.Department, True))
            parameters.Add(New ReportParameter("PN_DJELATNIK_ZVANJE", oContact.PersonRole, True))

            parameters.Add(New ReportParameter("PN_BROJ", oPN.LABELA, True))

            parameters.Add(New ReportParameter("PN_DATUM_PUTOVANJA", Mod_Main.DateToString(oPN.DATE_PUTNI_NALOG, False), True))
            parameters.Add(New ReportParameter("PN_ZADACA_PUTOVANJA", oPN.ZADATAK, True))
            parameters.Add(New ReportParameter("PN_TRAJANJE_PUTOVANJA", oPN.DURATION, True))

            parameters.Add(New ReportParameter("PN_MJESTO_PUTOVANJA", oPN.ODREDISTE, True))
            ' The order's report text is passed under the name PN_ISVJESTAJ. That name has to
            ' match the template's parameter exactly as spelled.
            parameters.Add(New ReportParameter("PN_ISVJESTAJ", oPN.IZVJESTAJ, True))

            If oVozilo.IsPrivate = True Then
                parameters.Add(New ReportParameter("PN_VLASNISTVO_AUTOMOBILA", "OSOBNOG AUTOMOBILA", True))
            Else
                parameters.Add(New ReportParameter("PN_VLASNISTVO_AUTOMOBILA", "SLUŽBENOG AUTOMOBILA", True))
            End If

            parameters.Add(New ReportParameter("PN_AUTOMOBIL", oPN.VOZILO, True))

            parameters.Add(New ReportParameter("PN_TROSAK_TERETI", oPN.TROSAK_TERETI, True))
            parameters.Add(New ReportParameter("PN_DANA_ZA_IZVJESCE", G_Postavke_PN.IZVJESTAJ_DANA, True))

            parameters.Add(New ReportParameter("DATUM_ISPISA", Mod_Main.DateToString(Now, False), True))

            parameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))

            ' The note setting is sent as 1 or 0 rather than True or False, so the template has to
            ' compare against the strings "1" and "0".
            If G_Postavke_PN.ISPIS_NAPOMENA Then
                parameters.Add(New ReportParameter("ISPIS_NAPOMENA", 1, True))
            Else
                parameters.Add(New ReportParameter("ISPIS_NAPOMENA", 0, True))
            End If

            ' The payout date is formatted with the same DateToString call and flag as the travel
            ' date, so both dates print in one format.
            parameters.Add(New ReportParameter("PN_DATE_ISPLATA", Mod_Main.DateToString(oPN.PN_DATE_ISPLATA, False), True))
            parameters.Add(New ReportParameter("PN_DESCRIPTION", oPN.PN_DESCRIPTION, True))

            myReport.SetParameters(parameters)
            Return True

        Catch ex As Exception

            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function


    Private Sub rptViewer_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles rptViewer.RenderingComplete

    End Sub

End Class

' Prepares a ReportViewer LocalReport for printing margin VAT forms, machine labels and record
' listings. Each method points the report at an RDLC template, then replaces the report's data
' sources with the single DataTable passed in, under the dataset name that template expects. It
' then sets header parameters taken from the global settings objects G_Postavke_DB and
' G_Postavke_LOCAL. The caller supplies the LocalReport and renders it afterwards. The Boolean
' functions return True only once SetParameters has succeeded; on any exception they show a
' message box and return False instead of throwing. The order is template first, then data source,
' then parameters, because SetParameters checks names against the template already assigned.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports System.Drawing
Imports System.Drawing.Imaging
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_DB
Imports System.ComponentModel

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds dtUlaz as dataset "dtMARZA_UI" of the MU margin VAT template and sets the filter,
    ''' company header, logo and header-colour parameters, returning False after showing the error
    ''' if any step throws.
    ''' </summary>
    Public Function MARZA_PDV_MU(ByRef myReport As LocalReport, dtUlaz As DataTable, sFilter As String) As Boolean
        Try

            Dim ReportPath As String = "ELTAREN.rpt_MARZA_PDV_MU.rdlc"

            myReport.ReportEmbeddedResource = ReportPath

            If ReportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Clearing first drops any data source left by a report previously prepared on the
            ' same LocalReport, so only "dtMARZA_UI" is bound; that name must match the dataset
            ' declared in the template.
            myReport.DataSources.Clear()

            Dim datasourceUI As New ReportDataSource
            datasourceUI.Name = "dtMARZA_UI"
            datasourceUI.Value = dtUlaz
            myReport.DataSources.Add(datasourceUI)

            Dim listOfParameters As New List(Of ReportParameter)()

            ' DisplayName serves as the default file name when the viewer exports, so characters
            ' not allowed in file names are removed through RemoveFileIlegalCharacters.
            myReport.DisplayName = "Obrazac_PDV_MU"
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' The third argument marks the parameter as visible; the value is plain text, so
            ' sFilter is printed exactly as the caller formatted it.
            listOfParameters.Add(New ReportParameter("FILTER", sFilter, True))

            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            listOfParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData_B1, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData_B2, True))

            ' The logo is sent as a Base64 string because report parameters carry text. It is sent
            ' empty when no logo is stored or logo printing is switched off, and the template then
            ' shows no image. A 3-byte image becomes 4 Base64 characters.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64 As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", base64, True))
            End If

            ' Zero means no header colour is configured, so Gainsboro is used. Any other value is
            ' read as a packed ARGB integer, so &HFF336699 gives R=&H33, G=&H66, B=&H99, and
            ' ToHtml yields "#336699" without the alpha byte.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' The template must already be assigned here; any parameter name it does not declare
            ' raises an exception, which the handler below turns into a message and a False
            ' result.
            myReport.SetParameters(listOfParameters)

            Return True

        Catch ex As Exception

            ' Shows the inner exception's message when there is one, otherwise the outer message,
            ' then returns False so the caller can skip rendering.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Follows the same steps as MARZA_PDV_MU but with the MI template and display name. It binds
    ''' the table under the same dataset name "dtMARZA_UI", so the MI template must declare a
    ''' dataset of that name.
    ''' </summary>
    Public Function MARZA_PDV_MI(ByRef myReport As LocalReport, dtUlaz As DataTable, sFilter As String) As Boolean
        Try

            Dim ReportPath As String = "ELTAREN.rpt_MARZA_PDV_MI.rdlc"

            myReport.ReportEmbeddedResource = ReportPath

            If ReportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            myReport.DataSources.Clear()

            Dim datasourceUI As New ReportDataSource
            datasourceUI.Name = "dtMARZA_UI"
            datasourceUI.Value = dtUlaz
            myReport.DataSources.Add(datasourceUI)

            Dim listOfParameters As New List(Of ReportParameter)()

            myReport.DisplayName = "Obrazac_PDV_MI"
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            listOfParameters.Add(New ReportParameter("FILTER", sFilter, True))

            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCompanyData_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyData_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            listOfParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData_B1, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData_B2, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64 As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", base64, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(listOfParameters)

            Return True

        Catch ex As Exception

            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Prepares machine labels. Unlike the other methods it returns nothing, so a failure shows
    ''' only in the message box and the caller cannot detect it.
    ''' </summary>
    Public Sub Print_STROJEVI_ETIKETE(ByRef myReport As LocalReport, dtRes As DataTable)

        Try

            ' An empty local setting selects the embedded default label template; otherwise the
            ' setting is used as the path of an RDLC file on disk.
            Dim ReportPath As String = G_Postavke_LOCAL.TEMP_ETIKETA_STROJEVI_PATH

            If ReportPath = "" Then
                ReportPath = "ELTAREN.rpt_STROJ_ETIKETE_3_8.rdlc"
                myReport.ReportEmbeddedResource = ReportPath
            Else
                ' For a file template the viewer is switched to local processing and the embedded
                ' resource name is blanked, so only the file path names the template. External
                ' images are also enabled for that file-based case.
                rptViewer.ProcessingMode = ProcessingMode.Local
                myReport.ReportEmbeddedResource = ""
                rptViewer.LocalReport.ReportPath = ReportPath
                myReport.ReportPath = ReportPath
                rptViewer.LocalReport.EnableExternalImages = True
            End If

            Dim datasourceUI As New ReportDataSource
            datasourceUI.Name = "dtETIKETE"
            datasourceUI.Value = dtRes

            ' Only the "dtETIKETE" data source and the COMPANY parameter are supplied, so any
            ' other parameter a custom file template declares needs a default value to render.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasourceUI)

            Dim listOfParameters As New List(Of ReportParameter)()

            myReport.DisplayName = "ETIKETE"
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            Dim sCompany As String = G_Postavke_DB.COMPANY.CompanyName
            listOfParameters.Add(New ReportParameter("COMPANY", sCompany, True))

            myReport.SetParameters(listOfParameters)

        Catch ex As Exception
            ' The caption is looked up through mod_Language.SetControlStatic instead of being
            ' fixed text, and only ex.Message is shown, never the inner exception.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


    ''' <summary>
    ''' Builds a records listing with a template chosen by the company's OIB. In addition to the
    ''' common header parameters it sets TITLE and SHOW_DATE_ISPIS.
    ''' </summary>
    Public Function EVIDENCIJE_ISPIS(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String, sTitle As String) As Boolean
        Try

            Dim ReportPath As String

            ' These two OIB values select the alternate records template; every other value,
            ' including an empty OIB, gets the standard template.
            If G_Postavke_DB.COMPANY.OIB = "12345678901" Or G_Postavke_DB.COMPANY.OIB = "10987654321" Then
                ReportPath = "ELTAREN.rptEvidencijeValrolia.rdlc"
            Else
                ReportPath = "ELTAREN.rptEvidencije.rdlc"
            End If

            myReport.ReportEmbeddedResource = ReportPath
            ' External images are enabled on the viewer's own LocalReport, the one the form
            ' displays.
            rptViewer.LocalReport.EnableExternalImages = True


            Dim datasourceUI As New ReportDataSource
            ' All four records methods bind their table under "dtList", so each of their templates
            ' must declare a dataset with that name.
            datasourceUI.Name = "dtList"
            datasourceUI.Value = dtResult

            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasourceUI)

            Dim listOfParameters As New List(Of ReportParameter)()
            Dim sCompany As String
            Dim sCompanyData_B1 As String
            Dim sCompanyData_B2 As String
            Dim sCaption As String = ""

            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listOfParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData_B1, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData_B2, True))

            listOfParameters.Add(New ReportParameter("FILTER", sFilter, True))

            ' Same header-colour rule as the margin forms: zero gives Gainsboro, any other value
            ' gives the HTML colour of that ARGB integer.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Same logo rule as the margin forms: an empty string when no logo is stored or logo
            ' printing is off, otherwise the image bytes as Base64.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64 As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", base64, True))
            End If

            ' sTitle is printed as the report heading text the caller chose, so one template
            ' serves several record kinds.
            listOfParameters.Add(New ReportParameter("TITLE", sTitle, True))
            ' This value comes from the local settings, while the other parameters come from the
            ' database settings object G_Postavke_DB.
            listOfParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            myReport.SetParameters(listOfParameters)

            ' Reached only if every step above succeeded, which tells the caller the report is
            ' ready to render.
            Return True

        Catch ex As Exception

            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Same steps and parameters as EVIDENCIJE_ISPIS, but it always uses the E4 template, whatever
    ''' the company's OIB.
    ''' </summary>
    Public Function EVIDENCIJE_ISPIS_E4(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String, sTitle As String) As Boolean
        Try
            Dim ReportPath As String = "ELTAREN.rptEvidencije_E4.rdlc"

            myReport.ReportEmbeddedResource = ReportPath
            rptViewer.LocalReport.EnableExternalImages = True


            Dim datasourceUI As New ReportDataSource
            datasourceUI.Name = "dtList"
            datasourceUI.Value = dtResult

            ' Clearing first keeps data sources from a previously prepared report from staying
            ' bound alongside "dtList".
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasourceUI)

            Dim listOfParameters As New List(Of ReportParameter)()
            Dim sCompany As String
            Dim sCompanyData_B1 As String
            Dim sCompanyData_B2 As String
            Dim sCaption As String = ""

            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listOfParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData_B1, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData_B2, True))

            listOfParameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64 As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", base64, True))
            End If

            listOfParameters.Add(New ReportParameter("TITLE", sTitle, True))
            listOfParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            ' As in the other records methods, an exception here ends in the message box and a
            ' False result, not in a partly prepared report reported as ready.
            myReport.SetParameters(listOfParameters)

            Return True

        Catch ex As Exception

            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Same steps and parameters as EVIDENCIJE_ISPIS, but it always uses the E3 template, whatever
    ''' the company's OIB.
    ''' </summary>
    Public Function EVIDENCIJE_ISPIS_E3(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String, sTitle As String) As Boolean
        Try
            Dim ReportPath As String = "ELTAREN.rptEvidencije_E3.rdlc"

            myReport.ReportEmbeddedResource = ReportPath
            rptViewer.LocalReport.EnableExternalImages = True


            Dim datasourceUI As New ReportDataSource
            datasourceUI.Name = "dtList"
            datasourceUI.Value = dtResult

            ' Leaves "dtList" as the only data source the E3 template sees.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasourceUI)

            Dim listOfParameters As New List(Of ReportParameter)()
            Dim sCompany As String
            Dim sCompanyData_B1 As String
            Dim sCompanyData_B2 As String
            Dim sCaption As String = ""

            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listOfParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData_B1, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData_B2, True))

            listOfParameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64 As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", base64, True))
            End If

            listOfParameters.Add(New ReportParameter("TITLE", sTitle, True))
            listOfParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            myReport.SetParameters(listOfParameters)

            Return True

        Catch ex As Exception

            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Same steps and parameters as EVIDENCIJE_ISPIS, but it always uses the E5 template, whatever
    ''' the company's OIB.
    ''' </summary>
    Public Function EVIDENCIJE_ISPIS_E5(ByRef myReport As LocalReport, dtResult As DataTable, sFilter As String, sTitle As String) As Boolean
        Try
            Dim ReportPath As String = "ELTAREN.rptEvidencije_E5.rdlc"

            myReport.ReportEmbeddedResource = ReportPath
            rptViewer.LocalReport.EnableExternalImages = True


            Dim datasourceUI As New ReportDataSource
            datasourceUI.Name = "dtList"
            datasourceUI.Value = dtResult

            ' Leaves "dtList" as the only data source the E5 template sees.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasourceUI)

            Dim listOfParameters As New List(Of ReportParameter)()
            Dim sCompany As String
            Dim sCompanyData_B1 As String
            Dim sCompanyData_B2 As String
            Dim sCaption As String = ""

            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData_B1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData_B2 = G_Postavke_DB.COMPANY_DATA_B2

            listOfParameters.Add(New ReportParameter("COMPANY", sCompany, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData_B1, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData_B2, True))

            listOfParameters.Add(New ReportParameter("FILTER", sFilter, True))

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64 As String = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", base64, True))
            End If

            listOfParameters.Add(New ReportParameter("TITLE", sTitle, True))
            listOfParameters.Add(New ReportParameter("SHOW_DATE_ISPIS", G_Postavke_LOCAL.SHOW_DATE_ISPIS, True))


            myReport.SetParameters(listOfParameters)

            Return True

        Catch ex As Exception

            ' Shows the inner exception's message when one exists, otherwise the outer message,
            ' and returns False so the caller can skip rendering.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try
    End Function

End Class

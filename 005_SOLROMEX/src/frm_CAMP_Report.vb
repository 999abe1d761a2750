' Prepares a ReportViewer local report for one campaign. Each ISPIS method points the passed
' LocalReport at an embedded RDLC resource, binds the campaign's dtItems table as the
' dtCampaignItem source, and sets company and campaign values as report parameters. Rendering is
' left to the caller after setup. GetReportHeader separately builds a multi-line company header
' string. Escape closes the form, and other keys go to ShowPrecaci.
Imports DRATATO
Imports ELTAREN
Imports Microsoft.Reporting.WinForms
Public Class frm_CAMP_Report
    ''' <summary>
    ''' Any error from changing the display mode is ignored, so the form still loads.
    ''' </summary>
    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            rptViewer.SetDisplayMode(DisplayMode.PrintLayout)
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form, and every other key is handed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        Else
            Call ELTAREN.mod_Functions.ShowPrecaci(e)
        End If
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Sets up the group status layout, and the caller's LocalReport is changed in place.
    ''' </summary>
    Public Sub ISPIS_Kampanja_Group_Single(ByRef myReport As LocalReport, ByVal oCampaign As CAMP_Campaign)
        Try
            Dim sReportPath As String
            sReportPath = "SOLROMEX.rpt_ISPIS_KampanjaGroupStatus.rdlc"
            myReport.ReportEmbeddedResource = sReportPath

            Dim item As New ReportDataSource
            item = New ReportDataSource()
            ' The name must match the dataset name defined in the RDLC, or the report finds no
            ' data.
            item.Name = "dtCampaignItem"
            item.Value = oCampaign.dtItems
            ' Clearing first stops an earlier campaign's table from staying bound when the same
            ' LocalReport is reused.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(item)

            Dim parameters As New List(Of ReportParameter)

            Dim NAME_Value As String = G_Postavke_DB.COMPANY.CompanyName
            Dim OIB_Value As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim JIB_Value As String = G_Postavke_DB.COMPANY_DATA_B2

            ' Each name must be declared in the RDLC, or SetParameters throws and only the catch
            ' message appears. True marks the parameter visible.
            parameters.Add(New ReportParameter("COMPANY", NAME_Value, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", OIB_Value, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", JIB_Value, True))
            parameters.Add(New ReportParameter("NAME", oCampaign.Campaign_Title, True))
            parameters.Add(New ReportParameter("KORISNIK_ODGOVORAN", oCampaign.UserAssigned, True))
            parameters.Add(New ReportParameter("NAPOMENA", oCampaign.Description, True))
            parameters.Add(New ReportParameter("START_DATE", DateToString(oCampaign.Date_Start, False), True))
            parameters.Add(New ReportParameter("END_DATE", DateToString(oCampaign.Date_End, False), True))

            myReport.DisplayName = "KAMPANJA_" & oCampaign.Campaign_Title
            ' DisplayName is the default file name on export, so a title such as Q1/Promo, which
            ' gives KAMPANJA_Q1/Promo, is passed through RemoveFileIlegalCharacters.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            myReport.SetParameters(parameters)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Matches the single-group setup except for the embedded totals layout, so any data source or
    ''' parameter change must be made in both methods.
    ''' </summary>
    Public Sub ISPIS_Kampanja_Group_TOTAL(ByRef myReport As LocalReport, ByVal oCampaign As CAMP_Campaign)
        Try
            Dim sReportPath As String
            sReportPath = "SOLROMEX.rpt_ISPIS_KampanjaGroupStatusTotal.rdlc"
            myReport.ReportEmbeddedResource = sReportPath

            Dim item As New ReportDataSource
            item = New ReportDataSource()
            item.Name = "dtCampaignItem"
            item.Value = oCampaign.dtItems
            myReport.DataSources.Clear()
            myReport.DataSources.Add(item)

            Dim parameters As New List(Of ReportParameter)

            Dim NAME_Value As String = G_Postavke_DB.COMPANY.CompanyName
            Dim OIB_Value As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim JIB_Value As String = G_Postavke_DB.COMPANY_DATA_B2

            parameters.Add(New ReportParameter("COMPANY", NAME_Value, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", OIB_Value, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", JIB_Value, True))
            parameters.Add(New ReportParameter("NAME", oCampaign.Campaign_Title, True))
            parameters.Add(New ReportParameter("KORISNIK_ODGOVORAN", oCampaign.UserAssigned, True))
            parameters.Add(New ReportParameter("NAPOMENA", oCampaign.Description, True))
            parameters.Add(New ReportParameter("START_DATE", DateToString(oCampaign.Date_Start, False), True))
            parameters.Add(New ReportParameter("END_DATE", DateToString(oCampaign.Date_End, False), True))

            myReport.DisplayName = "KAMPANJA_" & oCampaign.Campaign_Title
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            myReport.SetParameters(parameters)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' A non-empty COMPANY_DATA_B1 is returned as it is. Otherwise five lines are built from
    ''' COMPANY, and the result is an empty string when COMPANY is Nothing.
    ''' </summary>
    Public Function GetReportHeader() As String
        Dim HEADER As String = ""
        Try
            Dim oADRESA_Main As String = G_Postavke_DB.COMPANY_DATA_B1
            If oADRESA_Main <> "" Then
                HEADER = oADRESA_Main
            Else
                If G_Postavke_DB.COMPANY IsNot Nothing Then
                    HEADER = G_Postavke_DB.COMPANY.CompanyName & vbNewLine & G_Postavke_DB.COMPANY.ADDRES_STREET
                    ' Trim before each append drops a blank trailing line. With an empty street,
                    ' the name plus a newline trims to just the name before the postal code line
                    ' is added.
                    HEADER = HEADER.Trim & vbNewLine & G_Postavke_DB.COMPANY.ADDRES_POSTALCODE & " " & G_Postavke_DB.COMPANY.ADDRESS_CITY
                    HEADER = HEADER.Trim & vbNewLine & "OIB: " & G_Postavke_DB.COMPANY.OIB
                    HEADER = HEADER.Trim & vbNewLine & "Žiro rn.: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER
                End If
            End If
        Catch ex As Exception

        End Try
        Return HEADER
    End Function

    Private Sub rptViewer_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles rptViewer.RenderingComplete

    End Sub
End Class

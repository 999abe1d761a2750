' Prepares a LocalReport for two ELTAREN prints: each method points it at an embedded RDLC,
' replaces its data sources with the given table, and then sets the HEADER and FILTER parameters
' through SetHeaderFilter. The data source names given here must match the dataset names the RDLC
' files declare. Errors are shown to the user rather than thrown to the caller.
Imports Microsoft
Imports DRATATO

Partial Public Class frm_BASE_Report

    ''' <summary>
    ''' Both parameters are set in one call; a Nothing filter becomes empty text, so FILTER is never
    ''' null.
    ''' </summary>
    Private Sub SetHeaderFilter(ByVal myReport As Reporting.WinForms.LocalReport, ByVal sFilter As String)
        Dim oParams As New List(Of Reporting.WinForms.ReportParameter)()
        oParams.Add(New Reporting.WinForms.ReportParameter("HEADER", GetReportHeader(), True))
        oParams.Add(New Reporting.WinForms.ReportParameter("FILTER", If(sFilter, ""), True))
        myReport.SetParameters(oParams)
    End Sub

    ''' <summary>
    ''' Correspondence list (frm_EVIDENCIJE_Lista_KuDo print): the listed rows and the filter text.
    ''' </summary>
    Public Sub IspisKorespodencija(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sFilter As String)
        Try
            myReport.ReportEmbeddedResource = "ELTAREN.rpt_KorespodencijaLista.rdlc"
            myReport.DisplayName = "Korespodencija_Ispis"
            ' Clearing first keeps data sources from an earlier print on the same LocalReport from
            ' staying attached.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(New Reporting.WinForms.ReportDataSource With {.Name = "dsKorespodencija", .Value = oDT})
            SetHeaderFilter(myReport, sFilter)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reservations grouped by resource (frm_REZERVACIJE_NEW print), with the filter text; False when the table is
    ''' empty or the report fails.
    ''' </summary>
    Public Function RadniSati_Korisnik_Resurs(ByRef myReport As Reporting.WinForms.LocalReport, ByVal oDT As DataTable, ByVal sFilter As String) As Boolean
        Try
            ' A Nothing table and an empty table both stop before the report is touched, and the
            ' caller gets False.
            If oDT Is Nothing OrElse oDT.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            myReport.ReportEmbeddedResource = "ELTAREN.rpt_RadniSati_Korisnik_Resurs.rdlc"
            myReport.DisplayName = "Rezervacije_po_resursima"
            myReport.DataSources.Clear()
            ' Sorting by RESOURCE_NAZIV, when that column exists, brings the rows of one resource
            ' together; otherwise the table's own order is kept.
            Dim dv As New DataView(oDT)
            If oDT.Columns.Contains("RESOURCE_NAZIV") Then dv.Sort = "RESOURCE_NAZIV"
            myReport.DataSources.Add(New Reporting.WinForms.ReportDataSource With {.Name = "dsRezervacije", .Value = dv})
            SetHeaderFilter(myReport, sFilter)
            Return True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

End Class

Imports Microsoft.Reporting.WinForms

Partial Public Class frm_Report

    ''' <summary>
    ''' A work order printed on a user template (cls_Predlozak, an .rdlc file): data sources dtZaglavlje
    ''' (the order's header), dtSN_ARTIKLI (its items) and dtPostavke (company settings). The display
    ''' name, which becomes the PDF name, is the template's name and the order number.
    ''' </summary>
    Public Function SER_ISPIS_PredlozakServisniNalog(ByRef myReport As LocalReport, ByVal oSN As SER_Nalog, ByVal oPredlozak As cls_Predlozak) As Boolean
        Try
            If oPredlozak Is Nothing OrElse If(oPredlozak.PATH, "").Trim = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            rptViewer.ProcessingMode = ProcessingMode.Local
            myReport.ReportPath = oPredlozak.PATH
            myReport.ReportEmbeddedResource = ""
            myReport.EnableExternalImages = True
            myReport.DataSources.Clear()
            myReport.DataSources.Add(New ReportDataSource With {.Name = "dtZaglavlje", .Value = oSN.dtZaglavlje})
            myReport.DataSources.Add(New ReportDataSource With {.Name = "dtSN_ARTIKLI", .Value = oSN.dtArticals})
            myReport.DataSources.Add(New ReportDataSource With {.Name = "dtPostavke", .Value = G_Postavke_DB.DT_DATA})
            myReport.DisplayName = RemoveFileIlegalCharacters(oPredlozak.NAZIV & "_" & If(oSN.BROJNALOGA, "").Replace("/", "_"))
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class

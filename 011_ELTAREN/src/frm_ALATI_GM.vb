''' <summary>
''' Builds the attachment list for a group mail from the files already in lstAttachment, plus one
''' PDF report generated on the fly when the object id is positive. m_Type picks the report: 1
''' renders the open charges detail for a membership card, and 2 renders payment slips for a single
''' charge. Each report is exported to the temp folder, and its path is appended as the last entry
''' of the returned array.
''' </summary>
Public Class frm_ALATI_GM
    Inherits DRATATO.frm_ALATI_GroupMail

    Protected Overrides Function getAttachments(ByVal iOBJECT_ID As Integer, ByVal sOBJECT_NAME As String) As String()
        Dim iINDEX As Integer
        Dim sPath_Otvorena As String = ""
        Dim iTotalAttachments As Integer = lstAttachment.Items.Count

        ' If a report fails to build, sPath_Otvorena stays empty and the count is unchanged, so
        ' only the listed attachments are returned.
        If m_Type = 1 And iOBJECT_ID > 0 Then
            Dim oFilter As New DRATATO.BASE_FILTER
            oFilter.CLANSKA_ISKAZNICA_ID = iOBJECT_ID
            oFilter.CLANSKA_ISKAZNICA_IDENTIFICATION = sOBJECT_NAME
            oFilter.IS_OZ = True
            oFilter.OZ_INDEX = 0

            Dim oRepYear As New FIN_REPORT
            Dim dt As System.Data.DataTable

            Dim DAL_DB As New DAL_DB_ULAZI_IZLAZI(DRATATO.mod_Global.G_ConString)
            dt = DAL_DB.MEM_IZV_CLANOVI_ZADUZENJA_DETAIL(oFilter)
            oRepYear.DT_TIMPUT = dt
            oRepYear.FILTER_ISPIS = "-"
            oRepYear.REPORT_TITLE = "Otvorena zaduženja  - " & sOBJECT_NAME
            Dim rep As New Microsoft.Reporting.WinForms.LocalReport()
            Dim frm_report As New frm_Report
            If (frm_report.MEM_IZV_ZADUZENJA_DETALJNI(rep, oRepYear)) Then
                sPath_Otvorena = System.IO.Path.GetTempPath
                rep.DisplayName = rep.DisplayName & "_" & sOBJECT_NAME

                Dim baseReport As New DRATATO.BASE_PrintReport
                baseReport.PrintReport(rep, 0, sPath_Otvorena, "")
                ' The returned path is assembled here instead of being read back from PrintReport,
                ' so it relies on the exported file being named after DisplayName with a .PDF
                ' extension.
                sPath_Otvorena = sPath_Otvorena & rep.DisplayName & ".PDF"
                ' Every backslash is doubled, so a temp folder of C:\Temp\ becomes C:\\Temp\\.
                sPath_Otvorena = sPath_Otvorena.Replace("\", "\\")
                iTotalAttachments = iTotalAttachments + 1
            End If

        ElseIf m_Type = 2 And iOBJECT_ID > 0 Then
            Dim oFilter As New DRATATO.BASE_FILTER
            oFilter.ZADUZENJE_ID = iOBJECT_ID
            Dim dt As System.Data.DataTable
            Dim DAL_DB As New DAL_DB_CLANARINE(DRATATO.mod_Global.G_ConString)
            dt = DAL_DB.MEM_ZADUZENJA_UPLATNICE_GetFILTER(oFilter)

            Dim rep As New Microsoft.Reporting.WinForms.LocalReport()
            Dim frm_report As New frm_Report

            If (frm_report.FIN_ISPIS_Uplatnice(rep, dt, True)) Then
                sPath_Otvorena = System.IO.Path.GetTempPath
                rep.DisplayName = sOBJECT_NAME

                Dim print_report As New DRATATO.BASE_PrintReport
                print_report.PrintReport(rep, 0, sPath_Otvorena, "")
                sPath_Otvorena = sPath_Otvorena & rep.DisplayName & ".PDF"
                sPath_Otvorena = sPath_Otvorena.Replace("\", "\\")
                iTotalAttachments = iTotalAttachments + 1
            End If
        End If

        ' The array has one slot more than the listed items only when a report was made: two
        ' listed files plus a report give arr(2), which has three slots.
        Dim arr(iTotalAttachments - 1) As String

        Try
            For iINDEX = 0 To lstAttachment.Items.Count - 1
                arr(iINDEX) = lstAttachment.Items(iINDEX).ToString
            Next
            ' After the For loop, iINDEX equals Items.Count, so the report lands in the last slot.
            ' With an empty list the loop never runs and the report goes into index 0.
            If sPath_Otvorena <> "" Then

                arr(iINDEX) = sPath_Otvorena
            End If

        Catch ex As Exception

        End Try

        Return arr
    End Function
End Class

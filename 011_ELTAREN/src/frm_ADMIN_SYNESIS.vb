''' <summary>
''' Export of incoming invoices for the Synesis accounting program: the folder of accounting files
''' (G_Postavke_LOCAL), "Pregled" shows XX_EXPORT_ULAZNI_SYNESIS of the period, "Izvoz" writes it as a
''' ';'-separated file into the folder. Nothing outside this computer is contacted.
''' </summary>
Public Class frm_ADMIN_SYNESIS
    Inherits frm_ADMIN_SettingsBase

    Private m_dtExport As DataTable

    Public Sub New()
        MyBase.New("Izvoz - Synesis")
        AddField(Function() G_Postavke_LOCAL, "KNJIGOVODSTVO_FILE_PATH", "Mapa datoteka za knjigovodstvo", Nothing, True)
        AddDateRange()
        AddGrid()
        AddAction("Izvoz", AddressOf btnExport_Click)
        AddAction("Pregled", AddressOf btnFind_Click)
        FinishLayout()
    End Sub

    Public Sub btnFind_Click(sender As Object, e As EventArgs)
        Try
            Dim oFilter As BASE_FILTER = DateFilter()
            If oFilter Is Nothing Then Exit Sub
            m_dtExport = New DAL_DB_FINANCE(G_ConString).EXPORT_ULAZNI_SYNESIS(oFilter)
            ShowResult(m_dtExport)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs)
        Try
            ExportTable(m_dtExport, "SYNESIS_URA_" & dtpFrom.Value.ToString("yyyyMMdd") & "_" & dtpTo.Value.ToString("yyyyMMdd") & ".csv")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

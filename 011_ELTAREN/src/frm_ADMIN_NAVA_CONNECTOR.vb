''' <summary>
''' NAVA connector: the connection string of the NAVA import database (G_Postavke_LOCAL.EXTERN_NAVA) and the
''' folder of accounting files; "Pregled" shows the documents of the period prepared for NAVA
''' (EXPORT_GET_DATA_NAVA, own database), "Izvoz" writes them as a ';'-separated file. Spremi refuses a
''' connection string that cannot be read. The NAVA database itself is not contacted here.
''' </summary>
Public Class frm_ADMIN_NAVA_CONNECTOR
    Inherits frm_ADMIN_SettingsBase

    Private m_dtExport As DataTable

    Public Sub New()
        MyBase.New("NAVA - veza i izvoz")
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(l, "EXTERN_NAVA", "Veza na bazu NAVA", Nothing, False, True)
        AddField(l, "KNJIGOVODSTVO_FILE_PATH", "Mapa datoteka za knjigovodstvo", Nothing, True)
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
            m_dtExport = New DAL_DB_FINANCE(G_ConString).EXPORT_GET_DATA_NAVA(oFilter)
            ShowResult(m_dtExport)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs)
        Try
            ExportTable(m_dtExport, "NAVA_" & dtpFrom.Value.ToString("yyyyMMdd") & "_" & dtpTo.Value.ToString("yyyyMMdd") & ".csv")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

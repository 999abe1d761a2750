''' <summary>
''' Delta Omega connector: the connection string of the Delta Omega import database
''' (G_Postavke_LOCAL.EXTERN_DELTA_OMEGA) and the folder of accounting files; "Pregled" shows the
''' specification of the chosen kind of documents of the period prepared for export (XX_EXPORT_DO_SPEC*:
''' bills, incoming invoices, issue notes, price changes, prescriptions; own database), "Izvoz" writes it
''' as a ';'-separated file. Spremi refuses a connection string that cannot be read. The Delta Omega database
''' itself is not contacted here.
''' </summary>
Public Class frm_ADMIN_OMEGA_CONNECTOR
    Inherits frm_ADMIN_SettingsBase

    Private m_dtExport As DataTable
    Friend WithEvents cmbKind As ComboBox

    Public Sub New()
        MyBase.New("Delta Omega - veza i izvoz")
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(l, "EXTERN_DELTA_OMEGA", "Veza na bazu Delta Omega", Nothing, False, True)
        AddField(l, "KNJIGOVODSTVO_FILE_PATH", "Mapa datoteka za knjigovodstvo", Nothing, True)
        AddDateRange()
        panFields.Controls.Add(New Label With {.Text = "Dokumenti:", .Location = New Point(10, m_Y + 3), .Size = New Size(250, 22)})
        cmbKind = New ComboBox With {.Name = "cmbKind", .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(264, m_Y), .Size = New Size(248, 24)}
        cmbKind.Items.AddRange(New Object() {"Računi", "Ulazni računi", "Izdatnice", "Zapisnici o promjeni cijena", "Recepti"})
        cmbKind.SelectedIndex = 0
        panFields.Controls.Add(cmbKind)
        m_Y += 30
        AddGrid()
        AddAction("Izvoz", AddressOf btnExport_Click)
        AddAction("Pregled", AddressOf btnFind_Click)
        FinishLayout()
    End Sub

    Public Sub btnFind_Click(sender As Object, e As EventArgs)
        Try
            Dim oFilter As BASE_FILTER = DateFilter()
            If oFilter Is Nothing Then Exit Sub
            Dim DL As New DAL_DB_FINANCE(G_ConString)
            Select Case cmbKind.SelectedIndex
                Case 1 : m_dtExport = DL.EXPORT_DO_SPEC_ULAZNI(oFilter)
                Case 2 : m_dtExport = DL.EXPORT_DO_SPEC_IZDATNICE(oFilter)
                Case 3 : m_dtExport = DL.EXPORT_DO_SPEC_ZPC(oFilter)
                Case 4 : m_dtExport = DL.EXPORT_DO_SPEC_RECEPTI(oFilter)
                Case Else : m_dtExport = DL.EXPORT_DO_SPEC(oFilter)
            End Select
            ShowResult(m_dtExport)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs)
        Try
            ExportTable(m_dtExport, "DELTA_OMEGA_" & cmbKind.SelectedIndex & "_" & dtpFrom.Value.ToString("yyyyMMdd") & "_" & dtpTo.Value.ToString("yyyyMMdd") & ".csv")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

Imports DRATATO

''' <summary>
''' Export of the bills of a report's filter: the export rows come from frm_BASE_DB_Get action 2
''' (EXPORT_BILL_By_Filter), are shown in the grid and saved to an Excel file. An empty result is
''' not exported. frm_EXPORT_RekapSklDoc does the same for warehouse documents (action 3).
''' </summary>
Public Class frm_EXPORT_RACUNI

    Protected m_Filter As BASE_FILTER
    Protected m_Action As Integer = 2
    Protected m_dtResult As DataTable

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bAutoExport As Boolean)
        InitializeComponent()
        m_Filter = If(oFilter, New BASE_FILTER)
    End Sub

    Private Sub frm_EXPORT_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
    End Sub

    ''' <summary>Runs the export action for m_Filter and shows its rows.</summary>
    Public Sub LoadData()
        Dim frm As New frm_BASE_DB_Get
        frm.SetAction(m_Action, m_Filter)
        frm.ShowDialog()
        If frm.isOK Then
            m_dtResult = frm.ResObj
            grdItems.DataSource = m_dtResult
            lblFilter.Text = "Od " & m_Filter.DateFrom.ToString("dd.MM.yyyy.") & " do " & m_Filter.DateTo.ToString("dd.MM.yyyy.") &
                "   Broj stavki: " & If(m_dtResult Is Nothing, 0, m_dtResult.Rows.Count).ToString
        Else
            MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        frm.Dispose()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
            MessageBox.Show("Nema podataka za izvoz!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Using dlg As New SaveFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx", .FileName = Text.Replace(" ", "_") & "_" & Now.ToString("dd_MM_yyyy") & ".xlsx"}
                If dlg.ShowDialog() = DialogResult.OK Then
                    Dim exp As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                    exp.Export(grdItems, dlg.FileName)
                    MessageBox.Show("Izvoz završen!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class

''' <summary>
''' Gantt chart of a project's tasks (PROJ_Project.GetProjectTasks): one row per task with a bar from its
''' planned start (PT_DATE_START) to its deadline (PT_DATE_END), the done part (PT_PERCENTAGE) filled darker,
''' today marked with a red line. Tasks without both dates are listed without a bar.
''' </summary>
Public Class frm_PROJ_ProjectGant

    Private m_Project As PROJ_Project
    ''' <summary>
    ''' m_Rows keeps every task row in table order, including tasks without dates, and row i is
    ''' drawn at HEAD_H + i * ROW_H.
    ''' </summary>
    Private m_Rows As New List(Of DataRow)
    ''' <summary>
    ''' m_Start is the first day shown, and m_End is one day past the last deadline, so the range is
    ''' [m_Start, m_End).
    ''' </summary>
    Private m_Start, m_End As Date
    Private Const ROW_H As Integer = 24, LABEL_W As Integer = 220, HEAD_H As Integer = 30

    Public Sub New(ByVal oProject As PROJ_Project)
        InitializeComponent()
        m_Project = oProject
        Me.Text = "Gantogram - " & oProject.Title
        Try
            oProject.GetProjectTasks()
            ' The extreme start values let the first task with both dates replace both bounds.
            m_Start = Date.MaxValue
            m_End = Date.MinValue
            For Each oRow As DataRow In oProject.dtTasks.Rows
                m_Rows.Add(oRow)
                If Not IsDBNull(oRow("PT_DATE_START")) AndAlso Not IsDBNull(oRow("PT_DATE_END")) Then
                    If CDate(oRow("PT_DATE_START")).Date < m_Start Then m_Start = CDate(oRow("PT_DATE_START")).Date
                    If CDate(oRow("PT_DATE_END")).Date > m_End Then m_End = CDate(oRow("PT_DATE_END")).Date
                End If
            Next
            ' If no task has both dates, m_Start stays at MaxValue and exceeds m_End, so the chart
            ' falls back to today alone.
            If m_Start > m_End Then m_Start = Now.Date : m_End = Now.Date
            ' This makes m_End exclusive so the last deadline day gets its own column; tasks from
            ' the 3rd to the 5th give 3 days.
            m_End = m_End.AddDays(1)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' The scroll size assumes 40 px per day; 3 days give 220 + 120 = 340 px wide, and the
        ' height leaves one spare row.
        panChart.AutoScrollMinSize = New Size(LABEL_W + 40 * CInt((m_End - m_Start).TotalDays), HEAD_H + ROW_H * (m_Rows.Count + 1))
    End Sub

    Private Sub panChart_Paint(sender As Object, e As PaintEventArgs) Handles panChart.Paint
        Dim g As Graphics = e.Graphics
        ' AutoScrollPosition is negative while scrolled, so this shifts all drawing with the
        ' scrollbars.
        g.TranslateTransform(panChart.AutoScrollPosition.X, panChart.AutoScrollPosition.Y)
        Dim iDays As Integer = Math.Max(1, CInt((m_End - m_Start).TotalDays))
        ' Days stretch to fill the width after the labels and a 10 px margin, but never shrink
        ' below 40 px; a 900 px client with 3 days gives (900 - 220 - 10) / 3 ≈ 223 px.
        Dim dDayW As Double = Math.Max(40, (panChart.ClientSize.Width - LABEL_W - 10) / iDays)
        For i As Integer = 0 To iDays - 1
            Dim x As Integer = LABEL_W + CInt(i * dDayW)
            g.DrawLine(Pens.Gainsboro, x, 0, x, HEAD_H + ROW_H * m_Rows.Count)
            g.DrawString(m_Start.AddDays(i).ToString("dd.MM."), Font, Brushes.Black, x + 2, 8)
        Next
        For i As Integer = 0 To m_Rows.Count - 1
            Dim oRow As DataRow = m_Rows(i)
            Dim y As Integer = HEAD_H + i * ROW_H
            g.DrawString(If(IsDBNull(oRow("PT_NAZIV")), "", CStr(oRow("PT_NAZIV"))), Font, Brushes.Black, New RectangleF(4, y + 4, LABEL_W - 8, ROW_H - 4))
            If IsDBNull(oRow("PT_DATE_START")) OrElse IsDBNull(oRow("PT_DATE_END")) Then Continue For
            ' The bar starts at the beginning of the start day and ends after the deadline day, so
            ' a one-day task is one column wide; with 40 px days and m_Start on the 3rd, a task
            ' from the 4th to the 5th spans 260 to 340.
            Dim x1 As Integer = LABEL_W + CInt((CDate(oRow("PT_DATE_START")).Date - m_Start).TotalDays * dDayW)
            Dim x2 As Integer = LABEL_W + CInt((CDate(oRow("PT_DATE_END")).Date.AddDays(1) - m_Start).TotalDays * dDayW)
            Dim iDone As Integer = If(IsDBNull(oRow("PT_PERCENTAGE")), 0, CInt(oRow("PT_PERCENTAGE")))
            g.FillRectangle(Brushes.LightSteelBlue, x1, y + 4, x2 - x1, ROW_H - 8)
            ' The done part is clamped to 0–100 %; 50 % of an 80 px bar fills 40 px.
            g.FillRectangle(Brushes.SteelBlue, x1, y + 4, CInt((x2 - x1) * Math.Min(100, Math.Max(0, iDone)) / 100), ROW_H - 8)
            g.DrawRectangle(Pens.Navy, x1, y + 4, x2 - x1, ROW_H - 8)
        Next
        If Now.Date >= m_Start AndAlso Now.Date < m_End Then
            ' Now includes the time of day, so at noon the line sits halfway across today's
            ' column.
            Dim xNow As Integer = LABEL_W + CInt((Now - m_Start).TotalDays * dDayW)
            g.DrawLine(Pens.Red, xNow, 0, xNow, HEAD_H + ROW_H * m_Rows.Count)
        End If
    End Sub

    Private Sub panChart_Resize(sender As Object, e As EventArgs) Handles panChart.Resize
        ' dDayW depends on the client width, so the chart must be redrawn after a resize.
        panChart.Invalidate()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class

' Shows the card's label text in lblText when the form opens, and prints that text into a 3 x 8
' grid of cells on a single A4 page. btnPrint first checks that the skipped places plus the copies
' fit on the sheet. It then opens a maximized preview of the document from CreatePrintDocument.
' That document's PrintPage handler rebuilds the text from the card and fills cells row by row,
' starting at index neSkip.
Imports System.Drawing.Printing

''' <summary>
''' Prints a membership card as labels on an A4 sheet of 3 x 8 labels (used where no card template is
''' set): member, company, membership type and card number with its validity, the chosen number of
''' labels starting after the skipped places, through a print preview.
''' </summary>
Public Class frm_MEM_CLANSKE_NALJEPNICE

    Private Const COLS As Integer = 3, ROWS As Integer = 8
    Private m_Card As MEM_MembershipCard

    Public Sub New(ByVal oCard As MEM_MembershipCard)
        InitializeComponent()
        m_Card = oCard
        lblText.Text = LabelText()
    End Sub

    Private Function LabelText() As String
        Dim lines As New List(Of String)
        ' The card number line is always kept, because "Br: " stays non-blank after Trim even when
        ' IDENTIFICATION is Nothing. Blank or Nothing name, company and type entries are dropped.
        For Each s As String In New String() {m_Card.ContactName, m_Card.CompanyName, m_Card.TYPE, "Br: " & m_Card.IDENTIFICATION}
            If If(s, "").Trim <> "" Then lines.Add(s.Trim)
        Next
        ' An unset Date equals Nothing, so no validity line is added for it.
        If m_Card.DATE_VALIDITY <> Nothing Then lines.Add("Vrijedi do: " & m_Card.DATE_VALIDITY.ToString("dd.MM.yyyy"))
        Return String.Join(vbNewLine, lines)
    End Function

    Public Function CreatePrintDocument() As PrintDocument
        Dim doc As New PrintDocument
        doc.DocumentName = Me.Text
        ' PaperSize is in hundredths of an inch, so this is 8.27 x 11.69 in. With zero margins the
        ' label grid spans the whole page.
        doc.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
        doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        AddHandler doc.PrintPage, AddressOf PrintPage
        Return doc
    End Function

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim w As Single = e.PageBounds.Width / COLS, h As Single = e.PageBounds.Height / ROWS
        Dim sText As String = LabelText()
        Using fnt As New Font("Arial", 9.0F)
            ' Cells are numbered left to right, then down. With skip 2 and copies 3, cells 2 to 4
            ' are filled, and cell 4 is column 1, row 1. The Min keeps the index below 24 even
            ' without the button check.
            For i As Integer = CInt(neSkip.Value) To Math.Min(COLS * ROWS, CInt(neSkip.Value + neCopies.Value)) - 1
                ' Each text box is inset 12 units on every side. With w = 827/3 ≈ 275.7, cell 4
                ' starts at x ≈ 287.7.
                e.Graphics.DrawString(sText, fnt, Brushes.Black, New RectangleF((i Mod COLS) * w + 12, (i \ COLS) * h + 12, w - 24, h - 24))
            Next
        End Using
        ' Everything fits on one sheet, so printing always stops after this page.
        e.HasMorePages = False
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If neSkip.Value + neCopies.Value > COLS * ROWS Then
            MessageBox.Show("Na list stane " & (COLS * ROWS).ToString & " naljepnica!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Using dlg As New PrintPreviewDialog
                dlg.Document = CreatePrintDocument()
                dlg.WindowState = FormWindowState.Maximized
                dlg.ShowDialog()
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

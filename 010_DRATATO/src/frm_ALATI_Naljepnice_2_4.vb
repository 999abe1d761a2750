' Prints address labels on sheets, or envelopes one to a page. LoadItemsToAdd turns picker rows
' into the four text columns of m_dtItems, taking the first non-blank value from several possible
' column names. CreatePrintDocument builds a PrintDocument whose BeginPrint resets m_PrintIndex.
' Each PrintPage event then takes rows from that index onward, filling an m_Cols x m_Rows grid of
' slots or drawing one envelope, until every row is printed. Derived forms only pass their layout
' to the protected constructor, and they may override btnAdd_Click to offer other sources.
Imports System.Drawing.Printing
''' <summary>
''' Address labels on A4 sheets, 2 x 4 labels a page (the 3 x 7 and 4 x 10 sheets and the
''' envelopes use the same form with their own layout). Recipients are added by btnAdd (a program
''' overrides it to offer its sources) through LoadItemsToAdd; the first labels of a used sheet
''' can be skipped; Print shows the pages in a preview from which they are printed.
''' </summary>
Public Class frm_ALATI_Naljepnice_2_4

    ''' <summary>
    ''' The label grid of each page: slots are numbered left to right, then top to bottom, from 0 to
    ''' m_Cols * m_Rows - 1.
    ''' </summary>
    Protected m_Cols As Integer = 2
    Protected m_Rows As Integer = 4
    Protected m_IsEnvelope As Boolean = False
    Protected m_dtItems As DataTable
    ''' <summary>
    ''' The index of the next row to print, carried from one PrintPage event to the next. BeginPrint
    ''' resets it to 0, so the preview and a later print from it each start at the first row.
    ''' </summary>
    Private m_PrintIndex As Integer

    Public Sub New()
        Me.New(2, 4, False, "Naljepnice 2 x 4")
    End Sub

    Protected Sub New(ByVal iCols As Integer, ByVal iRows As Integer, ByVal bEnvelope As Boolean, ByVal sTitle As String)
        InitializeComponent()
        m_Cols = iCols
        m_Rows = iRows
        m_IsEnvelope = bEnvelope
        Me.Text = sTitle
        ' Skipping used labels makes sense only on label sheets, so the control is hidden for
        ' envelopes.
        lblSkip.Visible = Not bEnvelope
        numSkip.Visible = Not bEnvelope
        m_dtItems = New DataTable
        m_dtItems.Columns.Add("NAZIV", GetType(String))
        m_dtItems.Columns.Add("NAZIV_2", GetType(String))
        m_dtItems.Columns.Add("ADRESA", GetType(String))
        m_dtItems.Columns.Add("MJESTO", GetType(String))
        grdItems.DataSource = m_dtItems
    End Sub

    ''' <summary>
    ''' Tries the keys in order and returns the first non-blank value, trimmed, or "" when none has
    ''' one. This lets rows from pickers with different column names feed the same label fields.
    ''' </summary>
    Private Shared Function FirstValue(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal ParamArray keys() As String) As String
        For Each sKey As String In keys
            Dim s As String = GetStringValue(oRow, sKey)
            If s IsNot Nothing AndAlso s.Trim <> "" Then Return s.Trim
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Adds one label for each row: iSource 1 companies, 2 contacts (person, then company),
    ''' 3 campaign contacts, 4 group members. bSecondName False (the small 4 x 10 labels) leaves out
    ''' the second name line (a contact's company).
    ''' </summary>
    Protected Sub LoadItemsToAdd(ByVal oRows As Infragistics.Win.UltraWinGrid.SelectedRowsCollection, ByVal iSource As Integer, Optional ByVal bSecondName As Boolean = True)
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In oRows
            Dim sName As String, sName2 As String
            If iSource = 1 Then
                sName = FirstValue(oRow, "CompanyName")
                sName2 = ""
            Else
                sName = FirstValue(oRow, "Kontakt", "ContactName", "CONTACT_NAME", "CompanyName", "NAZIV")
                sName2 = FirstValue(oRow, "CompanyName", "COMPANY_NAME")
                ' The second line is dropped when it repeats the first, e.g. a contact row whose
                ' Kontakt and CompanyName both hold company C prints C once.
                If sName2 = sName OrElse Not bSecondName Then sName2 = ""
            End If
            Dim sStreet As String = FirstValue(oRow, "ADDRES_STREET", "PRIMARY_ADDRESS_STREET", "ADDRESS_STREET", "ADRESA")
            ' Postal code and city are joined by a space, then trimmed, so a missing part leaves
            ' no stray space; only a postal code gives just that code.
            Dim sCity As String = (FirstValue(oRow, "ADDRES_POSTALCODE", "PRIMARY_ADDRESS_POSTALCODE", "ADDRESS_POSTALCODE") & " " &
                                   FirstValue(oRow, "ADDRESS_CITY", "PRIMARY_ADDRESS_CITY", "MJESTO")).Trim
            m_dtItems.Rows.Add(sName, sName2, sStreet, sCity)
        Next
        grdItems.DataSource = m_dtItems
        lblCount.Text = CStr(m_dtItems.Rows.Count)
    End Sub

    Protected Overridable Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frm_BASE_CompanyList(1, True, True)
        ' This base form offers companies, so source 1 is used; derived forms override the handler
        ' to offer their own lists.
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ROWS IsNot Nothing Then LoadItemsToAdd(frm.CHOSED_ROWS, 1)
        frm.Dispose()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        grdItems.ActiveRow.Delete(False)
        grdItems.DataSource = m_dtItems
        lblCount.Text = CStr(m_dtItems.Rows.Count)
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        m_dtItems.Rows.Clear()
        grdItems.DataSource = m_dtItems
        lblCount.Text = "0"
    End Sub

    ''' <summary>
    ''' The document that prints the labels (or one envelope a page).
    ''' </summary>
    Public Function CreatePrintDocument() As PrintDocument
        Dim doc As New PrintDocument
        doc.DocumentName = Me.Text
        If m_IsEnvelope Then
            ' PaperSize takes hundredths of an inch. With zero margins, the whole PageBounds is
            ' used as the drawing area.
            doc.DefaultPageSettings.PaperSize = New PaperSize("DL", 866, 433)
            doc.DefaultPageSettings.Landscape = False
        Else
            doc.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
        End If
        doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        ' Without this reset, a second run would start past the last row and print nothing.
        AddHandler doc.BeginPrint, Sub(s, ev) m_PrintIndex = 0
        AddHandler doc.PrintPage, AddressOf PrintPage
        Return doc
    End Function

    Private Function LabelText(ByVal oRow As DataRow) As String
        ' Empty fields are skipped, so a label has no blank lines; a company label without NAZIV_2
        ' prints three lines.
        Dim lines As New List(Of String)
        For Each sCol As String In New String() {"NAZIV", "NAZIV_2", "ADRESA", "MJESTO"}
            Dim s As String = GetStringValue(oRow, sCol)
            If s <> "" Then lines.Add(s)
        Next
        Return String.Join(vbNewLine, lines)
    End Function

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' The smaller font is used once there are four or more columns, where slots are narrowest.
        Using fnt As New Font("Arial", If(m_Cols >= 4, 8.0F, 10.0F))
            Dim page As Rectangle = e.PageBounds
            If m_IsEnvelope Then
                ' The sender block is drawn only when company settings are loaded; the recipient
                ' is drawn either way.
                If G_Postavke_DB IsNot Nothing AndAlso G_Postavke_DB.COMPANY IsNot Nothing Then
                    With G_Postavke_DB.COMPANY
                        e.Graphics.DrawString(.CompanyName & vbNewLine & .ADDRES_STREET & vbNewLine & .ADDRES_POSTALCODE & " " & .ADDRESS_CITY, fnt, Brushes.Black, 30, 30)
                    End With
                End If
                Using fntBig As New Font("Arial", 12.0F)
                    ' The recipient box starts at half the page width and 45% of its height, so
                    ' the address sits in the lower right part of the envelope.
                    e.Graphics.DrawString(LabelText(m_dtItems.Rows(m_PrintIndex)), fntBig, Brushes.Black, New RectangleF(page.Width * 0.5F, page.Height * 0.45F, page.Width * 0.45F, page.Height * 0.5F))
                End Using
                ' Each envelope page prints exactly one row.
                m_PrintIndex += 1
            Else
                ' Slot size is the page split evenly; for an 827 x 1169 page with 3 x 7 labels,
                ' each slot is about 275.7 x 167.
                Dim w As Single = page.Width / m_Cols, h As Single = page.Height / m_Rows
                ' The skip applies only while nothing has been printed yet, i.e. on the first
                ' page. A skip equal to the slot count leaves the first page empty.
                Dim iSlot As Integer = If(m_PrintIndex = 0, CInt(numSkip.Value), 0)
                While iSlot < m_Cols * m_Rows AndAlso m_PrintIndex < m_dtItems.Rows.Count
                    ' Worked example: skip 3 on a 2 x 4 sheet puts the first label in slot 3, at x
                    ' = (3 Mod 2) * w = w and y = (3 \ 2) * h = h, i.e. the right column of the
                    ' second row.
                    Dim x As Single = (iSlot Mod m_Cols) * w, y As Single = (iSlot \ m_Cols) * h
                    ' The text is inset 12 units on every side so it stays clear of the label
                    ' edges.
                    e.Graphics.DrawString(LabelText(m_dtItems.Rows(m_PrintIndex)), fnt, Brushes.Black, New RectangleF(x + 12, y + 12, w - 24, h - 24))
                    m_PrintIndex += 1
                    iSlot += 1
                End While
            End If
        End Using
        ' A new page is requested while rows remain. For example, 10 rows on 2 x 4 with skip 3
        ' print 5 labels on page 1 (slots 3 to 7) and the last 5 on page 2.
        e.HasMorePages = m_PrintIndex < m_dtItems.Rows.Count
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' This check also protects the envelope branch of PrintPage, which reads the row at
        ' m_PrintIndex without checking the count.
        If m_dtItems.Rows.Count = 0 Then
            MessageBox.Show("Nema primatelja za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
        Me.Close()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        GridSettingsColumns(grdItems, "NAZIV", "Naziv", 200, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "NAZIV_2", "Naziv 2", 150, 1, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "ADRESA", "Adresa", 150, 2, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "MJESTO", "Mjesto", 120, 3, Infragistics.Win.HAlign.Left, Nothing)
    End Sub
End Class

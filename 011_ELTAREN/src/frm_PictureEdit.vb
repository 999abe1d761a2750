' Edits a working copy of a picture held in M_BMP and reports the outcome to the caller. Every new
' source goes through SetImage, which copies the image and resets m_Cleared. btnClear sets M_BMP
' to Nothing and m_Cleared to True. The mouse handlers draw into M_BMP while m_LastPoint tracks
' the stroke. btnSave reads M_BMP and m_Cleared to tell a kept picture, a cleared one and no
' picture apart.
Imports DRATATO

''' <summary>
''' Picture of a document line: the given picture can be replaced from a file or the clipboard,
''' drawn on with the mouse, or cleared. OK hands back M_BMP, or m_IS_EMPTY when the picture was
''' cleared. Saving without any picture is refused (use "Obriši" to remove one).
''' </summary>
Public Class frm_PictureEdit

    Public M_BMP As Bitmap
    Public m_IS_EMPTY As Boolean = False
    ''' <summary>
    ''' Point.Empty means no stroke is in progress. MouseUp resets it so the next move does not join
    ''' onto the old stroke.
    ''' </summary>
    Private m_LastPoint As Point = Point.Empty
    Private m_Cleared As Boolean = False

    Public Sub New(ByVal oImage As Image)
        InitializeComponent()
        ' Copying means drawing never changes the caller's image.
        If oImage IsNot Nothing Then M_BMP = New Bitmap(oImage)
        pbImage.Image = M_BMP
    End Sub

    Private Sub SetImage(ByVal oImage As Image)
        ' The copy lets callers dispose the source, as btnOpen does with the file image right
        ' after this call.
        M_BMP = New Bitmap(oImage)
        m_Cleared = False
        pbImage.Image = M_BMP
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            Using dlg As New OpenFileDialog With {.Filter = "Slike|*.png;*.jpg;*.jpeg;*.bmp;*.gif"}
                If dlg.ShowDialog() = DialogResult.OK Then
                    Using img As Image = Image.FromFile(dlg.FileName)
                        SetImage(img)
                    End Using
                End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        If Clipboard.ContainsImage() Then
            SetImage(Clipboard.GetImage())
        Else
            MessageBox.Show("U međuspremniku nema slike!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        M_BMP = Nothing
        m_Cleared = True
        pbImage.Image = Nothing
    End Sub

    ''' <summary>Free-hand drawing with the left mouse button; a blank sheet is started when there is no picture.</summary>
    Private Sub pbImage_MouseDown(sender As Object, e As MouseEventArgs) Handles pbImage.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        If M_BMP Is Nothing Then
            ' Bitmap sizes must be positive, so a zero-sized client area still yields a 1x1 sheet.
            Dim b As New Bitmap(Math.Max(1, pbImage.ClientSize.Width), Math.Max(1, pbImage.ClientSize.Height))
            Using g = Graphics.FromImage(b)
                g.Clear(Color.White)
            End Using
            ' SetImage also resets m_Cleared, so drawing after a clear counts as a new picture.
            SetImage(b)
        End If
        m_LastPoint = e.Location
    End Sub

    Private Sub pbImage_MouseMove(sender As Object, e As MouseEventArgs) Handles pbImage.MouseMove
        If e.Button <> MouseButtons.Left OrElse M_BMP Is Nothing OrElse m_LastPoint = Point.Empty Then Exit Sub
        Using g = Graphics.FromImage(M_BMP), p As New Pen(Color.Black, 2)
            g.DrawLine(p, m_LastPoint, e.Location)
        End Using
        m_LastPoint = e.Location
        ' Drawing into the bitmap does not repaint the PictureBox by itself.
        pbImage.Invalidate()
    End Sub

    Private Sub pbImage_MouseUp(sender As Object, e As MouseEventArgs) Handles pbImage.MouseUp
        m_LastPoint = Point.Empty
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If M_BMP Is Nothing AndAlso Not m_Cleared Then
            MessageBox.Show("Nema slike za spremanje!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' True only when the picture was cleared and nothing has been drawn or loaded since.
        m_IS_EMPTY = (M_BMP Is Nothing)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class

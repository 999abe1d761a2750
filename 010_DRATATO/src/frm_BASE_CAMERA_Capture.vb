' Lists the machine's DirectShow video input devices, streams live frames from the chosen one into
' picCapture, and freezes one frame into m_iMAGE for the caller to read after the dialog closes.
' Frames arrive on the capture thread in video_NewFrame, get cloned and posted to the UI thread,
' where ShowFrame shows them and disposes the frame they replace. Start always stops any earlier
' device first, and Save, OK and closing the form all stop the camera.
Imports AForge.Video
Imports AForge.Video.DirectShow

Public Class frm_BASE_CAMERA_Capture
    ''' <summary>
    ''' Filled once at load in the same order as cmbKamere's items, so a combo index selects the
    ''' matching device.
    ''' </summary>
    Private videoDevices As FilterInfoCollection
    Dim videoSource As VideoCaptureDevice
    ''' <summary>
    ''' Holds the captured still. It is Nothing until a capture succeeds, and ShowFrame never
    ''' disposes it.
    ''' </summary>
    Public m_iMAGE As Image

    ' Constants for Windows API calls
    Private Const WM_CAP As Short = &H400S
    Private Const WM_CAP_DRIVER_CONNECT As Integer = WM_CAP + 10
    Private Const WM_CAP_DRIVER_DISCONNECT As Integer = WM_CAP + 11
    Private Const WM_CAP_EDIT_COPY As Integer = WM_CAP + 30
    Private Const WM_CAP_SET_PREVIEW As Integer = WM_CAP + 50
    Private Const WM_CAP_SET_PREVIEWRATE As Integer = WM_CAP + 52
    Private Const WM_CAP_SET_SCALE As Integer = WM_CAP + 53
    Private Const WS_CHILD As Integer = &H40000000
    Private Const WS_VISIBLE As Integer = &H10000000
    Private Const SWP_NOMOVE As Short = &H2S
    Private Const SWP_NOSIZE As Short = 1
    Private Const SWP_NOZORDER As Short = &H4S
    Private Const HWND_BOTTOM As Short = 1

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground

            btnStop.Enabled = False
            btnSave.Enabled = False

            LoadDeviceList()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LoadDeviceList()
        Try
            videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)
            For Each device As FilterInfo In videoDevices
                cmbKamere.Items.Add(device.Name)
            Next

            ' With several devices the first is only preselected. The camera auto-starts only when
            ' exactly one is found, and with none the user only gets a message.
            If cmbKamere.Items.Count > 0 Then
                cmbKamere.SelectedIndex = 0
            Else
                MessageBox.Show("Nisu pronađene kamere!")
            End If

            'automatski ukljucim prvu kameru
            If cmbKamere.Items.Count = 1 Then btnStart_Click(Nothing, Nothing)

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Try
            ' Stopping first means a second Start never leaves the earlier device running with its
            ' handler still attached.
            StopCamera()

            If cmbKamere.SelectedIndex >= 0 Then
                videoSource = New VideoCaptureDevice(videoDevices(cmbKamere.SelectedIndex).MonikerString)
                AddHandler videoSource.NewFrame, AddressOf video_NewFrame

                btnStop.Enabled = True
                btnSave.Enabled = True

                videoSource.Start()
            End If

        Catch ex As Exception
            MessageBox.Show("Greška pri pokretanju kamere: " & ex.Message)
        End Try
    End Sub
    Private Sub StopCamera()
        Try
            ' WaitForStop blocks until the capture thread ends, but frames it already posted with
            ' BeginInvoke may still be queued.
            If videoSource IsNot Nothing Then
                If videoSource.IsRunning Then
                    videoSource.SignalToStop()
                    videoSource.WaitForStop()
                End If

                ' After this, videoSource no longer equals the stopped device, so ShowFrame
                ' disposes any of its queued frames instead of showing them.
                RemoveHandler videoSource.NewFrame, AddressOf video_NewFrame
                videoSource = Nothing
            End If

            ' Forces a collection and waits for finalizers so dropped frame bitmaps are released
            ' straight away.
            GC.Collect()
            GC.WaitForPendingFinalizers()

        Catch ex As Exception
            MessageBox.Show("Greška pri gašenju kamere: " & ex.Message)
        End Try
    End Sub

    Private Sub video_NewFrame(sender As Object, eventArgs As NewFrameEventArgs)
        ' The event's frame is only valid during the handler, so a copy is taken. BeginInvoke
        ' moves the work to the UI thread without making the capture thread wait.
        Dim bitmap As Bitmap = DirectCast(eventArgs.Frame.Clone(), Bitmap)
        Me.BeginInvoke(New Action(Sub() ShowFrame(sender, bitmap)))
    End Sub

    Private Sub ShowFrame(source As Object, bitmap As Bitmap)
        ' For example, after Stop then Start, a frame still queued from the old device arrives
        ' with the old sender, fails this test and is disposed.
        If source IsNot videoSource Then
            bitmap.Dispose()
            Return
        End If
        ' The old image is disposed only after it has been replaced, so the box never shows a
        ' disposed bitmap. m_iMAGE is skipped because it must stay usable.
        Dim previous As Image = picCapture.Image
        picCapture.Image = bitmap
        If previous IsNot Nothing AndAlso previous IsNot m_iMAGE Then previous.Dispose()
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Try
            StopCamera()
            btnSave.Enabled = False
            btnStart.Enabled = True
            btnStop.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If videoSource IsNot Nothing AndAlso videoSource.IsRunning Then
                ' If no frame has arrived yet, Image is Nothing, and the resulting exception is
                ' reported by the Catch below.
                m_iMAGE = CType(picCapture.Image.Clone(), Bitmap)

                Dim newWidth As Integer = 640
                Dim newHeight As Integer = 480

                Dim resizedImage As New Bitmap(newWidth, newHeight)
                resizedImage.SetResolution(300, 300)
                Using g As Graphics = Graphics.FromImage(resizedImage)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(m_iMAGE, 0, 0, newWidth, newHeight)
                End Using

                ' Going through btnStop_Click also resets the buttons. Because videoSource is then
                ' Nothing, no later frame can cover the still.
                btnStop_Click(Nothing, Nothing)
                picCapture.Image = m_iMAGE
            Else
                MessageBox.Show("Kamera nije aktivna!")
            End If
        Catch ex As Exception
            MessageBox.Show("Greška prilikom slikanja: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Scales the whole source into the new size, keeping its DPI. For example, 1280x720 to 640x480
    ''' scales width by 0.5 and height by about 0.67, so the aspect ratio is not kept.
    ''' </summary>
    Private Function ResizeImage(sourceImage As Image, newWidth As Integer, newHeight As Integer) As Image
        Dim destRect As New Rectangle(0, 0, newWidth, newHeight)
        Dim destImage As New Bitmap(newWidth, newHeight)
        destImage.SetResolution(sourceImage.HorizontalResolution, sourceImage.VerticalResolution)
        Using graphics As Graphics = Graphics.FromImage(destImage)
            graphics.CompositingMode = Drawing2D.CompositingMode.SourceCopy
            graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

            graphics.DrawImage(sourceImage, destRect, 0, 0, sourceImage.Width, sourceImage.Height, GraphicsUnit.Pixel)
        End Using
        Return destImage
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' If the camera is not running, Save only shows a message and m_iMAGE stays Nothing, yet
        ' the result is still OK.
        If m_iMAGE Is Nothing Then
            btnSave_Click(Nothing, Nothing)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs on every close, including the one caused by setting DialogResult, so the capture
    ''' thread never outlives the form.
    ''' </summary>
    Private Sub frm_BASE_CAMERA_Capture_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        StopCamera()
    End Sub
End Class

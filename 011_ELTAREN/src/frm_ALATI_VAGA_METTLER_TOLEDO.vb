Imports DRATATO

''' <summary>
''' Test of the scale of this computer (G_Postavke_LOCAL): "Očitaj" reads the weight from the text file
''' the scale program writes (VAGA_PATH_TXT) or, without one, asks the Mettler Toledo scale on its COM
''' port (command S, answer "S S   0.256 kg"). Without a scale set up, or when it does not answer,
''' the reading is refused with a message.
''' </summary>
Public Class frm_ALATI_VAGA_METTLER_TOLEDO

    Public m_Weight As Double = 0
    Private m_VagaType As Integer

    Public Sub New(ByVal iVagaType As Integer)
        InitializeComponent()
        m_VagaType = iVagaType
        lblSettings.Text = "COM port: " & G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM.ToString &
            If(If(G_Postavke_LOCAL.VAGA_PATH_TXT, "") <> "", vbNewLine & "Datoteka: " & G_Postavke_LOCAL.VAGA_PATH_TXT, "")
    End Sub

    ''' <summary>The number in a scale answer such as "S S      0.256 kg" or "0,256".</summary>
    Public Shared Function ParseWeight(ByVal sAnswer As String) As Double
        Dim m = System.Text.RegularExpressions.Regex.Match(If(sAnswer, ""), "-?\d+([.,]\d+)?")
        If Not m.Success Then Throw New Exception("Vaga nije vratila težinu!")
        Return Double.Parse(m.Value.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Reads the weight from the file or the COM port.</summary>
    Public Function ReadWeight() As Double
        Dim sFile As String = If(G_Postavke_LOCAL.VAGA_PATH_TXT, "").Trim
        If sFile <> "" Then
            If Not IO.File.Exists(sFile) Then Throw New Exception("Datoteka vage ne postoji: " & sFile)
            Return ParseWeight(IO.File.ReadAllText(sFile))
        End If
        If G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM <= 0 Then Throw New Exception("Vaga nije postavljena!")
        Using port As New IO.Ports.SerialPort("COM" & G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM.ToString, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            port.ReadTimeout = 2000
            port.NewLine = vbCrLf
            port.Open()
            port.WriteLine("S")
            Return ParseWeight(port.ReadLine())
        End Using
    End Function

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        Try
            m_Weight = ReadWeight()
            lblWeight.Text = m_Weight.ToString("N3") & " kg"
        Catch ex As Exception
            lblWeight.Text = ""
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class

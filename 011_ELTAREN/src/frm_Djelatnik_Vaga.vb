' Reads one weight from a serial-port scale in a small dialog and leaves the result in public
' fields. The constructor picks port settings from the global scale type. Load starts a background
' worker that opens the port, sends a request, waits, drains the reply and parses it. The
' completion handler shows the value, pauses, then allows closing and sets DialogResult. The
' outputs are read_Kolicina, read_Data_Raw and ErrorText.
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language

Public Class frm_Djelatnik_Vaga
    ''' <summary>
    ''' FormClosing cancels every close while this is False; only RunWorkerCompleted sets it, so the
    ''' dialog cannot be closed before the reading finishes.
    ''' </summary>
    Dim FormCloseOK As Boolean = False

    'Serial port input properties
    Dim v_Article_Name As String
    Dim v_Com_Port As Integer
    Dim v_Com_Speed As Integer
    Dim v_Com_DataBits As Integer
    Dim v_Com_parity As System.IO.Ports.Parity
    Dim v_Com_StopBits As System.IO.Ports.StopBits

    'Svojstva koja formi ova forma dijeli...
    Public ErrorText As String = ""
    Public Error_Timer_Text As String = ""
    Public read_Data_Raw As String = ""
    ''' <summary>
    ''' Stays -10 when DoWork throws before parsing, and becomes -1 for an empty reply;
    ''' RunWorkerCompleted shows "?" when ErrorText is set or the value is -1.
    ''' </summary>
    Public read_Kolicina As Double = -10  'izlazni parametar sa ove forme...

    'Sleep timeouts..
    Public Sleep_Read_COM_Milisec As Integer = 1000
    Public Sleep_Show_Kolicina_Milisec As Integer = 1000


    ''' <summary>
    ''' Takes the article name to show on the form and stores the serial settings that DoWork
    ''' applies to the port later.
    ''' </summary>
    Sub New(Article_Name As String)
        Try
            InitializeComponent()

            'Getting the settings user created in shell.
            Select Case G_Postavke_LOCAL.PERIFERIJA_VAGA_TYPE
                ' If the type is neither 1 nor 2, the port fields keep their default values, while
                ' DoWork treats any type other than 1 as the Digitron scale.
                Case 1
                    'Velika vaga - METTLER WL.1T3RA 
                    v_Com_Port = G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM
                    v_Com_Speed = 9600
                    v_Com_DataBits = 7
                    v_Com_parity = IO.Ports.Parity.None
                    v_Com_StopBits = IO.Ports.StopBits.One
                Case 2
                    'Mala vaga Digitron PSS 1500.2
                    v_Com_Port = G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM
                    v_Com_Speed = 9600
                    v_Com_DataBits = 8
                    v_Com_parity = IO.Ports.Parity.None
                    v_Com_StopBits = IO.Ports.StopBits.One
            End Select

            v_Article_Name = Article_Name
            lbl_artikal.Text = Article_Name
            lbl_kolicina.Text = ""

            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frm_Djelatnik_Vaga_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            'Starting background worker
            bw_main = New System.ComponentModel.BackgroundWorker()
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frm_Djelatnik_Vaga_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try

            'Closing logic.
            If FormCloseOK = False Then
                e.Cancel = True
            End If

            'Kill serial port..
            Try
                ' Runs on every closing attempt, including cancelled ones, and any error from
                ' Close is ignored.
                If MySerialPort.IsOpen = True Then
                    MySerialPort.Close()
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Sub SetAllStaticStrings()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Background worker functions."

    Private Sub bw_main_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try

            'Preparation for serial port initialization.
            MySerialPort.PortName = "COM" & v_Com_Port
            MySerialPort.BaudRate = v_Com_Speed
            MySerialPort.DataBits = v_Com_DataBits
            MySerialPort.StopBits = v_Com_StopBits
            MySerialPort.Parity = v_Com_parity

            'Open port
            MySerialPort.Open()

            'Sending command for data receive to .COM port.. (odvojena prodaja)
            Select Case G_Postavke_LOCAL.PERIFERIJA_VAGA_TYPE
                Case 1
                    'Velika vaga - METTLER WL.1T3RA 
                    MySerialPort.Write("W")
                    MySerialPort.Write(vbCrLf)
                ' WriteLine appends the port's NewLine string after "p", while the Mettler command
                ' writes CR LF explicitly.
                Case Else
                    'Mala vaga Digitron PSS 1500.2
                    MySerialPort.WriteLine("p")
            End Select

            Threading.Thread.Sleep(Sleep_Read_COM_Milisec)

            'Reading data from COM port.. 
            read_Data_Raw = ""
            Dim BytesToRead As Integer = 0
            ' Reads whatever is buffered in chunks and decodes it as ASCII, stopping the first
            ' time BytesToRead is 0.
            Do
                BytesToRead = MySerialPort.BytesToRead

                If BytesToRead = 0 Then
                    Exit Do
                End If
                Dim b(BytesToRead - 1) As Byte
                MySerialPort.Read(b, 0, BytesToRead)
                read_Data_Raw = read_Data_Raw & System.Text.Encoding.ASCII.GetString(b, 0, b.Length)
            Loop

            'Parse data..
            Select Case G_Postavke_LOCAL.PERIFERIJA_VAGA_TYPE
                Case 1
                    'Velika vaga - METTLER WL.1T3RA 
                    read_Kolicina = GetKolicina_From_RawText_METTLER_TOLEDO(read_Data_Raw)
                Case Else
                    'Mala vaga Digitron PSS 1500.2
                    read_Kolicina = GetKolicina_From_RawText_DIGITRON(read_Data_Raw)
            End Select


        Catch ex As Exception
            ' The error is only stored; the UI thread shows "?" for it in RunWorkerCompleted.
            ErrorText = ex.Message
        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try

            'Prikaz podataka sa formi nakon što bw završi..
            If ErrorText = "" And read_Kolicina <> -1 Then
                ' For example, 1234.5 is shown as "1,234.500", with group and decimal separators
                ' taken from the current culture.
                lbl_kolicina.Text = read_Kolicina.ToString("####,###0.000")
            Else
                lbl_kolicina.Text = "?"
            End If


            lbl_kolicina.Refresh()
            ' Refresh and DoEvents paint the value before the UI thread blocks in the following
            ' Sleep.
            Application.DoEvents()

            Threading.Thread.Sleep(Sleep_Show_Kolicina_Milisec)
            ' Must come before DialogResult, because setting DialogResult closes the dialog and
            ' the closing handler would otherwise cancel it.
            FormCloseOK = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Function GetKolicina_From_RawText_METTLER_TOLEDO(ByVal inText As String) As Double

        If inText.Length = 0 Then
            'VRACICU -1 na zovnoj formi ... kao ERROR
            Return -1
        End If

        ' Replies of 1 to 7 characters are taken as a zero weight.
        If inText.Length < 8 And inText.Length > 0 Then
            '.. ispravljeno za mettler toledo
            Return 0
        End If

        ' Takes the six characters before the first "KG" and splits them at the point. The digits
        ' after the point are always divided by 1000, so "12.345KG" gives 12 + 345/1000 = 12.345.
        Dim stringKG_index As Integer = inText.IndexOf("KG")
        Dim stringVagaValue As String = inText.Substring(stringKG_index - 6, 6)

        Dim podatak() As String = stringVagaValue.Split("."c)

        Dim broj_prije_zareza As Double = podatak(0)
        Dim broj_dec_iznosnula As Double = podatak(1)
        ' The integer part already carries the sign, so for "-1.250" the fraction is subtracted:
        ' -1 - 0.25 = -1.25; adding it would give -0.75.
        If podatak(0).Trim().StartsWith("-") Then
            Return Math.Round(broj_prije_zareza - broj_dec_iznosnula / 1000, 3)
        End If
        Return Math.Round(broj_prije_zareza + broj_dec_iznosnula / 1000, 3)
    End Function

    Function GetKolicina_From_RawText_DIGITRON(ByVal inText As String)

        'ovo je za digitron mali..

        Dim IznosKolicine As Double = 0
        Dim strCijene As String = ""
        Dim strKolicina As String = ""

        ' Any minus sign anywhere in the reply returns 0 without further parsing.
        If inText.IndexOf("-") <> -1 Then
            IznosKolicine = 0
            strCijene = ""
            strKolicina = ""
            Return IznosKolicine
        End If

        ' Drops control characters and trims, then keeps the text before the first space, so "
        ' 1.234 kg" followed by CR LF becomes "1.234". A reply without a space, including an empty
        ' one, makes Substring throw, and DoWork records that in ErrorText.
        Dim text As New System.Text.StringBuilder(inText.Length)
        For count As Integer = 0 To inText.Length - 1
            Dim myChar As Char = inText(count)
            If Not Char.IsControl(inText, count) Then
                text.Append(myChar)
            End If
        Next
        strCijene = text.ToString()

        strCijene = strCijene.Trim

        Dim pozicija_rasmaka As Integer = strCijene.IndexOf(" ")
        strKolicina = strCijene.Substring(0, pozicija_rasmaka)

        ' Parses with '.' as the decimal separator, whatever the current culture.
        IznosKolicine = Double.Parse(strKolicina, System.Globalization.CultureInfo.InvariantCulture)
        Return (IznosKolicine)

    End Function

End Class

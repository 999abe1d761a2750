' Drives one card-terminal exchange per button press. Client events (status, log, slip) arrive
' through UI and update the form, while RunOnTerminal waits for the exchange to end.
' btnStart_Click then reads the m_Approved flag set by those events and, if it is set, marks the
' bill as card-paid and closes with OK.
Imports DRATATO

''' <summary>Command sent to the card terminal by frm_MONRY_CONNECTOR.</summary>
Public Enum MONRY_COMMAND_INDEX As Integer
    STATUS_CHECK = 1
    SALE = 2
    VOID = 3
End Enum

''' <summary>
''' Card payment on the MONRI terminal (cls_MONRI_Client, TCP to G_Postavke_LOCAL.MONRI_IP:MONRI_PORT). New(command,
''' amount, bill, original transaction id, original transaction): SALE charges the amount, VOID reverses the original
''' transaction. An approved transaction sets the bill's payment type to the card type (fiscal sign K); otherwise the
''' bill's PAYMENT_TYPE_ID stays as it was (callers read 0 as "not paid"). Slips print through the POS printer.
''' </summary>
Public Class frm_MONRY_CONNECTOR

    Private m_Command As MONRY_COMMAND_INDEX
    Private m_Amount As Double
    Private m_Bill As FIN_Bill
    Private m_OrigTM As cls_MONRI_Transaction
    ''' <summary>
    ''' One identifier per form instance, sent with every sale or void attempt from this form.
    ''' </summary>
    Private m_Guid As Guid = Guid.NewGuid
    Private WithEvents m_Client As cls_MONRI_Client
    ''' <summary>
    ''' Set only by the status event handler, and read once the exchange has finished.
    ''' </summary>
    Private m_Approved As Boolean

    Public Sub New(ByVal iCommand As Integer, ByVal dAmount As Double, ByVal oBill As FIN_Bill, ByVal iOrigTM_ID As Integer, ByVal oOrigTransaction As cls_MONRI_Transaction)
        InitializeComponent()
        m_Command = CType(iCommand, MONRY_COMMAND_INDEX)
        m_Amount = dAmount
        m_Bill = oBill
        m_OrigTM = oOrigTransaction
        ' When no transaction object is passed, the original transaction is built from its ID; an
        ' ID of 0 leaves it Nothing.
        If m_OrigTM Is Nothing AndAlso iOrigTM_ID > 0 Then m_OrigTM = New cls_MONRI_Transaction(iOrigTM_ID)
        lblIznos.Text = m_Amount.ToString("#,##0.00")
        m_Client = New cls_MONRI_Client(G_Postavke_LOCAL.MONRI_IP, G_Postavke_LOCAL.MONRI_PORT, G_Postavke_LOCAL.MONRI_TERMINAL)
        ' A status-check form opens with Start disabled, so only the status button can be used.
        btnStart.Enabled = m_Command <> MONRY_COMMAND_INDEX.STATUS_CHECK
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        ' A zero amount is refused before any command is sent, for voids as well.
        If m_Amount = 0 Then
            MessageBox.Show("Iznos za naplatu je 0!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If m_Command = MONRY_COMMAND_INDEX.VOID AndAlso m_OrigTM Is Nothing Then
            MessageBox.Show("Nije odabrana transakcija za storno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        RunOnTerminal(Sub()
                          If m_Command = MONRY_COMMAND_INDEX.VOID Then
                              m_Client.SendSail_VOID_Message(m_Amount, m_Guid, m_OrigTM)
                          Else
                              m_Client.SendSailMessage(m_Amount, m_Guid)
                          End If
                      End Sub)
        ' RunOnTerminal returns only after the worker thread ends, so every event raised during
        ' the exchange has been handled by this point.
        If m_Approved Then
            SetCardPaymentType()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnStatus_Click(sender As Object, e As EventArgs) Handles btnStatus.Click
        RunOnTerminal(Sub() m_Client.SendTerminalStatusCheck())
    End Sub

    ''' <summary>Runs one terminal exchange off the UI thread (the terminal waits for the card), keeping the form live.</summary>
    Private Sub RunOnTerminal(ByVal work As Action)
        ' Disabling all buttons prevents a second exchange or closing the form while one is
        ' running.
        btnStart.Enabled = False : btnStatus.Enabled = False : btnClose.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim t As New Threading.Thread(Sub() work())
            t.IsBackground = True
            t.Start()
            ' UI uses Invoke, which blocks the worker until the UI thread runs the call. DoEvents
            ' pumps those calls, and Join waits at most 50 ms per turn, so the worker's events
            ' cannot stall waiting on a blocked UI thread.
            While t.IsAlive
                Application.DoEvents()
                t.Join(50)
            End While
        Finally
            Me.Cursor = Cursors.Default
            btnStart.Enabled = m_Command <> MONRY_COMMAND_INDEX.STATUS_CHECK : btnStatus.Enabled = True : btnClose.Enabled = True
        End Try
    End Sub

    ''' <summary>The first active payment type whose fiscal sign is K (card).</summary>
    Private Sub SetCardPaymentType()
        If m_Bill Is Nothing Then Exit Sub
        ' When the payment types are not yet cached, the fetch dialog loads them. A second check
        ' exits if the list is still empty.
        If G_PAYMENT_TYPES Is Nothing Then
            Dim frm As New DRATATO.frm_BASE_DB_Get
            frm.SetAction(enumDBAction.SO_PaymentType_GetAll, Nothing)
            frm.ShowDialog()
            frm.Dispose()
        End If
        If G_PAYMENT_TYPES Is Nothing Then Exit Sub
        For Each r As DataRow In G_PAYMENT_TYPES.Rows
            ' The first row whose fiscal sign is K is taken, and no other column is checked.
            If GetStringValue(r, "PTF_OZNAKA") = "K" Then
                m_Bill.PAYMENT_TYPE_ID = CInt(GetValue(r, "PAY_ID"))
                m_Bill.PAYMENT_TYPE = GetStringValue(r, "PAY_NAME")
                m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "K"
                m_Bill.Fisk_fis_np = "K"
                Exit For
            End If
        Next
    End Sub

    Private Sub m_Client_MessageDisplay(message As String, isOK As Boolean) Handles m_Client.MessageDisplay
        ' Client events may arrive on the worker thread, so every control update goes through UI.
        UI(Sub()
               lblStatus.Text = message
               lblStatus.ForeColor = If(isOK, Color.DarkGreen, Color.DarkRed)
               ' Approval is recognised only by this exact status text.
               If message = "ODOBRENO!" Then m_Approved = True
           End Sub)
    End Sub

    Private Sub m_Client_MessageLog(message As String) Handles m_Client.MessageLog
        ' The log file is written on the thread that raised the event, before the UI update is
        ' queued.
        m_Client.MonriLogFileWrite(message)
        UI(Sub() txtLog.AppendText(message & vbCrLf))
    End Sub

    Private Sub m_Client_PrintTransactionSlip(oTM As cls_MONRI_Transaction) Handles m_Client.PrintTransactionSlip
        ' The copy count comes from the local setting; 0 or less prints one copy.
        UI(Sub() oTM.PrintTransactionSlip(If(G_Postavke_LOCAL.FIN_NUMBER_COPY_MONRI > 0, G_Postavke_LOCAL.FIN_NUMBER_COPY_MONRI, 1)))
    End Sub

    Private Sub UI(ByVal a As Action)
        ' On a non-UI thread the call is made synchronously, and the caller waits until the UI
        ' thread has run it.
        If Me.InvokeRequired Then Me.Invoke(a) Else a()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panTop.BackColor = Var_Color_PanelBackground
        panBottom.BackColor = Var_Color_PanelBackground
        lblIznos.Font = New Font(Me.Font.FontFamily, 14, FontStyle.Bold)
    End Sub

End Class

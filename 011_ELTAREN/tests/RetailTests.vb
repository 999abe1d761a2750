Imports System.Diagnostics

''' <summary>
''' Retail through ELTAREN's own code against the SQL stand-in: card payments on the card terminal (its stand-in).
''' </summary>
Public Class RetailTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_DB = New BASE_Postavke_System
        G_Postavke_LOCAL = New BASE_Postavke_Local
        G_ApplicationPath = Path.Combine(Path.GetTempPath(), "eltaren_retail_" & Guid.NewGuid().ToString("N").Substring(0, 6)) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(G_ApplicationPath)
    End Sub

    ''' <summary>Starts the card terminal stand-in (stubs/MonriTerminal) on a free port; returns the process and the port.</summary>
    Private Shared Function StartTerminal(ByRef iPort As Integer) As Process
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        iPort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim sRoot As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(ThisFile()), "..", ".."))
        Dim sOut As String = Path.Combine(Path.GetTempPath(), "monri_terminal_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        Using pBuild As Process = Process.Start(New ProcessStartInfo("dotnet", "build """ & Path.Combine(sRoot, "stubs", "MonriTerminal", "MonriTerminal.csproj") & """ -o """ & sOut & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            pBuild.StandardOutput.ReadToEnd()
            pBuild.WaitForExit()
        End Using
        Dim psi As New ProcessStartInfo("dotnet", """" & Path.Combine(sOut, "MonriTerminal.dll") & """ " & iPort)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Dim p As Process = Process.Start(psi)
        Do
            Dim sLine As String = p.StandardOutput.ReadLine()
            If sLine Is Nothing OrElse sLine.Contains("stand-in on") Then Exit Do
        Loop
        Return p
    End Function

    Private Shared Function ThisFile(<Runtime.CompilerServices.CallerFilePath> Optional sPath As String = "") As String
        Return sPath
    End Function

    ''' <summary>Runs one card payment of dAmount for a new bill through the connector's Naplati.</summary>
    Private Shared Function PayByCard(ByVal dAmount As Double) As FIN_Bill
        Dim oBill As New FIN_Bill
        Using frm As New frm_MONRY_CONNECTOR(MONRY_COMMAND_INDEX.SALE, dAmount, oBill, 0, Nothing)
            frm.Show()
            Ctl(Of Button)(frm, "btnStart").PerformClick()
        End Using
        Return oBill
    End Function

    ' A card sale on the terminal (stand-in over TCP) stores the terminal's transaction and gives the bill the card
    ' payment type (fiscal sign K); a declined card leaves the bill unpaid; an amount of 0 is refused before the terminal.
    <Fact>
    Public Sub CardPaymentOnTheTerminal()
        Using oConn As New SqlClient.SqlConnection(G_ConString)
            oConn.Open()
            Using oCmd As New SqlClient.SqlCommand("INSERT IGNORE INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID) VALUES ('Kartice', 1, 2)", oConn)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
        G_PAYMENT_TYPES = Nothing
        Dim iPort As Integer
        Using pTerminal As Process = StartTerminal(iPort)
            Try
                G_Postavke_LOCAL.MONRI_IP = "127.0.0.1"
                G_Postavke_LOCAL.MONRI_PORT = iPort
                G_Postavke_LOCAL.MONRI_TERMINAL = "T1"
                Dim oPaid As FIN_Bill = Nothing, oDeclined As FIN_Bill = Nothing, oZero As FIN_Bill = Nothing
                Dim lShown As List(Of String) = MessageBoxesOf(
                    Sub()
                        oZero = PayByCard(0)
                        oPaid = PayByCard(12.5)
                        oDeclined = PayByCard(150000)
                    End Sub)
                Assert.Equal(1, lShown.Count)
                Assert.Equal(0, oZero.PAYMENT_TYPE_ID)
                Assert.True(oPaid.PAYMENT_TYPE_ID > 0)
                Assert.Equal("K", oPaid.PAYMENT_TYPE_FISKAL_SIGN)
                Assert.Equal(0, oDeclined.PAYMENT_TYPE_ID)

                Dim oDAL As New DAL_DB_MONRI(G_ConString)
                Dim dtPaid As DataTable = oDAL.FIN_TRANSACTIONS_MONRI_Get_By_InvoiceNumber("000001")
                Assert.Equal(1, dtPaid.Rows.Count)
                Assert.Equal("1250", dtPaid.Rows(0)("TM_AMOUNT").ToString())
                Assert.Equal("1", dtPaid.Rows(0)("TM_TRANSACTION_STATUS").ToString())
                Dim dtDeclined As DataTable = oDAL.FIN_TRANSACTIONS_MONRI_Get_By_InvoiceNumber("000002")
                Assert.Equal("2", dtDeclined.Rows(0)("TM_TRANSACTION_STATUS").ToString())
            Finally
                pTerminal.Kill()
            End Try
        End Using
    End Sub

    ' A terminal's sale reply that arrives over two reads is read as one reply: the approved transaction keeps its status
    ' and amount.
    <Fact>
    Public Sub SaleReplySplitOverTwoReadsIsReadWhole()
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim iPort As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        Dim f(63) As String
        For i As Integer = 0 To f.Length - 1
            f(i) = ""
        Next
        f(0) = "010" : f(1) = "T1" : f(2) = "1250" : f(7) = "000077" : f(10) = "00" : f(11) = "ODOBRENO" : f(12) = "1" : f(13) = "SALE"
        Dim sReply As String = ChrW(2) & String.Join("|", f) & ChrW(3) & vbLf
        Dim ReadFrame = Sub(s As Net.Sockets.NetworkStream)
                            Dim b As Integer
                            Do
                                b = s.ReadByte()
                            Loop Until b = 10 OrElse b = -1
                        End Sub
        Dim oTerminal As Threading.Tasks.Task = Threading.Tasks.Task.Run(
            Sub()
                Using c As Net.Sockets.TcpClient = l.AcceptTcpClient(), s As Net.Sockets.NetworkStream = c.GetStream()
                    ReadFrame(s)
                    Dim aFirst As Byte() = Text.Encoding.ASCII.GetBytes(ChrW(2) & "001|T1" & ChrW(3) & vbLf & sReply.Substring(0, 20))
                    s.Write(aFirst, 0, aFirst.Length)
                    s.Flush()
                    Threading.Thread.Sleep(300)
                    Dim aRest As Byte() = Text.Encoding.ASCII.GetBytes(sReply.Substring(20))
                    s.Write(aRest, 0, aRest.Length)
                    ReadFrame(s)
                    Dim aEnd As Byte() = Text.Encoding.ASCII.GetBytes(ChrW(2) & "030|T1" & ChrW(3) & vbLf)
                    s.Write(aEnd, 0, aEnd.Length)
                    Threading.Thread.Sleep(300)
                End Using
            End Sub)
        Dim lSlips As New List(Of cls_MONRI_Transaction)
        Dim oClient As New cls_MONRI_Client("127.0.0.1", iPort, "T1")
        AddHandler oClient.PrintTransactionSlip, Sub(oTM As cls_MONRI_Transaction) lSlips.Add(oTM)
        oClient.SendMonryRequest_message(oClient.CreateMessage_SALE(12.5), Guid.NewGuid())
        oTerminal.Wait(10000)
        l.Stop()
        Assert.Equal(1, lSlips.Count)
        Assert.Equal("1", lSlips(0).TM_TRANSACTION_STATUS)
        Assert.Equal("1250", lSlips(0).TM_AMOUNT)
    End Sub

    ' A terminal reply of 60 fields (no DCC fields at the end) still gives the transaction its bill key, creation date
    ' and merchant fields, as a full reply of 64 does.
    <Fact>
    Public Sub ShortTerminalReplyKeepsItsBill()
        Dim f(59) As String
        For i As Integer = 0 To f.Length - 1
            f(i) = ""
        Next
        f(0) = "010" : f(1) = "T1" : f(7) = "000009" : f(12) = "1" : f(52) = "ISS-1" : f(55) = "AUTH OK"
        Dim gBill As Guid = Guid.NewGuid()
        Dim oTM As New cls_MONRI_Transaction(String.Join("|", f), gBill)
        Assert.Equal(gBill, oTM.TM_BILL_UUID)
        Assert.Equal("ISS-1", oTM.TM_CARD_ISSUER_MERCHAT_ID)
        Assert.Equal("AUTH OK", oTM.TM_PRINT_AUTH_RESULT_STRING)
        Assert.True(oTM.TM_DATE_CREATED > Date.MinValue)
    End Sub

    ' A retail bill with two used goods under the margin scheme, one sold at 150.00 (bought at 100.00), two at 80.00
    ' (bought at 50.00): the tax recapitulation totals the margin sales at 310.00 and their purchase at 200.00 (the
    ' margin of 110.00 the fiscal request reports), the same when it runs again.
    <Fact>
    Public Sub MarginSchemeTotalsCoverEveryLine()
        Dim dt As New DataTable
        For Each sCol As String In {"TAX_VALUE", "BA_PP_MARZA_NABAVNA_CIJENA", "BA_COUNT", "BA_MPC_WITH_DISCOUNT"}
            dt.Columns.Add(sCol, GetType(Double))
        Next
        dt.Rows.Add(25, 100, 1, 150)
        dt.Rows.Add(25, 50, 2, 80)
        Dim oBill As New FIN_Bill With {.BILL_TYPE_ID = 7, .dtArticals = dt}
        For i As Integer = 1 To 2
            oBill.RekapitulacijaPoreza_RecalculateAll(False)
            Assert.Equal(310.0, oBill.BL_PP_MARZA_TOTAL_IZNOS, 2)
            Assert.Equal(200.0, oBill.BL_PP_MARZA_TOTAL_NABAVA, 2)
        Next
    End Sub

End Class

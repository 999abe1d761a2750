''' <summary>
''' Barcode scanner of the POS (keyboard-wedge / PS2 scanner, varConfig_BARCODE_SCANNER): the form's key presses go
''' to a cls_ps2_barcode_receiver that collects a code typed fast and closed with Enter; a received code adds the
''' article with that barcode to the bill.
''' </summary>
Partial Public Class frm_POS_TOUCH

    Private m_ScannerHooked As Boolean = False

    Public Sub SetSkeners()
        Try
            If varConfig_BARCODE_SCANNER Is Nothing OrElse Not varConfig_BARCODE_SCANNER.BarCode_IsUsed Then Exit Sub
            If PS2_barcode_lisener Is Nothing Then
                PS2_barcode_lisener = New cls_ps2_barcode_receiver(varConfig_BARCODE_SCANNER.BarCode_ReadCodeTimeout_MiliSec, varConfig_BARCODE_SCANNER.BarCode_MinCodeLength)
                AddHandler PS2_barcode_lisener.CodeRecieved, AddressOf PS2_barcode_lisener_CodeRecieved
            End If
            If Not m_ScannerHooked Then
                Me.KeyPreview = True
                AddHandler Me.KeyPress, AddressOf UC_KeyPress
                m_ScannerHooked = True
            End If
        Catch ex As Exception
            ErrorFileWrite("SetSkeners" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub PS2_barcode_lisener_CodeRecieved(ByVal CodeText As String)
        Try
            ' A code typed into the search box is handled by its own Enter.
            If Me.ActiveControl Is txtSearch OrElse txtSearch.Focused Then Exit Sub
            Dim dCount As Double = 1
            Dim oArtical As FIN_Artical = GetArtical(0, "", CodeText.Trim, 0, False, dCount)
            If oArtical Is Nothing Then
                MessageBox.Show("Nema artikla s bar kodom " & CodeText.Trim, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            AddArticle(oArtical.ArticleID, dCount, True, -1)
        Catch ex As Exception
            ErrorFileWrite("PS2_barcode_lisener_CodeRecieved" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class

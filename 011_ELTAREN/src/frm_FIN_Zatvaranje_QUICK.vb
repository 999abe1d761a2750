''' <summary>
''' Closing of type 4: quick closing of a document paid without a bank transaction.
''' </summary>
Public Class frm_FIN_Zatvaranje_QUICK
    Inherits frm_FIN_ZATVARANJE_BASE

    Public Sub New()
        MyBase.New()
        Me.Text = "Brzo zatvaranje"
    End Sub

    Protected Overrides Sub ShowDocuments(ByVal oZat As FIN_Zatvaranje)
        If oZat.BILL_ULAZNI_ID > 0 Then
            lblDoc1.Text = "Ulazni račun: " & If(oZat.BILL_ULAZNI, "")
        ElseIf oZat.SN_ID > 0 Then
            lblDoc1.Text = "Servisni nalog: " & If(oZat.SN_LABEL, "")
        ElseIf oZat.ZADUZENJE_ID > 0 Then
            lblDoc1.Text = "Zaduženje: " & oZat.ZADUZENJE_ID
        Else
            lblDoc1.Text = "Račun: " & If(oZat.BILL_NAME, "")
        End If
        lblDoc2.Text = ""
    End Sub

End Class

''' <summary>
''' Closing of type 1: a bill, incoming bill or service order closed by a bank transaction.
''' </summary>
Public Class frm_FIN_Zatvaranje_RN
    Inherits frm_FIN_ZATVARANJE_BASE

    Public Sub New()
        MyBase.New()
        Me.Text = "Zatvaranje računa"
    End Sub

    Protected Overrides Sub ShowDocuments(ByVal oZat As FIN_Zatvaranje)
        If oZat.BILL_ULAZNI_ID > 0 Then
            lblDoc1.Text = "Ulazni račun: " & If(oZat.BILL_ULAZNI, "")
        ElseIf oZat.SN_ID > 0 Then
            lblDoc1.Text = "Servisni nalog: " & If(oZat.SN_LABEL, "")
        Else
            lblDoc1.Text = "Račun: " & If(oZat.BILL_NAME, "")
        End If
        lblDoc2.Text = If(oZat.TRANSACTION_ID > 0, "Transakcija: " & oZat.TRANSACTION_ID, "Transakcija: -")
    End Sub

End Class

''' <summary>
''' Closing of type 5: a member charge closed by a payment.
''' </summary>
Public Class frm_FIN_Zatvaranje_ZADUZENJE
    Inherits frm_FIN_ZATVARANJE_BASE

    Public Sub New()
        MyBase.New()
        Me.Text = "Zatvaranje zaduženja"
    End Sub

    Protected Overrides Sub ShowDocuments(ByVal oZat As FIN_Zatvaranje)
        lblDoc1.Text = "Zaduženje: " & oZat.ZADUZENJE_ID
        lblDoc2.Text = If(oZat.TRANSACTION_ID > 0, "Transakcija: " & oZat.TRANSACTION_ID, "Transakcija: -")
    End Sub

End Class

''' <summary>
''' Closing of type 6: a transaction closed against another transaction.
''' </summary>
Public Class frm_FIN_Zatvaranje_Transakcija
    Inherits frm_FIN_ZATVARANJE_BASE

    Public Sub New()
        MyBase.New()
        Me.Text = "Zatvaranje transakcijom"
    End Sub

    Protected Overrides Sub ShowDocuments(ByVal oZat As FIN_Zatvaranje)
        lblDoc1.Text = "Transakcija: " & oZat.TRANSACTION_ID
        lblDoc2.Text = "Transakcija 2: " & oZat.TRANSACTION_ID2
    End Sub

End Class

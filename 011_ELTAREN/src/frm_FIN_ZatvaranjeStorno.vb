''' <summary>
''' Closing of type 3: a bill closed by its cancelling (storno) bill.
''' </summary>
Public Class frm_FIN_ZatvaranjeStorno
    Inherits frm_FIN_ZATVARANJE_BASE

    Public Sub New()
        MyBase.New()
        Me.Text = "Zatvaranje stornom"
    End Sub

    Protected Overrides Sub ShowDocuments(ByVal oZat As FIN_Zatvaranje)
        lblDoc1.Text = "Račun: " & If(oZat.BILL_NAME, "")
        lblDoc2.Text = "Storno račun: " & If(oZat.BILL_2_NAME, "")
    End Sub

End Class

''' <summary>
''' Closing of type 2: compensation of an outgoing bill against an incoming bill.
''' </summary>
Public Class frm_FIN_ZatvaranjeKompenzacija
    Inherits frm_FIN_ZATVARANJE_BASE

    Public Sub New()
        MyBase.New()
        Me.Text = "Kompenzacija"
    End Sub

    Protected Overrides Sub ShowDocuments(ByVal oZat As FIN_Zatvaranje)
        lblDoc1.Text = "Račun: " & If(oZat.BILL_NAME, "")
        lblDoc2.Text = "Ulazni račun: " & If(oZat.BILL_ULAZNI, "")
    End Sub

End Class

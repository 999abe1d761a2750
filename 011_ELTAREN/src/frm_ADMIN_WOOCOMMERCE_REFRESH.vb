''' <summary>
''' WooCommerce connection of this computer (G_Postavke_LOCAL WOOCOMERCE_URL / _KEY / _SECRET, read by
''' WooCommerceAPI) and the stock/new-article switches of the sync (DB_SETTINGS WOOCOMERCE_*). Spremi refuses
''' an address that is not an http(s) URL. The store is not contacted here.
''' </summary>
Public Class frm_ADMIN_WOOCOMMERCE_REFRESH
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("WooCommerce - veza")
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        Dim d As Func(Of Object) = Function() G_Postavke_DB
        AddField(l, "WOOCOMERCE_URL", "Adresa trgovine (URL)")
        AddField(l, "WOOCOMERCE_KEY", "Consumer key")
        AddField(l, "WOOCOMERCE_SECRET", "Consumer secret")
        AddField(d, "WOOCOMERCE_WARHOUSE_SINC", "Sinkronizacija stanja skladišta", "WOOCOMERCE_WARHOUSE_SINC")
        AddField(d, "WOOCOMERCE_CREATE_NEW", "Kreiranje novih artikala u trgovini", "WOOCOMERCE_CREATE_NEW")
        FinishLayout()
        CType(FieldControl("WOOCOMERCE_SECRET"), TextBox).UseSystemPasswordChar = True
    End Sub

    Protected Overrides Function ValidateData() As String
        Dim s As String = FieldControl("WOOCOMERCE_URL").Text.Trim
        Dim u As Uri = Nothing
        If s <> "" AndAlso Not (Uri.TryCreate(s, UriKind.Absolute, u) AndAlso (u.Scheme = "http" Or u.Scheme = "https")) Then
            Return "Adresa trgovine mora biti http(s) adresa, npr. https://trgovina.hr/"
        End If
        Return MyBase.ValidateData()
    End Function
End Class

''' <summary>
''' Web shop connection of this computer (G_Postavke_LOCAL EXTERN_MYSQL_WEB_SHOP, its type index and the
''' refresh interval) and the shop's table suffix (DB_SETTINGS FIN_WOOCOMERCE_TABLE_SUFIX), opened from the
''' order lists before an order import. Spremi refuses a connection string that cannot be read or a
''' negative interval. The shop itself is not contacted here.
''' </summary>
Public Class frm_ADMIN_WEB_SHOP
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Web shop - veza")
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(l, "EXTERN_MYSQL_WEB_SHOP", "Veza na bazu web shopa (MySQL)")
        AddField(l, "EXTERN_MYSQL_WEB_SHOP_TYPE_INDEX", "Vrsta web shopa (indeks)")
        AddField(l, "WEB_AUTOREFRESH_MIN", "Osvježavanje (minuta)")
        AddField(Function() G_Postavke_DB, "FIN_WOOCOMERCE_TABLE_SUFIX", "Sufiks tablica web shopa", "FIN_WOOCOMERCE_TABLE_SUFIX")
        FinishLayout()
    End Sub

    Protected Overrides Function ValidateData() As String
        Dim s As String = FieldControl("EXTERN_MYSQL_WEB_SHOP").Text.Trim
        If s <> "" Then
            Try
                Dim cs As New Data.Common.DbConnectionStringBuilder()
                cs.ConnectionString = s
            Catch ex As Exception
                Return "Neispravan niz za spajanje na bazu web shopa: " & ex.Message
            End Try
        End If
        If CType(FieldControl("WEB_AUTOREFRESH_MIN"), NumericUpDown).Value < 0 Then Return "Interval osvježavanja ne može biti negativan!"
        Return MyBase.ValidateData()
    End Function
End Class

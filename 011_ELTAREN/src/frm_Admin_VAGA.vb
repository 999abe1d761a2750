''' <summary>
''' Scale settings of this computer (G_Postavke_LOCAL): scale type (0 none, 1 Mettler Toledo, 2 Digitron),
''' its COM port number and the template of weight barcodes. Spremi refuses an unknown type or, with a
''' scale, a COM port outside 1-256, and saves the settings file (frm_Djelatnik_Vaga reads them).
''' </summary>
Public Class frm_Admin_VAGA
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Postavke vage")
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(l, "PERIFERIJA_VAGA_TYPE", "Vrsta vage (0 nema, 1 Mettler Toledo, 2 Digitron)")
        AddField(l, "PERIFERIJA_VAGA_COM_PORT_NUM", "COM port vage (broj)")
        AddField(l, "FIN_BARCODE_WEIGT_TEMPLATE", "Predložak barkoda s težinom")
        FinishLayout()
    End Sub

    Protected Overrides Function ValidateData() As String
        Dim iType As Integer = CInt(CType(FieldControl("PERIFERIJA_VAGA_TYPE"), NumericUpDown).Value)
        Dim iPort As Integer = CInt(CType(FieldControl("PERIFERIJA_VAGA_COM_PORT_NUM"), NumericUpDown).Value)
        If iType < 0 Or iType > 2 Then Return "Nepoznata vrsta vage (0, 1 ili 2)!"
        If iType > 0 AndAlso (iPort < 1 Or iPort > 256) Then Return "COM port vage mora biti između 1 i 256!"
        FieldControl("FIN_BARCODE_WEIGT_TEMPLATE").Text = FieldControl("FIN_BARCODE_WEIGT_TEMPLATE").Text.Trim.ToUpper
        Return MyBase.ValidateData()
    End Function
End Class

''' <summary>
''' Retail settings: the retail warehouse of this computer (varConfig_MALOPRODAJA, file
''' str_CONFIG_FILE_NAME_Maloprodaja) and the local retail switches (G_Postavke_LOCAL MP_*). The warehouse
''' is chosen from the warehouse list and must exist.
''' </summary>
Public Class frm_ADMIN_MALOPRODAJA
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Postavke maloprodaje")
        ' This runs before the first AddField so that the retail config object is initialised
        ' before a field is bound to it.
        If varConfig_MALOPRODAJA Is Nothing Then Init_Config_Maloprodaja()
        ' Only this field binds to varConfig_MALOPRODAJA. The fields below bind to
        ' G_Postavke_LOCAL, which this form's SaveTargets does not serialize.
        AddField(Function() varConfig_MALOPRODAJA, "SKLADISTE_ID", "Skladište maloprodaje (ID)")
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(l, "MP_HAVE_PONUDE", "Maloprodaja ima ponude")
        AddField(l, "MP_MPC_CHANGE_FOR_USLUGA", "Promjena MPC za usluge")
        AddField(l, "MP_REKAPITULACIJA_UTRZAKA_FOOL", "Puna rekapitulacija utržaka")
        AddField(l, "MP_RACUN_OTPREMNICA_PRINT", "Ispis računa-otpremnice")
        AddField(l, "FIN_MP_HAVE_PRIJENOS_VP", "Prijenos u veleprodaju")
        AddField(l, "FIN_MP_SKLADISTE_CHANGE", "Promjena skladišta na računu")
        AddField(l, "MP_STOP_MIN_KOLICINA", "Zaustavi prodaju ispod minimalne količine")
        AddField(l, "ALERT_MIN_KOLICINA", "Upozorenje na minimalnu količinu")
        AddField(l, "ALERT_NEGATIVNA_MARZA", "Upozorenje na negativnu maržu")
        AddField(l, "OPCIJA_BRZOG_ZATVARANJA_RACUNA", "Brzo zatvaranje računa")
        AddField(l, "MALOPRODAJA_EXPLORER_BAR", "Izbornik maloprodaje")
        AddAction("Skladište...", AddressOf btnSkladiste_Click)
        FinishLayout()
    End Sub

    Private Sub btnSkladiste_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_RM_SkladisteLista(True, 0)
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
            CType(FieldControl("SKLADISTE_ID"), NumericUpDown).Value = frm.CHOSED_ID
        End If
        frm.Dispose()
    End Sub

    Protected Overrides Function ValidateData() As String
        ' The check uses the value shown in the control, not the config object, so a warehouse
        ' chosen but not yet saved is the one that gets checked.
        Dim iID As Integer = CInt(CType(FieldControl("SKLADISTE_ID"), NumericUpDown).Value)
        If iID <= 0 Then Return "Odaberite skladište maloprodaje!"
        ' An ID above 0 still fails if the warehouse loaded for it has an empty NAZIV. For ID 5
        ' the message is "Skladište 5 ne postoji!". Base validation runs only after both checks
        ' pass.
        If String.IsNullOrEmpty(New RM_Skladiste(iID).NAZIV) Then Return "Skladište " & iID & " ne postoji!"
        Return MyBase.ValidateData()
    End Function

    Protected Overrides Sub SaveTargets()
        ' The oSKLADISTE object is rebuilt from SKLADISTE_ID as it stands on the config object at
        ' this point, so the file stores the warehouse that matches the ID.
        varConfig_MALOPRODAJA.oSKLADISTE = New RM_Skladiste(varConfig_MALOPRODAJA.SKLADISTE_ID)
        ' The path is the application folder and the config file name joined by a backslash.
        modFile_SaveObject_Serialized(varConfig_MALOPRODAJA, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Maloprodaja)
    End Sub
End Class

''' <summary>
''' Look of the POS bill (varConfig_IZGLED_RACUNA, file str_CONFIG_FILE_NAME_IzgledRacuna): which header and
''' footer data, logo and barcode the POS printer prints. Spremi writes the file; IsChanged tells the
''' control centre to reload the settings.
''' </summary>
Public Class frm_ADMIN_ISPIS_POS
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Postavke ispisa POS računa")
        If varConfig_IZGLED_RACUNA Is Nothing Then Init_Config_IZGLED_RACUNA()
        ' Fields are bound through t, a function returning varConfig_IZGLED_RACUNA, rather than
        ' the object itself, so whatever the global holds when t is called is used. The global is
        ' initialised just above if it is still Nothing.
        Dim t As Func(Of Object) = Function() varConfig_IZGLED_RACUNA
        AddField(t, "var_CONFIG_Printer_BillHeaderCentered", "Zaglavlje centrirano")
        AddField(t, "var_CONFIG_Printer_BillHeader_Show_ImeKafica", "Ispis naziva objekta")
        AddField(t, "var_CONFIG_Printer_BillHeader_Show_KaficType", "Ispis vrste objekta")
        AddField(t, "var_CONFIG_Printer_BillHeader_Show_KaficAddressPlace", "Ispis adrese objekta")
        AddField(t, "var_CONFIG_Printer_BillHeader_Show_CompanyName", "Ispis naziva tvrtke")
        AddField(t, "var_CONFIG_Printer_BillHeader_Show_CompanyAddressPlace", "Ispis adrese tvrtke")
        AddField(t, "var_CONFIG_Printer_BillHeader_Show_Company_MB", "Ispis MB tvrtke")
        AddField(t, "var_CONFIG_Printer_BillHeader_Show_Company_OIB", "Ispis OIB-a tvrtke")
        AddField(t, "var_CONFIG_Printer_BillHeader_Show_CompanyVlasnik", "Ispis vlasnika")
        AddField(t, "var_CONFIG_Printer_Bill_Show_Table", "Ispis stola")
        AddField(t, "var_CONFIG_Printer_Bill_Show_Konobar", "Ispis djelatnika")
        AddField(t, "var_CONFIG_Printer_Show_KasaName", "Ispis oznake kase")
        AddField(t, "var_CONFIG_Printer_Show_NacinPlacanja", "Ispis načina plaćanja")
        AddField(t, "var_CONFIG_Printer_Show_Narucitelj", "Ispis naručitelja")
        AddField(t, "var_CONFIG_Printer_Show_Sat", "Ispis vremena")
        AddField(t, "var_CONFIG_Printer_Show_REKAP_POREZA", "Rekapitulacija poreza")
        AddField(t, "var_CONFIG_Printer_Show_EURO", "Ispis iznosa u EUR")
        AddField(t, "var_CONFIG_Printer_PrintArticleListInTwoLines", "Stavke u dva retka")
        AddField(t, "var_CONFIG_Printer_BottomStrings_centered", "Podnožje centrirano")
        AddField(t, "var_CONFIG_Printer_OpenLadica", "Otvaranje ladice")
        AddField(t, "var_CONFIG_Printer_DoublePrintBill", "Dvostruki ispis računa")
        AddField(t, "var_CONFIG_Printer_Bill_Show_R", "Oznaka R računa (indeks)")
        AddField(t, "var_CONFIG_Printer_StatString_PDV_Included", "Tekst 'PDV uključen'")
        AddField(t, "var_CONFIG_Printer_StatString_END_MESSAGE_1", "Poruka na dnu 1")
        AddField(t, "var_CONFIG_Printer_StatString_END_MESSAGE_2", "Poruka na dnu 2")
        AddField(t, "var_CONFIG_Printer_Show_Image_LOGO", "Ispis logotipa")
        AddField(t, "var_CONFIG_Printer_Image_LOGO_Width", "Širina logotipa")
        AddField(t, "var_CONFIG_Printer_Image_LOGO_Height", "Visina logotipa")
        AddField(t, "var_CONFIG_Printer_Show_Image_BARCODE", "Ispis barkoda")
        AddField(t, "var_CONFIG_Printer_Image_BARCODE_Width", "Širina barkoda")
        AddField(t, "var_CONFIG_Printer_Image_BARCODE_Height", "Visina barkoda")
        FinishLayout()
    End Sub

    ''' <summary>
    ''' Only fields whose member name ends in _Width or _Height are checked, here the logo and
    ''' barcode sizes. A negative value such as -5 returns the message at once and skips the base
    ''' validation. 0 and positive values pass, and the base result decides everything else.
    ''' </summary>
    Protected Overrides Function ValidateData() As String
        For Each f As SettingField In m_Fields
            If (f.Member.EndsWith("_Width") Or f.Member.EndsWith("_Height")) AndAlso CDec(FieldValue(f)) < 0 Then
                Return "Širina i visina slike ne mogu biti negativne!"
            End If
        Next
        Return MyBase.ValidateData()
    End Function

    ''' <summary>
    ''' Saving writes only the bill-look object, serialized into the application folder under
    ''' str_CONFIG_FILE_NAME_IzgledRacuna. Nothing is reloaded here.
    ''' </summary>
    Protected Overrides Sub SaveTargets()
        modFile_SaveObject_Serialized(varConfig_IZGLED_RACUNA, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_IzgledRacuna)
    End Sub
End Class

''' <summary>
''' Offer (ponuda) settings: document folder, number prefix/suffix, days valid, numbering offset, default
''' text, print and edit switches (DB_SETTINGS, G_Postavke_DB) and the local offer templates and switches
''' (G_Postavke_LOCAL). Spremi refuses a missing folder or a negative validity.
''' </summary>
Public Class frm_Admin_Offer
    Inherits frm_ADMIN_SettingsBase

    ''' <summary>
    ''' Each getter is a lambda, so a field reads whichever object G_Postavke_DB or G_Postavke_LOCAL
    ''' holds when it is called, not the one present at construction.
    ''' </summary>
    Public Sub New()
        MyBase.New("Postavke ponuda")
        Dim d As Func(Of Object) = Function() G_Postavke_DB
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(d, "FIN_OFFER_PATH", "Mapa dokumenata ponuda", "FIN_OFFER_PATH", True)
        ' The property name and the settings key differ here (OFFER_PREFIX, FIN_OFFER_PREFIX);
        ' renaming one must keep the pair matched.
        AddField(d, "OFFER_PREFIX", "Prefiks broja ponude", "FIN_OFFER_PREFIX")
        AddField(d, "OFFER_SUFIX", "Sufiks broja ponude", "FIN_OFFER_SUFIX")
        AddField(d, "FIN_OFFER_DAYS_VALID", "Ponuda vrijedi (dana)", "FIN_OFFER_VALID")
        AddField(d, "FIN_OFFER_OFFSET", "Početni broj ponude (pomak)", "FIN_OFFER_OFFSET")
        AddField(d, "OFFER_DESCRIPTION", "Tekst ponude", "OFFER_DESCRIPTION")
        AddField(d, "FIN_OFFER_DESCRIPTION_EUR", "Tekst ponude (EUR)", "FIN_OFFER_DESCRIPTION_EUR")
        AddField(d, "TEMPLATE_OFFER", "Predložak ponude", "TEMPLATE_OFFER")
        AddField(d, "FIN_ALLOW_OFFER_CHANGE", "Dozvoljena izmjena ponude", "FIN_ALLOW_OFFER_CHANGE")
        AddField(d, "FIN_PRINT_OFFER_USER_CREATED", "Ispis djelatnika na ponudi", "FIN_PRINT_OFFER_USER_CREATED")
        ' Local fields take no key argument, unlike the G_Postavke_DB fields above.
        AddField(l, "TEMPLATE_OFFER_VP", "Lokalni predložak ponude VP")
        AddField(l, "TEMPLATE_OFFER_MP", "Lokalni predložak ponude MP")
        AddField(l, "FIN_PONUDA_HAVE_POTVRDA_PREUZ", "Potvrda preuzimanja uz ponudu")
        AddField(l, "FIN_COPPY_OFFER_DESC_TO_BILL", "Opis ponude prenesi na račun")
        FinishLayout()
    End Sub

    Protected Overrides Function ValidateData() As String
        ' A returned message refuses the save and skips the base checks; 0 days passes and -1 is
        ' refused, and this days check is reported before the offset check when both are negative.
        If CType(FieldControl("FIN_OFFER_DAYS_VALID"), NumericUpDown).Value < 0 Then Return "Broj dana valjanosti ponude ne može biti negativan!"
        If CType(FieldControl("FIN_OFFER_OFFSET"), NumericUpDown).Value < 0 Then Return "Početni broj ponude ne može biti negativan!"
        Return MyBase.ValidateData()
    End Function
End Class

''' <summary>
''' Central event hub: a caller invokes one of the _TRIGER methods, and each one raises its matching
''' event synchronously to every handler subscribed to this instance. Most triggers pass their
''' argument through unchanged. The company and contact triggers first split an object into an ID, a
''' display name and an OIB. No state is kept between calls, and raising an event with no
''' subscribers does nothing.
''' </summary>
Public Class cls_BaseEvents
    'OBAVIJEST O PODACIMA pročitanim na terminalu programa MERLIN
    Public Event MembershipDataRecived(sdata As String, isUlas As Boolean)
    'isUlas - da li se radi o ulasku ili ne. (Ispred pločice na ulaznom kontrolnom punktu ili ne)

    'KREIRANJE PONUDE IZ UPITA
    Public Event OfferFromUpit(oUpit As CRM_Note)
    'KREIRANJE REZERVACIJE IZ UPITA
    Public Event RezervacijaFromUpit(oUpit As CRM_Note)

    'KREIRANJE PROJEKTA IZ UPITA
    Public Event ProjectFromUpit(oUpit As CRM_Note)

    Public Event ShowOfferDetail(iOFFER_ID As Integer) 'prosljeđivanje naredbe za prikaz dokumentacija ponude
    Public Event ShowCompany_CRM_Options(iID As Integer, sName As String, sOIB As String)
    Public Event ShowContact_CRM_Options(iID As Guid, sName As String, sOIB As String)
    Public Event ShowUserEvidencije(oUser As BASE_User)
    Public Event ShowEvidencijaDetail(iEVID_ID As Integer)
    Public Event ShowProjectDetail(iPROJECT_ID As Integer)
    Public Event ShowRezervacijatDetail(iREZERVACIJA_ID As Integer)
    Public Event ShowRezervacijeZaSmjenu(iID As Integer)
    Public Event ShowSellerOrderDetail(iID As Integer)

    Sub ShowRezervacijatDetail_TRIGER(iREZERVACIJA_ID As Integer)
        RaiseEvent ShowRezervacijatDetail(iREZERVACIJA_ID)
    End Sub
    Sub ShowSellerOrderDetail_TRIGER(iREZERVACIJA_ID As Integer)
        RaiseEvent ShowSellerOrderDetail(iREZERVACIJA_ID)
    End Sub

    Sub ProjectDetail_TRIGER(iEVID_ID As Integer)
        RaiseEvent ShowProjectDetail(iEVID_ID)
    End Sub
    Sub EvidencijaDetail_TRIGER(iEVID_ID As Integer)
        RaiseEvent ShowEvidencijaDetail(iEVID_ID)
    End Sub
    ''' <summary>
    ''' The isUlaz flag is passed unchanged as the isUlas argument, so handlers get the same entry
    ''' or non-entry decision as the caller.
    ''' </summary>
    Sub MembershipDataRecived_TRIGER(sdata As String, isUlaz As Boolean)
        RaiseEvent MembershipDataRecived(sdata, isUlaz)
    End Sub
    Sub OfferFromUpit_TRIGER(oUpit As CRM_Note)
        RaiseEvent OfferFromUpit(oUpit)
    End Sub
    Sub RezervacijaFromUpit_TRIGER(oUpit As CRM_Note)
        RaiseEvent RezervacijaFromUpit(oUpit)
    End Sub
    Sub ProjectFromUpit_TRIGER(oUpit As CRM_Note)
        RaiseEvent ProjectFromUpit(oUpit)
    End Sub

    Sub OfferDetail_TRIGER(iOFFER_ID As Integer)
        RaiseEvent ShowOfferDetail(iOFFER_ID)
    End Sub
    Sub COMPANY_CRM_TRIGER(oCompany As BASE_Company)
        ' All three properties are read before raising, so a Nothing company throws here and no
        ' handler runs.
        RaiseEvent ShowCompany_CRM_Options(oCompany.Company_ID, oCompany.CompanyName, oCompany.OIB)
    End Sub
    Sub CONTACT_CRM_TRIGER(oCONTACT As BASE_Contact)
        ' The display name is the first name, a space, then the family name, so "Ana" and "Horvat"
        ' become "Ana Horvat". The contact ID is a Guid, unlike the Integer company ID.
        RaiseEvent ShowContact_CRM_Options(oCONTACT.Contact_ID, oCONTACT.FIRST_NAME + " " + oCONTACT.FamilyName, oCONTACT.OIB)
    End Sub
    Sub USER_EVIDENCIJE_TRIGER(oUser As BASE_User)
        RaiseEvent ShowUserEvidencije(oUser)
    End Sub
    Sub SMJENA_REZERVACIJA_TRIGER(iID As Integer)
        RaiseEvent ShowRezervacijeZaSmjenu(iID)
    End Sub
End Class

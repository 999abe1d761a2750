''' <summary>
''' Reservation editor used when reservations carry no article lines (G_Postavke_LOCAL.REZ_USE_REZERVACIJA_ARTIKALS
''' off): the same card as frm_REZ_RezervacijaItem2 (resource, time, guests, status, contact, SMS) with the
''' article-line grid hidden. Same modes (2 edit, 3 new) and ISChanged.
''' </summary>
Public Class frm_REZ_RezervacijaItem
    Inherits frm_REZ_RezervacijaItem2

    Public Sub New(ByRef myAppointmentEvent As REZ_ResoutceRezervacija, ByVal iMODE As Integer)
        MyBase.New(myAppointmentEvent, iMODE)
        grdStavke.Visible = False
    End Sub

End Class

''' <summary>
''' Holds one company record as public read-write properties: numeric and text identifiers, a
''' last-change DateTime with a Long sequence value, single nested objects, and arrays of nested
''' objects such as Promjene. Nothing here validates or links the values, and every object and array
''' property stays Nothing until it is assigned. oib and scn_zadnje_izmjene are Long, while mbs and
''' mb are Integer.
''' </summary>
Public Class CompanyDetail
    Public Property mbs As Integer
    Public Property status As Integer
    Public Property sud_nadlezan As SudNadlezan
    Public Property sud_sluzba As SudSluzba
    Public Property oib As Long
    Public Property mb As Integer
    Public Property potpuni_mbs As String
    Public Property potpuni_oib As String
    Public Property ino_podruznica As Integer
    Public Property stecajna_masa As Integer
    Public Property likvidacijska_masa As Integer
    Public Property glavna_djelatnost As Integer
    Public Property vrijeme_zadnje_izmjene As DateTime
    Public Property scn_zadnje_izmjene As Long
    Public Property postupak As Postupak
    Public Property tvrtka As Tvrtka
    Public Property skracena_tvrtka As SkracenaTvrtka
    Public Property sjediste As Sjediste
    Public Property email_adrese As EmailAdrese()
    Public Property pravni_oblik As PravniOblik
    Public Property predmeti_poslovanja As PredmetiPoslovanja()
    Public Property temeljni_kapitali As TemeljniKapitali()
    Public Property gfi As Gfi()
    Public Property promjene As Promjene()

End Class

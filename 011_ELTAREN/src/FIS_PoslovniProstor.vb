' Builds, stores and reloads one business-premises registration for the CIS system and reads back
' that system's reply. The public fields are the shared state: Refresh, or the New overload that
' takes an ID, fills them from DAL_DB_FINANCE, and GetXML turns them into the request document.
' GetXML reads only the string date fields, which no shown method fills, so the caller must set
' them first. After a reply is placed in XML_result, FillResultData copies its processing time and
' error text into Fisk_fis_vrijeme_obrade and Fisk_greska. Insert and Update write the fields and
' then call Refresh, so the object afterwards holds what the database returns.
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.mod_Log
Imports DRATATO.mod_FINANCE

Public Class FIS_PoslovniProstor
    '######################################### DEFAULT STVARI ##################################################### 
    Public ID As String 'PARENT ID IzvjesceZahtjev
    '## zaglavlje
    Public v_identifikator_poruke As String 'Identifikator poruke, G dužine 36 alfanumeričkih znakova u UUID-V1 ili V4 formatu. UUID identificira pojedinačnu poruku koja se šalje prema CIS-sustavu, a koja se prilikom ponovnih slanja (autonomno prema CIS-sustavu) ne mijenja. Za G_ koristi se velika slova
    ''' <summary>
    ''' GetXML does not read this Date; it sends v_datum_slanja_string, so the caller keeps the two
    ''' in step.
    ''' </summary>
    Public v_datum_slanja_date As Date 
    Public v_datum_slanja_string As String 'Datum vrijeme slanja, G, format YYYY-MM-DDThh:mm:ss (ISO 8601)
    '## / zaglavlje
    '## PP
    Public v_oib_obveznika As String 'Obvezno, G dužine 11 brojaka
    Public v_oznaka_poslovnog_prostora As String 'Oznaka poslovnog prostora koji se prijavljuje, G dužine do 20 alfanumeričkih znakova
    '## adr pp
    Public v_adresa_ulica As String 'Naziv ulice, G do 50 ALNUM znakova (slova A-Ž, a-ž, brojaka 0-9 te posebnih znakova ‘-‘, ‘.’,’(‘,’)’,’/’),
    Public v_adresa_broj As String 'Kućni broj, G do 12 ALNUM znakova 
    Public v_adresa_dodatak_broju As String 'Kućni broj dodatak, O do 2 alfa znaka (slova A-Ž, a-ž) bez posebnih znakova i razmaka 
    Public v_adresa_broj_poste As String 'Broj poste, - OBAVEZNO do 5 brojki
    Public v_adresa_naselje As String 'Naselje, G do 40 slova A-Ž, a-ž, brojaka 0-9 te posebnih znakova ‘-‘, ‘.’, „(„, „)“, „/“),
    Public v_adresa_opcina As String 'Općina, G do 40 slova A-Ž, a-ž, brojaka 0-9 te posebnih znakova ‘-‘, ‘.’, „(„, „)“, „/“)
    ''' <summary>
    ''' The constructor leaves this Nothing and only Refresh sets it. When it is non-empty, GetXML
    ''' sends it as OstaliTipoviPP in place of the whole street address.
    ''' </summary>
    Public v_adresa_OSTALI_TIPOVI As String
    '## / adr pp
    Public v_radno_vrijeme As String 'OBAVEZNO, - do 100 znakova slova A-Ž, a-ž, brojaka 0-9 te posebnih znakova ‘-‘, ‘.’,, „:“. 
    Public v_datum_pocetka_primjene_date As Date 'OBAVEZNO, - datum u formatu DD.MM.YYYY H si 
    Public v_datum_pocetka_primjene_string As String 'OBAVEZNO, - datum u formatu DD.MM.YYYY H si 
    ''' <summary>
    ''' GetXML sends a closing mark only when this is "Z" in either case; any other value, including
    ''' empty, sends none.
    ''' </summary>
    Public v_zatvaranje_prostora As String = "" 'G

    Public v_specificna_namjena As String 'G
    '## / PP
    '########################################## RESULT #########################################################
    Public XML_zahtjev As System.Xml.XmlDocument
    Public XML_zahtjev_potpisani As System.Xml.XmlDocument
    Public XML_zahtjev_with_SOAP As System.Xml.XmlDocument
    ''' <summary>
    ''' This must hold the reply before FillResultData is called, because both reader functions
    ''' query it directly.
    ''' </summary>
    Public XML_result As System.Xml.XmlDocument
    ''' <summary>
    ''' This is filled from the first DatumVrijeme element of the reply. It stays Date.MinValue when
    ''' the reply has no such element.
    ''' </summary>
    Public Fisk_fis_vrijeme_obrade As Date 'vrijeme obrade hash-a
    Public Fisk_greska As String 'opis greške
    ''' <summary>
    ''' Only Refresh sets this, from pp_active; GetActual_PoslovniProstorObj uses that column to
    ''' choose a row but does not copy it here.
    ''' </summary>
    Public IS_ACTIVE As Boolean 'da li je aktivno

    ''' <summary>
    ''' SLJEDIVOST and NAZIV_POSLOVNOG_PROSTORA are loaded only by Refresh, and GetXML does not send
    ''' either one.
    ''' </summary>
    Public SLJEDIVOST As String
    Public NAZIV_POSLOVNOG_PROSTORA As String

    Public Sub New()
        Me.ID = ""
        '## zaglavlje
        Me.v_identifikator_poruke = ""
        Me.v_datum_slanja_date = Date.MinValue
        Me.v_datum_slanja_string = ""
        '## pp
        Me.v_oib_obveznika = ""
        Me.v_oznaka_poslovnog_prostora = ""
        '## adr pp
        Me.v_adresa_ulica = ""
        Me.v_adresa_broj = ""
        Me.v_adresa_dodatak_broju = ""
        Me.v_adresa_broj_poste = ""
        Me.v_adresa_naselje = ""
        Me.v_adresa_opcina = ""
        '## /pp
        Me.v_radno_vrijeme = ""
        Me.v_datum_pocetka_primjene_date = Date.MinValue
        Me.v_datum_pocetka_primjene_string = ""
        Me.v_zatvaranje_prostora = ""
        Me.v_specificna_namjena = ""
    End Sub

#Region " new commands  "

    ''' <summary>
    ''' The request is built as one string and then parsed, so any malformed value surfaces as a
    ''' parse error. That error is rethrown as "Greška GetXML!" with the original message.
    ''' </summary>
    Public Function GetXML() As System.Xml.XmlDocument
        Try
            Dim Xdoc As New System.Xml.XmlDocument
            Dim sXML As String = ""

            ' The Id attribute is "IK" followed by ID; for example, ID "15" gives Id="IK15".
            sXML = sXML & "<tns:PoslovniProstorZahtjev Id=""IK" & Me.ID & """ " & "xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"">"

            '## zaglavlje ()
            sXML = sXML & "<tns:Zaglavlje>"
            sXML = sXML & "<tns:IdPoruke>" & Me.v_identifikator_poruke & "</tns:IdPoruke>"
            sXML = sXML & "<tns:DatumVrijeme>" & Me.v_datum_slanja_string & "</tns:DatumVrijeme>"
            sXML = sXML & "</tns:Zaglavlje>"
            '## / zaglavlje ()

            '### poslovni prostor ()
            sXML = sXML & "<tns:PoslovniProstor>"

            sXML = sXML & "<tns:Oib>" & Me.v_oib_obveznika & "</tns:Oib>"
            sXML = sXML & "<tns:OznPoslProstora>" & Me.v_oznaka_poslovnog_prostora & "</tns:OznPoslProstora>"

            '####### adr pp  ()
            sXML = sXML & "<tns:AdresniPodatak>"
            ' In VB, a Nothing string compares equal to "", so objects that never loaded
            ' v_adresa_OSTALI_TIPOVI still take the street-address branch.
            If Me.v_adresa_OSTALI_TIPOVI = "" Then
                sXML = sXML & "<tns:Adresa>"
                ' Each address part that is empty is left out entirely, not sent as an empty
                ' element.
                If Me.v_adresa_ulica <> "" Then
                    sXML = sXML & "<tns:Ulica>" & System.Security.SecurityElement.Escape(Me.v_adresa_ulica) & "</tns:Ulica>"
                End If
                If Me.v_adresa_broj <> "" Then
                    sXML = sXML & "<tns:KucniBroj>" & System.Security.SecurityElement.Escape(Me.v_adresa_broj) & "</tns:KucniBroj>"
                End If
                If Me.v_adresa_dodatak_broju <> "" Then
                    sXML = sXML & "<tns:KucniBrojDodatak>" & System.Security.SecurityElement.Escape(Me.v_adresa_dodatak_broju) & "</tns:KucniBrojDodatak> "
                End If
                If Me.v_adresa_broj_poste <> "" Then
                    sXML = sXML & "<tns:BrojPoste>" & System.Security.SecurityElement.Escape(Me.v_adresa_broj_poste) & "</tns:BrojPoste>"
                End If
                If Me.v_adresa_naselje <> "" Then
                    sXML = sXML & "<tns:Naselje>" & System.Security.SecurityElement.Escape(Me.v_adresa_naselje) & "</tns:Naselje>"
                End If
                If Me.v_adresa_opcina <> "" Then
                    sXML = sXML & "<tns:Opcina>" & System.Security.SecurityElement.Escape(Me.v_adresa_opcina) & "</tns:Opcina>"
                End If
                sXML = sXML & "</tns:Adresa>"
            Else
                sXML = sXML & "<tns:OstaliTipoviPP>" & System.Security.SecurityElement.Escape(v_adresa_OSTALI_TIPOVI) & "</tns:OstaliTipoviPP>"
            End If
            sXML = sXML & "</tns:AdresniPodatak>"
            '####### / adr pp ()

            sXML = sXML & "<tns:RadnoVrijeme>" & System.Security.SecurityElement.Escape(Me.v_radno_vrijeme) & "</tns:RadnoVrijeme>"

            ' This sends the string field as it stands; v_datum_pocetka_primjene_date, which the
            ' loaders fill, is not converted here.
            sXML = sXML & "<tns:DatumPocetkaPrimjene>" & Me.v_datum_pocetka_primjene_string & "</tns:DatumPocetkaPrimjene>"
            ' The field is reset from Nothing so that ToUpper cannot throw; for example, "z" then
            ' produces the Z mark.
            If IsNothing(v_zatvaranje_prostora) Then v_zatvaranje_prostora = ""
            If Me.v_zatvaranje_prostora.ToUpper = "Z" Then
                sXML = sXML & "<tns:OznakaZatvaranja>Z</tns:OznakaZatvaranja>"
            End If
            If Me.v_specificna_namjena <> "" Then
                sXML = sXML & "<tns:SpecNamj>" & Me.v_specificna_namjena & "</tns:SpecNamj>"
            End If

            sXML = sXML & "</tns:PoslovniProstor>"
            '### / poslovni prostor ()

            sXML = sXML & "</tns:PoslovniProstorZahtjev>"

            ' Address and working-hours values are escaped; other field values are concatenated
            ' without escaping, so such a value holding "&" or "<" makes LoadXml throw. The error
            ' is rethrown below as "Greška GetXML!" with the original message.
            Xdoc.LoadXml(sXML)

            '#################################### log fajl
            Try
                ' The log goes to the configured directory when it exists; otherwise it goes to a
                ' "log" folder under the application path, which is created if needed. LogDir is
                ' then reused as the full file path, named as premises label_yyyyMMddHHmmss.txt.
                If Not G_Postavke_LOCAL.LOG_POREZNA_DISABLED Then
                    Dim LogDir As String = ""
                    If System.IO.Directory.Exists((G_Postavke_LOCAL.LogDirectory)) Then
                        LogDir = G_Postavke_LOCAL.LogDirectory
                    Else
                        If Not System.IO.Directory.Exists((G_ApplicationPath & "\log")) Then
                            System.IO.Directory.CreateDirectory((G_ApplicationPath & "\log"))
                        End If
                        LogDir = G_ApplicationPath & "\log"
                    End If
                    LogDir = LogDir & "\" & Me.v_oznaka_poslovnog_prostora.ToString & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt"
                    ' Any failure while saving the log is caught and ignored below, so the built
                    ' document is still returned.
                    Xdoc.Save(LogDir)
                End If
                
            Catch ex As Exception

            End Try
            '#################################### / log fajl

            Return Xdoc

        Catch ex As Exception
            Throw New Exception("Greška GetXML! " & " Greška: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The processing time is read before the error text, so an exception while reading the time
    ''' leaves Fisk_greska unchanged. Exceptions are shown in a message box and are not passed to
    ''' the caller.
    ''' </summary>
    Public Sub FillResultData()
        Try
            Fisk_fis_vrijeme_obrade = XML_DohvatiVrijemeObrade() 'get value

            Fisk_greska = XML_DohvatiGresku() 'get error descr.

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '##### dohvat odgovora url-a
    Private Function XML_DohvatiGresku() As String
        Try
            ' GetElementsByTagName matches the qualified name, so these lookups find nodes only
            ' when the reply uses the "tns" prefix. Only the first match of each name is used.
            Dim objNodes As System.Xml.XmlNodeList = Me.XML_result.GetElementsByTagName("tns:SifraGreske")
            Dim messegeNodes As System.Xml.XmlNodeList = Me.XML_result.GetElementsByTagName("tns:PorukaGreske")
            Dim SifraGreske As String = ""
            Dim PorukaGreske As String = ""
            If objNodes.Count <> 0 Then
                SifraGreske = objNodes(0).InnerText
            End If
            If messegeNodes.Count <> 0 Then
                PorukaGreske = messegeNodes(0).InnerText
            End If
            ' An empty result means the reply carried no error. Otherwise, code A with message B
            ' gives "Greška: (A) - B".
            If SifraGreske = "" And PorukaGreske = "" Then Return ""
            Return "Greška: " & "(" & SifraGreske & ") - " & PorukaGreske
        Catch ex As Exception
            Throw New Exception("Greška u dohvaćanju opisa greške iz povratne poruke! " & " Greška: " & ex.Message)
        End Try
    End Function

    Private Function XML_DohvatiVrijemeObrade() As Date
        Try
            ' A Date set to Nothing is Date.MinValue, which is returned when the reply has no
            ' DatumVrijeme.
            Dim obj_result As Date = Nothing
            Dim objNodes As System.Xml.XmlNodeList = Me.XML_result.GetElementsByTagName("tns:DatumVrijeme")
            If objNodes.Count <> 0 Then
                Dim datetime_string As String = objNodes(0).InnerText
                obj_result = Get_Date_FromWebServiceString(datetime_string)
            End If
            Return obj_result
        Catch ex As Exception
            Throw New Exception("Greška u dohvaćanju vremena obrade iz povratne poruke! " & " Greška: " & ex.Message)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Every active row overwrites obj, so the last active row in the table wins. When no row is
    ''' active, or an exception is caught and logged, the result is Nothing. This method never reads
    ''' or changes Me. It does not fill v_adresa_OSTALI_TIPOVI, SLJEDIVOST, NAZIV_POSLOVNOG_PROSTORA
    ''' or IS_ACTIVE.
    ''' </summary>
    Public Function GetActual_PoslovniProstorObj(inDTable As DataTable) As FIS_PoslovniProstor
        Try
            Dim row_counter As Integer = 0
            Dim obj As FIS_PoslovniProstor = Nothing
            For row_counter = 0 To inDTable.Rows.Count - 1

                ' The value of pp_active is used directly as the Boolean condition, so it must
                ' convert to Boolean.
                If GetValue(inDTable.Rows(row_counter), "pp_active") Then
                    obj = New FIS_PoslovniProstor
                    obj.ID = GetValue(inDTable.Rows(row_counter), "pp_id")
                    '## zaglavlje
                    obj.v_identifikator_poruke = GetValue(inDTable.Rows(row_counter), "pp_uuid")
                    obj.v_datum_slanja_date = GetValue(inDTable.Rows(row_counter), "pp_vrijeme_slanja")

                    '## pp
                    obj.v_oib_obveznika = GetValue(inDTable.Rows(row_counter), "pp_oib")
                    obj.v_oznaka_poslovnog_prostora = GetValue(inDTable.Rows(row_counter), "pp_oznaka")

                    '## adr pp
                    obj.v_adresa_ulica = GetValue(inDTable.Rows(row_counter), "pp_adr_ulica")
                    obj.v_adresa_broj = GetValue(inDTable.Rows(row_counter), "pp_adr_kucni_broj")
                    obj.v_adresa_dodatak_broju = GetValue(inDTable.Rows(row_counter), "pp_adr_dodatak_broju")
                    obj.v_adresa_broj_poste = GetValue(inDTable.Rows(row_counter), "pp_adr_broj_poste")
                    obj.v_adresa_naselje = GetValue(inDTable.Rows(row_counter), "pp_adr_naselje")
                    obj.v_adresa_opcina = GetValue(inDTable.Rows(row_counter), "pp_adr_opcina")

                    '## /pp
                    obj.v_radno_vrijeme = GetValue(inDTable.Rows(row_counter), "pp_radno_vrijeme")
                    obj.v_datum_pocetka_primjene_date = GetValue(inDTable.Rows(row_counter), "pp_datum_pocetka")
                    '###
                    obj.v_zatvaranje_prostora = GetStringValue(inDTable.Rows(row_counter), "pp_oznaka_zatvaranja")
                    obj.v_specificna_namjena = GetValue(inDTable.Rows(row_counter), "pp_spec_namjena")
                    '########################################################

                End If
            Next

            Return obj
        Catch ex As Exception
            ErrorFileWrite("234232312" + vbNewLine + ex.ToString)
            Return Nothing
        End Try
    End Function

#Region " base commands "
    ''' <summary>
    ''' This loads the record at once, so a missing or invalid ID fails here inside Refresh rather
    ''' than later.
    ''' </summary>
    Public Sub New(iID As Integer)
        Me.ID = CType(iID, String)

        Refresh()

    End Sub

    ''' <summary>
    ''' ID must convert to Integer, or the lookup throws. When no rows come back, every field keeps
    ''' its current value; when several rows come back, the last row's values remain.
    ''' </summary>
    Public Sub Refresh()
        Dim db_F_LOKAL_DATADB As New DAL_DB_FINANCE(G_ConString)

        Try

            Dim dtable As DataTable = db_F_LOKAL_DATADB.FIN_POSLOVNIPROSTOR_GetByID(CType(Me.ID, Integer))
            Dim row_counter As Integer = 0

            For row_counter = 0 To dtable.Rows.Count - 1
                Me.IS_ACTIVE = GetValue(dtable.Rows(row_counter), "pp_active")

                Me.ID = GetValue(dtable.Rows(row_counter), "pp_id")
                '## zaglavlje
                Me.v_identifikator_poruke = GetValue(dtable.Rows(row_counter), "pp_uuid")
                Me.v_datum_slanja_date = GetValue(dtable.Rows(row_counter), "pp_vrijeme_slanja")

                '## pp
                Me.v_oib_obveznika = GetValue(dtable.Rows(row_counter), "pp_oib")
                Me.v_oznaka_poslovnog_prostora = GetValue(dtable.Rows(row_counter), "pp_oznaka")

                '## adr pp
                Me.v_adresa_ulica = GetValue(dtable.Rows(row_counter), "pp_adr_ulica")
                Me.v_adresa_broj = GetValue(dtable.Rows(row_counter), "pp_adr_kucni_broj")
                Me.v_adresa_dodatak_broju = GetValue(dtable.Rows(row_counter), "pp_adr_dodatak_broju")
                Me.v_adresa_broj_poste = GetValue(dtable.Rows(row_counter), "pp_adr_broj_poste")
                Me.v_adresa_naselje = GetValue(dtable.Rows(row_counter), "pp_adr_naselje")
                Me.v_adresa_opcina = GetValue(dtable.Rows(row_counter), "pp_adr_opcina")

                '## /pp
                Me.v_radno_vrijeme = GetValue(dtable.Rows(row_counter), "pp_radno_vrijeme")
                Me.v_datum_pocetka_primjene_date = GetValue(dtable.Rows(row_counter), "pp_datum_pocetka")
                '###
                Me.v_zatvaranje_prostora = GetValue(dtable.Rows(row_counter), "pp_oznaka_zatvaranja")
                Me.v_specificna_namjena = GetValue(dtable.Rows(row_counter), "pp_spec_namjena")
                Me.v_adresa_OSTALI_TIPOVI = GetValue(dtable.Rows(row_counter), "PP_ADR_OSTALI_TIP")
                Me.SLJEDIVOST = GetValue(dtable.Rows(row_counter), "PP_SLJEDIVOST")
                Me.NAZIV_POSLOVNOG_PROSTORA = GetValue(dtable.Rows(row_counter), "PP_NAZIV")
            Next

        Catch ex As Exception
            ' The exception is rethrown as a new Exception that carries the same message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub Insert()

        Dim db_F_LOKAL_DATADB As New DAL_DB_FINANCE(G_ConString)

        Try

            ' The value returned by the insert becomes ID, and the Refresh that follows reloads
            ' the stored row by that ID.
            Me.ID = db_F_LOKAL_DATADB.FIN_POSLOVNIPROSTOR_Insert(Me)

            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub Update()
        Dim db_F_LOKAL_DATADB As New DAL_DB_FINANCE(G_ConString)
        Try

            db_F_LOKAL_DATADB.FIN_POSLOVNIPROSTOR_Update(Me)
            ' The reload replaces local values with what the database returns after the update.
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim db_F_LOKAL_DATADB As New DAL_DB_FINANCE(G_ConString)
        Try

            ' Only the stored row is removed; the fields of this object keep their values.
            db_F_LOKAL_DATADB.FIN_POSLOVNIPROSTOR_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region
End Class

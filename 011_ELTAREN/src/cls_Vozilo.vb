' Holds one vehicle record as public fields and moves it between the database and the UI through a
' DAL_DB_SERVIS object rebuilt from G_ConString on every call. Refresh loads the fields by ID, and
' Insert, Update and Delete pass the object or its ID back to the same layer. ID links all of
' these calls, so it must be set before Refresh, Update or Delete. GetVoziloData turns the filled
' fields into a labelled multi-line text. GetDocumentPath maps ID to a per-vehicle folder under a
' configured base path and creates that folder if needed.
Imports DRATATO

Public Class cls_Vozilo

    ''' <summary>
    ''' Replaced with a new instance at the start of each database method, so no connection state
    ''' carries over between calls.
    ''' </summary>
    Private m_oDB As DAL_DB_SERVIS
    ''' <summary>
    ''' Stays 0 on an object made with the parameterless constructor until Insert stores the value
    ''' the data layer returns.
    ''' </summary>
    Public ID As Integer

    Public MARKA As String
    Public MODEL As String
    Public REGISTRACIJA As String
    ''' <summary>
    ''' 0 means unset: GetVoziloData leaves it out when it is 0.
    ''' </summary>
    Public GODISTE As Integer
    Public KW As String
    Public MOTOR As String
    Public MOTOR_KODNA_OZNAKA As String
    Public GUME As String
    Public CCM As String
    Public SASIJA As String
    Public BOJA As String
    ''' <summary>
    ''' Date.MinValue, the default, means unset, and GetVoziloData skips it.
    ''' </summary>
    Public TEHNICKI As Date
    Public VLASNIK_COMPANY_ID As Integer
    Public VLASNIK_CONTACT_ID As Guid
    Public CONTACT_NAME As String
    Public COMPANY_NAME As String
    Public NAPOMENA As String

    ''' <summary>
    ''' Only Refresh sets this, so it stays Nothing on objects that were never loaded.
    ''' </summary>
    Public NAZIV As String 'model & registration

    'Dodatni podaci
    Public TEZINA As String
    Public ZEMLJA_PORIJEKLA As String
    ''' <summary>
    ''' Uses the same Date.MinValue unset rule as TEHNICKI.
    ''' </summary>
    Public DATUM_PRVA_TRGISTRACIJA As DateTime

    'dokumenti
    Public dtDocumentCounts As DataTable

    ''' <summary>
    ''' Returns the configured base folder plus ID, creating the ID subfolder on demand. It returns
    ''' "" when no base path is configured, when the base folder does not exist, or when creating
    ''' the subfolder fails.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim sDocPath As String = ""

        Try
            If G_Postavke_DB.SER_VOZILA_PATH.Trim <> "" Then
                sDocPath = G_Postavke_DB.SER_VOZILA_PATH.Trim

                'provjeri da li postoji
                If Not DirectoryExists(G_Postavke_DB.SER_VOZILA_PATH.Trim) Then
                    ' A missing base folder is not created here, because only the per-vehicle
                    ' subfolder may be created.
                    Return ""
                End If

                'Folder name
                If Not G_Postavke_DB.SER_VOZILA_PATH.Trim.EndsWith("\") Then sDocPath = sDocPath & "\"

                ' With a base of D:\Vozila and ID 42, the separator check adds "\" and the path
                ' becomes D:\Vozila\42. A base that already ends in "\" gets no second one.
                sDocPath = sDocPath & ID.ToString

                If Not DirectoryExists(sDocPath) Then
                    Dim oRes As ResultStruct = mod_IO_Files.CreateDirectory(sDocPath)
                    ' -1 is the failure code checked here. Any other code is treated as success
                    ' and the path is returned.
                    If oRes.iCodeID = -1 Then
                        Return ""
                    End If
                End If
                Return sDocPath
            End If
        Catch ex As Exception
            ' After the message is shown, control falls through and returns whatever sDocPath held
            ' when the exception was raised.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Return sDocPath
    End Function

    ''' <summary>
    ''' Builds one line per filled field, in a fixed order, as CRLF + label + space + value.
    ''' Non-empty output therefore starts with a line break, and a vehicle with nothing filled gives
    ''' "".
    ''' </summary>
    Public Function GetVoziloData() As String
        Dim sInfo As String = ""
        Dim sLangStr As String
        Try

            ' In VB, comparing Nothing with "" is True, so fields never loaded are skipped just
            ' like empty ones.
            If MARKA <> "" Then
                sLangStr = "Marka:"

                ' The hard-coded label is the default text, handed to SetControlStaticText
                ' together with its key before it is appended.
                SetControlStaticText(sLangStr, "SER_PREDMET_MARKA")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & MARKA
            End If

            If MODEL <> "" Then
                sLangStr = "Model:"
                SetControlStaticText(sLangStr, "SER_PREDMET_MODEL")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & MODEL
            End If

            If REGISTRACIJA <> "" Then
                sLangStr = "Registracija:"
                SetControlStaticText(sLangStr, "SER_PREDMET_REGIST")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & REGISTRACIJA
            End If

            ' A year of 0 is treated as not entered.
            If GODISTE <> 0 Then
                sLangStr = "Godina proizvodnje:"
                SetControlStaticText(sLangStr, "SER_PREDMET_GODINA")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & GODISTE.ToString
            End If

            If SASIJA <> "" Then
                sLangStr = "Broj šasije:"
                SetControlStaticText(sLangStr, "SER_PREDMET_BR_SASIJE")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & SASIJA.ToString
            End If

            If MOTOR <> "" Then
                sLangStr = "Motor:"
                SetControlStaticText(sLangStr, "SER_PREDMET_MOTOR")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & MOTOR.ToString
            End If

            If MOTOR_KODNA_OZNAKA <> "" Then
                sLangStr = "Kodna oznaka motora:"
                SetControlStaticText(sLangStr, "SER_PREDMET_MOTOR_KODNA_OZNAKA")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & MOTOR_KODNA_OZNAKA.ToString
            End If

            If CCM <> "" Then
                sLangStr = "Obujam u ccm:"
                SetControlStaticText(sLangStr, "SER_PREDMET_OBUJAM")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & CCM
            End If

            If KW <> "" Then
                sLangStr = "Snaga u kW:"
                SetControlStaticText(sLangStr, "SER_PREDMET_SNAGA")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & KW
            End If

            If GUME <> "" Then
                sLangStr = "Gume:"
                SetControlStaticText(sLangStr, "SER_PREDMET_GUME")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & GUME.ToString
            End If

            If TEZINA <> "" Then
                sLangStr = "Težina u kg:"
                SetControlStaticText(sLangStr, "SER_TEZINA")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & TEZINA
            End If

            If BOJA <> "" Then
                sLangStr = "Boja:"
                SetControlStaticText(sLangStr, "SER_PREDMET_BOJA")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & BOJA.ToString
            End If

            If ZEMLJA_PORIJEKLA <> "" Then
                sLangStr = "Zemlja porijekla:"
                SetControlStaticText(sLangStr, "SER_PREDMET_TEMLJA_PODRIJETLA")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & ZEMLJA_PORIJEKLA
            End If

            If NAPOMENA <> "" Then
                sLangStr = "Napomena:"
                SetControlStaticText(sLangStr, "BASE_NAPOMENA")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & NAPOMENA
            End If

            'Datumi
            If Not DATUM_PRVA_TRGISTRACIJA.Equals(Date.MinValue) Then
                sLangStr = "Datum prve registracije:"
                SetControlStaticText(sLangStr, "SER_PREDMET_DATE_FIRST_REGISTRATION")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & DateToString(DATUM_PRVA_TRGISTRACIJA)
            End If

            ' Both date checks compare against Date.MinValue, so a date that was never set adds no
            ' line.
            If Not TEHNICKI.Equals(Date.MinValue) Then
                sLangStr = "Zadnji tehnički pregled:"
                SetControlStaticText(sLangStr, "SER_PREDMET_DATE")
                sInfo &= Chr(13) & Chr(10) & sLangStr & " " & DateToString(TEHNICKI)
            End If

        Catch ex As Exception

        End Try

        ' Any exception above is swallowed, so the text built up to that point is returned.
        Return sInfo
    End Function

    ''' <summary>
    ''' Reads the row for the current ID from the first table of the returned DataSet.
    ''' </summary>
    Public Sub Refresh()
        m_oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            Dim oDS As DataSet = m_oDB.SER_VOZILO_GetByID(ID)
            Dim oDT As DataTable = oDS.Tables(0)
            ' With no matching row, every field keeps its previous value.
            If oDT.Rows.Count > 0 Then
                ' All fields come from row 0, so any extra rows are ignored.
                ID = GetValue(oDT.Rows(0), "VZ_ID")
                MARKA = GetStringValue(oDT.Rows(0), "VZ_MARKA")
                MODEL = GetStringValue(oDT.Rows(0), "VZ_MODEL")
                REGISTRACIJA = GetStringValue(oDT.Rows(0), "VZ_REGISTRACIJA")
                GODISTE = GetValue(oDT.Rows(0), "VZ_GODISTE")
                KW = GetStringValue(oDT.Rows(0), "VZ_KW")
                MOTOR = GetStringValue(oDT.Rows(0), "VZ_MOTOR")
                MOTOR_KODNA_OZNAKA = GetStringValue(oDT.Rows(0), "VZ_MOTOR_KODNA_OZNAKA")
                GUME = GetStringValue(oDT.Rows(0), "VZ_GUME")
                CCM = GetStringValue(oDT.Rows(0), "VZ_CCM")
                SASIJA = GetStringValue(oDT.Rows(0), "VZ_SASIJA")
                BOJA = GetStringValue(oDT.Rows(0), "VZ_BOJA")
                TEHNICKI = GetValue(oDT.Rows(0), "VZ_TEHNICKI")
                VLASNIK_COMPANY_ID = GetValue(oDT.Rows(0), "VZ_VLASNIK_COMPANY_ID")
                VLASNIK_CONTACT_ID = GetValue(oDT.Rows(0), "VZ_VLASNIK_CONTACT_ID")
                CONTACT_NAME = GetStringValue(oDT.Rows(0), "CONTACT_NAME")
                COMPANY_NAME = GetStringValue(oDT.Rows(0), "CompanyName")
                NAPOMENA = GetStringValue(oDT.Rows(0), "VZ_NAPOMENA")

                TEZINA = GetStringValue(oDT.Rows(0), "VZ_TEZINA")
                ZEMLJA_PORIJEKLA = GetStringValue(oDT.Rows(0), "VZ_ZEMLJA_PORIJEKLA")
                DATUM_PRVA_TRGISTRACIJA = GetValue(oDT.Rows(0), "VZ_DATUM_PRVA_TRGISTRACIJA")

                ' For MODEL "Golf" and REGISTRACIJA "ZG-123", NAZIV becomes "Golf - ZG-123".
                NAZIV = MODEL & " - " & REGISTRACIJA

                ' A second table, when present, supplies the document counts. Without it,
                ' dtDocumentCounts keeps whatever it held before.
                If oDS.Tables.Count > 1 Then
                    dtDocumentCounts = oDS.Tables(1)
                End If
            End If
        Catch ex As Exception
            ' Callers receive a plain Exception with the caught message and the caught exception's
            ' inner exception, so they cannot catch by the original exception type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the record immediately, so database errors from Refresh surface from this constructor.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub


    ''' <summary>
    ''' Leaves every field at its default, for building a new vehicle before Insert.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub Insert()
        m_oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            ' The data layer reads the whole object, and the ID it returns replaces the current
            ' one so that later Update or Delete calls target the new row.
            ID = m_oDB.SER_VOZILO_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        m_oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            ' Sends the current field values for the row identified by ID.
            m_oDB.SER_VOZILO_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        m_oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            ' Only ID is sent, so the field values on this object do not affect which row is
            ' deleted.
            m_oDB.SER_VOZILO_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

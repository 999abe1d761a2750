' Shared helpers for the application's forms: an offline-mode test, stripping of XML-reserved
' characters, an admin authorisation prompt, keyboard shortcut dispatch, rounding, the global
' search dialog with its CRM event handlers, date-lock and edit-right checks for several document
' types, saving of serialized settings, and an alert sound. The CanEdit functions build on
' IsDodumentLocked. Each one checks in a fixed order: year closed, then the optional date lock,
' then the logged user's right flag. Most checks read the shared G_Postavke_DB, G_Postavke_LOCAL
' and G_Korisnik_Logged objects. They tell the user why an action is refused through message boxes
' rather than exceptions.
Imports System.Data.SqlClient
Imports System.Media
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports DRATATO


Partial Public Module mod_Functions
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on COMPANY_CRM and CONTACT_CRM receive the search
    ''' form's events while it is open. It still points to the disposed form after Show_BASE_SEARCH
    ''' returns, until the next call replaces it.
    ''' </summary>
    Private WithEvents m_FRM_SEARCH As DRATATO.frm_BASE_SEARCH


    ''' <summary>
    ''' The local offline flag wins outright. Otherwise the mode counts as offline when a separate
    ''' online connection string is configured and differs from the local one. Both comparisons use
    ''' And, so both are evaluated.
    ''' </summary>
    Public Function IsOfflineMode() As Boolean
        If G_Postavke_LOCAL.SER_EQUIPMENT_MODE_IS_OFFLINE Then Return True
        If G_Postavke_DB.SER_EQUIPMENT_MODE_ONLINE_CONN_STRING <> "" And G_Postavke_DB.SER_EQUIPMENT_MODE_ONLINE_CONN_STRING <> G_Postavke_LOCAL.ConnectionString Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Drops the five characters &amp; &lt; &gt; ' " instead of escaping them, so the text loses
    ''' them. For example "a&lt;b &amp; 'c'" becomes "ab  c", with the two spaces around the
    ''' ampersand kept. All other characters, including control characters, pass through unchanged.
    ''' </summary>
    Public Function RemoveIllegalXMLCharacters(ByVal Content As String) As String
        Dim bTemp As New StringBuilder()

        ' check if string is nothing or empty, exit the function if so.
        If Content Is Nothing OrElse Content = String.Empty Then Return String.Empty

        Dim chrTemp As Char

        'Itterate through each character within the string, validating each
        For CurrPos As Integer = 0 To Content.Length - 1
            chrTemp = Content(CurrPos)
            ' determine if the parsed character is allowed to be within the
            ' XML document. If it is within the XML rules, then add it to
            ' the output variable.

            If chrTemp = "&" Or chrTemp = ">" Or chrTemp = "<" Or chrTemp = "'" Or chrTemp = """" Then
                ' Do not add this to your StringBuilder. Doing so would only
                ' introduce illegal XML into the var
            Else
                bTemp.Append(chrTemp)
            End If

        Next

        ' Return the converted string
        Return bTemp.ToString()

    End Function


#Region "Autentifikacija"
    ''' <summary>
    ''' Returns True only for an authorised admin. With AUTENTICATE_ON_BILL_CLOSE on, the user must
    ''' type a code that resolves to an admin user. With it off, the already logged-in user must be
    ''' an admin. Every refusal shows its own message and returns False, as does any exception.
    ''' user_id is ByRef so the caller learns who tried.
    ''' </summary>
    Public Function ADMINISTRATE_AUTENFIFICATION_CONTROL(Optional ByRef user_id As Integer = 0) As Boolean
        Try
            ' Loads the fiscal config on first use so the flag below can be read.
            If varConfig_FISKALIZACIJA Is Nothing Then mod_CONFIG.Init_Config_Fiskalizacija()
            If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True Then
                'korisnicke ovlasti
                Dim myForm As New DRATATO.frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                If myForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The typed code is trimmed and passed with action 123. The looked-up object
                    ' comes back through ResObj and is read only when IsOK is set.
                    Dim myFormGet As New DRATATO.frm_BASE_DB_Get()

                    myFormGet.SetAction(123, myForm.CHOSED_VALUE.Trim)
                    ' The code was already copied out of CHOSED_VALUE, so the input form can be
                    ' disposed before the lookup dialog runs.
                    myForm.Dispose()
                    myFormGet.ShowDialog()

                    If myFormGet.IsOK Then
                        Dim tmpReference As BASE_User = myFormGet.ResObj
                        ' user_id is assigned before the checks, so a refused non-admin user's ID
                        ' still reaches the caller. An ID of 0 means no user matched the code.
                        user_id = tmpReference.ID
                        If tmpReference.ID = 0 Then
                            MessageBox.Show("Nepoznat korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            myFormGet.Dispose()
                            Return False
                        ElseIf tmpReference.IsAdmin = False Then
                            MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            myFormGet.Dispose()
                            Return False
                        Else
                            myFormGet.Dispose()
                        End If
                    Else
                        ' A failed lookup shows the lookup form's own error text.
                        MessageBox.Show(myFormGet.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        myFormGet.Dispose()
                        Return False
                    End If
                Else
                    myForm.Dispose()
                    Return False
                End If
            Else
                ' In this mode user_id is set only for a refused user. For an admin it keeps
                ' whatever value the caller passed in.
                If G_Korisnik_Logged.IsAdmin = False Then
                    user_id = G_Korisnik_Logged.ID
                    MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

#End Region

#Region "SHORT_KEYS"

    ''' <summary>
    ''' Handles Ctrl+F, Ctrl+Z and Ctrl+O here. Any other key code goes to Mod_Main.ShowPrecaci. F,
    ''' Z or O pressed without Ctrl match their branch and do nothing. Any exception is swallowed,
    ''' so a failing shortcut shows nothing.
    ''' </summary>
    Public Sub ShowPrecaci(ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.F Then
                If e.Control Then Show_BASE_SEARCH()
            ElseIf e.KeyCode = Keys.Z Then
                If e.Control Then
                    ' Ctrl+Z opens the user-loads form only when the project management licence is
                    ' registered and PRO_TYPE_ID is 2.
                    If (G_LicenceStruct.IS_ProjectManagment_Registered = False) Then
                        MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    If G_Postavke_DB.PRO_TYPE_ID = 2 Then
                        Dim CRM As New frm_PROJ_USER_LOADS(False, Now)
                        CRM.ShowDialog()
                        CRM.Dispose()
                    End If
                End If
            ElseIf e.KeyCode = Keys.O Then
                If e.Control Then
                    ' Exits only when all three hold: the membership module is unlicensed, the
                    ' terminals table exists, and it has no rows. If the table is Nothing, the
                    ' form can still open when PRO_TYPE_ID is 2.
                    If (G_LicenceStruct.IS_Clanarine_Registered = False And G_MEMBERSHIP_TERMINALS IsNot Nothing AndAlso G_MEMBERSHIP_TERMINALS.Rows.Count = 0) Then
                        Exit Sub
                    End If
                    If G_Postavke_DB.PRO_TYPE_ID = 2 Then
                        Dim myForm As New frm_ITEM_LIST(False, 68, False, 600, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                        myForm.ShowDialog()
                        myForm.Dispose()
                    End If
                End If
            Else
                Call Mod_Main.ShowPrecaci(e)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Pushes the value 0.000001 away from zero before rounding, so a midpoint that Math.Round
    ''' would send to the even digit goes up in magnitude instead. For example, 0.125 to 2 places
    ''' gives 0.12 with plain Math.Round, but 0.125001 gives 0.13. Likewise -0.125 gives -0.13. No
    ''' return type is declared, so the Double is returned as Object.
    ''' </summary>
    Public Function RoundDecimal(ByVal dImput As Double, Optional ByVal decPlaces As Integer = 2)
        ' ovo je funkcija samo za osnovne mad operacije u jednom dijelu,
        Try
            If dImput > 0 Then
                dImput = Math.Round(dImput + 0.000001, decPlaces)
            Else
                dImput = Math.Round(dImput - 0.000001, decPlaces)
            End If



        Catch ex As Exception

        End Try
        Return dImput
    End Function

    Public Sub Show_BASE_SEARCH()
        Try
            ' Assigning the WithEvents field before ShowDialog makes CompanyCRM and ContactCRM
            ' events raised from the open dialog reach the handlers below.
            m_FRM_SEARCH = New DRATATO.frm_BASE_SEARCH(True)
            m_FRM_SEARCH.ShowDialog()
            m_FRM_SEARCH.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the CRM form for a company found by the search, keyed by an integer ID, as a modal
    ''' dialog over the search dialog.
    ''' </summary>
    Public Sub COMPANY_CRM(ByVal iID As Integer, ByVal sNaziv As String, ByVal sOIB As String) Handles m_FRM_SEARCH.CompanyCRM
        Try
            Dim myForm As New frm_FIN_CRM(iID, sNaziv, sOIB)
            myForm.ShowDialog()
            myForm.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as COMPANY_CRM, but for a contact keyed by a Guid, using the Guid constructor overload
    ''' of frm_FIN_CRM.
    ''' </summary>
    Public Sub CONTACT_CRM(ByVal gID As System.Guid, ByVal sNaziv As String, ByVal sOIB As String) Handles m_FRM_SEARCH.ContactCRM
        Try
            Dim myForm As New frm_FIN_CRM(gID, sNaziv, sOIB)
            myForm.ShowDialog()
            myForm.Dispose()
        Catch ex As Exception
        End Try
    End Sub

#Region "MODUL_FILTER_DATE_LOCK"

    ''' <summary>
    ''' A bill is locked when its DATE_DOCUMENT is on or before DATE_LOCKED_TO, or on or after
    ''' DATE_LOCKED_FROM. A bound left at Date.MinValue is treated as unset. Date.Compare includes
    ''' the time, so a document on the same day as DATE_LOCKED_TO but with a later time is not
    ''' caught by that bound. Messages appear only when bShowInfo is True. Any exception makes the
    ''' result False, meaning not locked.
    ''' </summary>
    Function IsDodumentLocked(ByVal inDoc As FIN_Bill, Optional ByVal bShowInfo As Boolean = False) As Boolean
        Try
            If G_Postavke_DB.DATE_LOCKED_TO.Equals(Date.MinValue) = False Then
                If Date.Compare(inDoc.DATE_DOCUMENT, G_Postavke_DB.DATE_LOCKED_TO) <= 0 Then
                    If bShowInfo = True Then
                        ' ID > 0 marks an existing bill, which gets the edit-lock text. A new one
                        ' gets the insert-lock text.
                        If inDoc.ID > 0 Then
                            MessageBox.Show(modMES_LOCKED_EDIT, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show(modMES_LOCKED_INSERT, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Return True
                End If
            End If

            ' Only reached when the upper bound did not lock the bill. Both ID branches show the
            ' same locked-from message.
            If G_Postavke_DB.DATE_LOCKED_FROM.Equals(Date.MinValue) = False Then
                If Date.Compare(inDoc.DATE_DOCUMENT, G_Postavke_DB.DATE_LOCKED_FROM) >= 0 Then
                    If bShowInfo = True Then
                        If inDoc.ID > 0 Then
                            MessageBox.Show(modMES_SISTEM_DATE_LOCKED_FROM, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show(modMES_SISTEM_DATE_LOCKED_FROM, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Return True
                End If
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Same lock rule as the FIN_Bill overload, but tested against DATE_VALUTA instead of the
    ''' document date.
    ''' </summary>
    Function IsDodumentLocked(ByVal inDoc As FIN_Transaction, Optional ByVal bShowInfo As Boolean = False) As Boolean
        Try
            If G_Postavke_DB.DATE_LOCKED_TO.Equals(Date.MinValue) = False Then
                If Date.Compare(inDoc.DATE_VALUTA, G_Postavke_DB.DATE_LOCKED_TO) <= 0 Then
                    If bShowInfo = True Then
                        If inDoc.ID > 0 Then
                            MessageBox.Show(modMES_LOCKED_EDIT, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show(modMES_LOCKED_INSERT, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Return True
                End If
            End If

            If G_Postavke_DB.DATE_LOCKED_FROM.Equals(Date.MinValue) = False Then
                If Date.Compare(inDoc.DATE_VALUTA, G_Postavke_DB.DATE_LOCKED_FROM) >= 0 Then
                    If bShowInfo = True Then
                        If inDoc.ID > 0 Then
                            MessageBox.Show(modMES_SISTEM_DATE_LOCKED_FROM, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show(modMES_SISTEM_DATE_LOCKED_FROM, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Return True
                End If
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' For incoming invoices the lock is tested on DATE_KNJIZENJA. This overload has no bShowInfo
    ''' parameter, so it always shows the message when it returns True.
    ''' </summary>
    Function IsDodumentLocked(ByVal inDoc As FIN_UlazniRacun) As Boolean
        Try
            If G_Postavke_DB.DATE_LOCKED_TO.Equals(Date.MinValue) = False Then
                If Date.Compare(inDoc.DATE_KNJIZENJA, G_Postavke_DB.DATE_LOCKED_TO) <= 0 Then
                    If inDoc.ID > 0 Then
                        MessageBox.Show(modMES_LOCKED_EDIT, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(modMES_LOCKED_INSERT, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    Return True
                End If
            End If

            If G_Postavke_DB.DATE_LOCKED_FROM.Equals(Date.MinValue) = False Then
                If Date.Compare(inDoc.DATE_KNJIZENJA, G_Postavke_DB.DATE_LOCKED_FROM) >= 0 Then
                    If inDoc.ID > 0 Then
                        MessageBox.Show(modMES_SISTEM_DATE_LOCKED_FROM, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(modMES_SISTEM_DATE_LOCKED_FROM, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    Return True
                End If
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function


    ''' <summary>
    ''' For RM documents, DOC_ZAGLAVLJE_ID &gt; 0 decides between the edit and insert messages
    ''' instead of ID. As in the FIN_UlazniRacun overload, the message is always shown.
    ''' </summary>
    Function IsDodumentLocked(ByVal inDoc As RM_Document) As Boolean
        Try
            If G_Postavke_DB.DATE_LOCKED_TO.Equals(Date.MinValue) = False Then
                If Date.Compare(inDoc.DATE_DOCUMENT, G_Postavke_DB.DATE_LOCKED_TO) <= 0 Then
                    If inDoc.DOC_ZAGLAVLJE_ID > 0 Then
                        MessageBox.Show(modMES_LOCKED_EDIT, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(modMES_LOCKED_INSERT, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    Return True
                End If
            End If

            If G_Postavke_DB.DATE_LOCKED_FROM.Equals(Date.MinValue) = False Then
                If Date.Compare(inDoc.DATE_DOCUMENT, G_Postavke_DB.DATE_LOCKED_FROM) >= 0 Then
                    If inDoc.DOC_ZAGLAVLJE_ID > 0 Then
                        MessageBox.Show(modMES_SISTEM_DATE_LOCKED_FROM, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(modMES_SISTEM_DATE_LOCKED_FROM, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Return True
                End If
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function


#End Region

#Region "CAN_EDIT"

    ''' <summary>
    ''' The first check that refuses returns False. When the user lacks
    ''' USR_CAN_ADMINISTRATE_WAREHOUSE, the function ends without a Return after the message, so it
    ''' yields False, Boolean's default. The same default applies when an exception is swallowed.
    ''' Passing bCheckLock False skips only the date lock, never the closed-year check.
    ''' </summary>
    Public Function CanEdit_RM_Document(ByVal inDoc As RM_Document, Optional ByVal bCheckLock As Boolean = True) As Boolean

        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            If bCheckLock = True AndAlso IsDodumentLocked(inDoc) = True Then Return False
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                Return True
            Else
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Calls IsDodumentLocked without bShowInfo, so a date-locked transaction returns False without
    ''' any message. Otherwise it follows the same order as the other CanEdit functions and needs
    ''' USR_CAN_ADMINISTRATE_BILLS.
    ''' </summary>
    Public Function CanEdit_UPLATNICE_ISPLATNICE(ByVal inDoc As FIN_Transaction, Optional ByVal bCheckLock As Boolean = True) As Boolean
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            If bCheckLock = True AndAlso IsDodumentLocked(inDoc) = True Then Return False

            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                Return True
            Else
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The lock overload used here always shows its own message, so a locked incoming invoice is
    ''' explained to the user before False is returned.
    ''' </summary>
    Public Function CanEdit_ULAZNI_BILLS(ByVal inDoc As FIN_UlazniRacun, Optional ByVal bCheckLock As Boolean = True) As Boolean
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            If bCheckLock = True AndAlso IsDodumentLocked(inDoc) = True Then Return False
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                Return True
            Else
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' After the year and lock checks, a user with bill rights is still refused when bCheckIsFis is
    ''' on and BL_FIS_LEVEL equals 2. Every other level is allowed. The lock check passes True, so
    ''' lock messages are shown.
    ''' </summary>
    Public Function CanEdit_BILLS(ByVal inDoc As FIN_Bill, Optional ByVal bCheckLock As Boolean = True, Optional ByVal bCheckIsFis As Boolean = True) As Boolean
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            If bCheckLock = True AndAlso IsDodumentLocked(inDoc, True) = True Then Return False
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                If bCheckIsFis Then
                    If inDoc.BL_FIS_LEVEL = 2 Then
                        MessageBox.Show("Izmjena nije dopuštena jer račun sadrži SZB te je poslan na FIS servis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                End If
                Return True
            Else
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' No date-lock check for seller orders. Only the closed year and USR_CAN_ADMINISTRATE_SO
    ''' decide, and a missing right falls through to the default False.
    ''' </summary>
    Public Function CanEdit_SO(ByVal inDoc As FIN_SellerOrder) As Boolean
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then
                Return True
            Else
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Takes no document, so only the closed year and the bills right apply.
    ''' </summary>
    Public Function CanEdit_RECEPT() As Boolean
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                Return True
            Else
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Function

#End Region

#Region "SAVE PARAMS"

    Public Sub Save_varConfig_FISKALIZACIJA_Params()
        Try

            ' Errors while saving the fiscal config are reported, as in Save_LOCAL_Params.
            DRATATO.modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)

            Exit Sub
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub Save_LOCAL_Params()
        Try

            ' No separator is added here, so the path is exactly G_ApplicationPath followed by
            ' G_ConfigFile.
            DRATATO.modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)

            Exit Sub
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Public Sub PlayArticalAddedAlarm()
        Dim strPath As String
        Try
            ' The folder is taken from the executable path up to its last backslash, and the WAV
            ' file is expected in its ALARMI subfolder.
            strPath = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\")) & "\" & "ALARMI\NEW_ARTIKAL_ADDED.wav"
            If File.Exists(strPath) Then
                ' The player is kept in the shared Sound field rather than a local. Load reads the
                ' file synchronously, and Play then returns at once while the sound plays.
                Sound = New SoundPlayer(strPath)
                Sound.Load()
                Sound.Play()
            Else
                ' A missing file is reported with the full path it looked for. Other errors, such
                ' as an unreadable WAV, are swallowed silently.
                MessageBox.Show("Ne postoji postavljeni alarm!" & vbNewLine & strPath, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Catch ex As Exception

        End Try
    End Sub


End Module

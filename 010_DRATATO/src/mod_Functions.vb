Option Strict Off
Imports Google.GData.Client
Imports System.IO
Imports System.Security.Cryptography
Imports System.DirectoryServices
Imports System.Text.RegularExpressions
Imports TechnoRiver.BarcodeDeveloper
Imports ThoughtWorks.QRCode.Codec

Public Module mod_Functions
    ''' <summary>
    ''' Progress dialog shown modally while the exit-time zip runs on the worker; the worker's
    ''' RunWorkerCompleted handler closes it, which lets BACKUP_DATABASE continue.
    ''' </summary>
    Dim _FRM_PROGRESS_ROTOR As frm_HELP_PROGRES_ROTOR
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whatever instance is assigned;
    ''' BACKUP_DATABASE creates a fresh worker for every exit-time backup.
    ''' </summary>
    Private WithEvents _BW_ZIP_AND_COPY As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Full path of the most recent backup file, set by BACKUP_DATABASE before zipping starts;
    ''' ZIP_AND_COPY_BACKUP takes no argument and reads only this field, so it must be assigned
    ''' first on both the worker path and the direct path.
    ''' </summary>
    Private _FILE_PATH As String
    Public G_REMINDER_THREAD As System.Threading.Thread

#Region "Licence"
    '-----------------------------------------------------
    'metode vezane za enkripcije
    '-----------------------------------------------------
    Public Function GetTeamViewerId() As Long
        ' Every failure, including a missing key, a missing value or any exception, ends in 0, so
        ' callers can only treat 0 as "no ID found".
        Try
            Const defaultInstallPoint As String = "SOFTWARE\Wow6432Node\TeamViewer"
            Const defaultSmallInstallPoint As String = "SOFTWARE\TeamViewer"

            Dim installpoint As String
            ' On a 64-bit OS a 32-bit installation writes its keys under the Wow6432Node branch,
            ' so the path is chosen from the OS bitness; the test looks at the operating system,
            ' not at the bitness of this process.
            If Environment.Is64BitOperatingSystem Then
                installpoint = defaultInstallPoint
            Else
                installpoint = defaultSmallInstallPoint
            End If

            Dim keyInstallFolder As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(installpoint)
            If keyInstallFolder Is Nothing Then
                Return 0
            End If

            ' The value directly on the main key is preferred; Convert.ToInt64 accepts the boxed
            ' Integer that a DWORD registry value comes back as.
            Dim oValue = keyInstallFolder.GetValue("ClientID")
            If Not oValue Is Nothing Then
                Return Convert.ToInt64(oValue)
            End If

            ' Versuche es mit allen Unterverzeichnissen in reverse (neue Versionen zuerst)
            For Each subFolder As String In keyInstallFolder.GetSubKeyNames().Reverse()
                ' If a subkey cannot be opened, OpenSubKey yields Nothing and the GetValue call
                ' throws, so the catch returns 0 without trying the remaining subkeys.
                oValue = keyInstallFolder.OpenSubKey(subFolder).GetValue("ClientID")
                If Not oValue Is Nothing Then
                    Return Convert.ToInt64(oValue)
                End If
            Next
            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Sub CheckProgramVersion()
        Dim _verzija As FileVersionInfo = Nothing
        Dim iMAJOR_POTREBNA As Integer
        Dim iMINOR_POTREBNA As Integer

        Try
            ' The running executable's product version is what gets compared; only its major and
            ' minor parts are used below, so build and revision differences never trigger
            ' anything.
            _verzija = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
            ' Without database settings there is no required version to compare against, so the
            ' check is skipped silently.
            If G_Postavke_DB Is Nothing Then
                Exit Sub
            End If

            ' The required version is read only when the database string has at least three
            ' dot-separated parts; with fewer parts both required numbers stay 0. Example: "2.5"
            ' leaves 0.0, so the upgrade branch never fires and the branch below asks to update
            ' the database whenever the executable reports anything above 0.0.
            Dim _version_per_DB() As String = G_Postavke_DB.BASE_PROGRAM_VERZIJA.Split(".")
            If _version_per_DB.Length > 2 Then
                iMAJOR_POTREBNA = CInt(_version_per_DB(0))
                iMINOR_POTREBNA = CInt(_version_per_DB(1))
            End If
            'ako je trenutna verzija programa stara od verzije u bazi verzije 
            If iMAJOR_POTREBNA > _verzija.ProductMajorPart OrElse (iMAJOR_POTREBNA = _verzija.ProductMajorPart And iMINOR_POTREBNA > _verzija.ProductMinorPart) Then
                If iMAJOR_POTREBNA > _verzija.ProductMajorPart Or iMAJOR_POTREBNA = _verzija.ProductMajorPart And iMINOR_POTREBNA > _verzija.ProductMinorPart Then
                    ' With no setup path only an information message is shown; with a path the
                    ' installer is launched through StartProces and Environment.Exit(0) ends the
                    ' process at once, so no further start-up code runs after the installer has
                    ' been started.
                    If G_Postavke_DB.SYS_NEW_SETUP_PATH.Trim = "" Then
                        MessageBox.Show("Dostupna nova verzija programa: " & G_Postavke_DB.BASE_PROGRAM_VERZIJA.Trim & Chr(13) & Chr(10) & "Instalirana verzija programa: " & _verzija.ProductVersion, "INFO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Else
                        MessageBox.Show("Dostupna nova verzija programa: " & G_Postavke_DB.BASE_PROGRAM_VERZIJA.Trim & Chr(13) & Chr(10) & "Zatvaranjem dialoga započeti će proces instalacije nove verzije.", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        StartProces(G_Postavke_DB.SYS_NEW_SETUP_PATH)
                        Environment.Exit(0)
                    End If
                End If
            End If
            ' Opposite case, executable newer than the database. Example: database "3.1.0" with
            ' executable 3.2 offers frm_ADMIN_UPDATE_DB and, after it closes, opens a web page
            ' through StartProces. Equal major and minor parts match neither branch.
            If iMAJOR_POTREBNA < _verzija.ProductMajorPart OrElse iMAJOR_POTREBNA = _verzija.ProductMajorPart And iMINOR_POTREBNA < _verzija.ProductMinorPart Then
                If MessageBox.Show("Instalirana verzija programa nije kompatibilna s bazom. Želite li ažurirati bazu? ", "UPIT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim _FRM As New frm_ADMIN_UPDATE_DB
                    _FRM.ShowDialog()
                    _FRM.Dispose()
                    StartProces("http://www.download.example/preuzimanje?id=150")
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Sub OpenFileWithDefaultProgram(sFILE_PATH As String)
        Try
            ' UseShellExecute lets any document path open in the program associated with its
            ' extension; a missing file or unknown association is swallowed by the empty catch, so
            ' the caller gets no feedback.
            Dim _processStartInfo As New Process
            Dim _info As New ProcessStartInfo(sFILE_PATH)
            _info.UseShellExecute = True
            _info.WindowStyle = ProcessWindowStyle.Normal
            _processStartInfo.StartInfo = _info
            _processStartInfo.Start()

        Catch ex As Exception

        End Try

    End Sub

    Public Function GetQuantityCode(sJedMjere As String, Optional bReturnProduxCode As Boolean = False) As String
        Dim sReturn As String = ""
        Try
            ' The input is uppercased but table values are compared exactly, so a table value
            ' containing lowercase letters can never match.
            sJedMjere = sJedMjere.ToUpper()
            ' The quantity table is fetched through the data layer only on the first call and kept
            ' in G_QUANTITY_CODES for the life of the process; later changes in the database are
            ' not picked up.
            If G_QUANTITY_CODES Is Nothing Then
                Dim DB_Yammer As New DAL_DB_BASE_MODUL(G_ConString)
                G_QUANTITY_CODES = DB_Yammer.QUANTITY_CODES_GetAll()
            End If
            Dim sQuantityName As String
            Dim sQuantityCode As String
            For I As Integer = 0 To G_QUANTITY_CODES.Rows.Count - 1
                sQuantityName = GetValue(G_QUANTITY_CODES.Rows(I), "QS_NAME_HR")
                sQuantityCode = GetValue(G_QUANTITY_CODES.Rows(I), "QS_QUANTITY_CODE")

                ' The flag flips the direction of the lookup: with bReturnProduxCode the input is
                ' treated as a code and the HR name is returned, otherwise the input is a name and
                ' its code is returned. The first matching row wins.
                If bReturnProduxCode Then
                    If sQuantityCode = sJedMjere Then
                        sReturn = sQuantityName
                        Exit For
                    End If
                Else
                    If sQuantityName = sJedMjere Then
                        sReturn = sQuantityCode
                        Exit For
                    End If
                End If
            Next
            ' No match gives a fixed fallback for each direction, and the catch below applies the
            ' same fallbacks. Example: "KG" missing from the table in the default direction
            ' returns "H87"; in the reverse direction an unknown code returns "KOM".
            If sReturn = "" Then
                If bReturnProduxCode Then
                    sReturn = "KOM"
                Else
                    sReturn = "H87"
                End If
            End If

        Catch ex As Exception
            If bReturnProduxCode Then
                sReturn = "KOM"
            Else
                sReturn = "H87"
            End If
        End Try

        Return sReturn
    End Function

    ''' <summary>
    ''' Enrypts string
    ''' </summary>
    ''' <param name="plaintext"></param>
    ''' <returns></returns>
    ''' <remarks>Licence</remarks>
    Public Function EncryptData(ByVal plaintext As String) As String
        ' Convert the plaintext string to a byte array. 
        Dim plaintextBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(plaintext)

        ' Create the stream.
        Dim ms As New System.IO.MemoryStream()
        ' Create the encoder to write to the stream.
        Dim des As New TripleDESCryptoServiceProvider()
        'Use the Triple Des encryption alorithm.
        des.Key = TruncateHash("ENCRYPTION_KEY_PLACEHOLDER", des.KeySize \ 8)
        ' Key and IV both come from TruncateHash of fixed strings, so EncryptData and DecryptData
        ' must derive them identically or earlier ciphertext can no longer be read. The provider's
        ' defaults are kept, which are CBC mode with PKCS7 padding.
        des.IV = TruncateHash("", des.BlockSize \ 8)
        ' In Write mode the CryptoStream encrypts bytes as they are written and pushes the result
        ' into ms.
        Dim encStream As New CryptoStream(ms, des.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
        ' Write the data to the stream to encrypt it.
        encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
        ' FlushFinalBlock pads and writes the last block; without it ms would lack the final
        ' bytes. Example: "AB" is 4 bytes in UTF-16, padding brings it to one 8-byte block, and
        ' Base64 of 8 bytes is 12 characters.
        encStream.FlushFinalBlock()

        ' Convert the encrypted stream to a printable string.
        Return Convert.ToBase64String(ms.ToArray)
    End Function

    ''' <summary>
    ''' Decrypts string
    ''' </summary>
    ''' <param name="encryptedtext"></param>
    ''' <returns></returns>
    ''' <remarks>Licence</remarks>
    Public Function DecryptData(ByVal encryptedtext As String) As String
        ' Convert the encrypted text string to a byte array. 
        Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)

        ' Create the stream.
        Dim ms As New System.IO.MemoryStream()
        ' Create the decoder to write to the stream.
        Dim des As New TripleDESCryptoServiceProvider()

        'Use the Triple Des decryption alorithm.
        des.Key = TruncateHash("ENCRYPTION_KEY_PLACEHOLDER", des.KeySize \ 8)
        des.IV = TruncateHash("", des.BlockSize \ 8)

        ' Decryption mirrors EncryptData with the same key, IV and UTF-16 encoding. Invalid Base64
        ' throws a FormatException at FromBase64String above, and wrong or damaged ciphertext
        ' throws a CryptographicException at FlushFinalBlock; neither is caught here.
        Dim encStream As New CryptoStream(ms, des.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
        ' Write the data to the stream to decrypt it.
        encStream.Write(encryptedBytes, 0, encryptedBytes.Length)
        ' Completing the final block removes the PKCS7 padding, so ms ends up holding exactly the
        ' original UTF-16 bytes.
        encStream.FlushFinalBlock()

        ' Convert the plaintext stream to a string.
        Return System.Text.Encoding.Unicode.GetString(ms.ToArray)
    End Function

    ''' <summary>
    ''' cuts string
    ''' </summary>
    ''' <param name="key"></param>
    ''' <param name="length"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()

        Dim sha1 As New SHA1CryptoServiceProvider

        ' Hash the key. 
        Dim keyBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(key)
        ' SHA-1 yields 20 bytes, and the ReDim Preserve below fits them to the requested length.
        ' For the default TripleDES key of 192 bits (24 bytes) four zero bytes are appended; for
        ' the 64-bit block (8 bytes) only the first 8 hash bytes remain as the IV.
        Dim hash() As Byte = sha1.ComputeHash(keyBytes)

        ' Truncate or pad the hash. 
        ReDim Preserve hash(length - 1)
        Return hash
    End Function
#End Region

#Region "DB_LOOG"
    Public Sub InsertLog(iUserID As Integer, sOpis As String)

        Try
            Dim _DB As New DAL_DB_BASE_MODUL(G_ConString)
            ' The Try only covers creating and starting the thread; the insert itself runs later
            ' on that thread, so an error from BASE_LOG_Insert never reaches this catch.
            Dim _thread As New Threading.Thread(Sub() _DB.BASE_LOG_Insert(iUserID, sOpis))
            ' A background thread does not keep the process alive, so a log insert still running
            ' when the application exits is abandoned.
            _thread.IsBackground = True
            _thread.Start()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DB_LOG_INSERT()
        Try

        Catch ex As Exception

        End Try
    End Sub
#End Region

    Public Sub LoadLanguage()
        Try
            ' Without a connection string there is nothing to load from, so the existing language
            ' table stays as it is.
            If G_ConString Is Nothing Then Exit Sub

            Dim _frm As New frm_BASE_DB_Get
            ' The dialog performs the load for action 170 and exposes isOK, ResObj and
            ' m_bw_ErrMess; this same pattern recurs for the other action numbers in this module.
            _frm.SetAction(170, Nothing)
            _frm.ShowDialog()
            If _frm.isOK Then
                ' The table is rebuilt from scratch only on success, mapping LNG_NAME to
                ' LNG_VALUE_HR; when the same name appears twice the first row wins. On failure
                ' the previous table is left unchanged.
                G_HASH_LANGUAGE = New Hashtable
                Dim _DT As DataTable = _frm.ResObj
                For I As Integer = 0 To _DT.Rows.Count - 1
                    Dim sindex As String = GetValue(_DT.Rows(I), "LNG_NAME")
                    Dim sValue As String = GetValue(_DT.Rows(I), "LNG_VALUE_HR")
                    If Not G_HASH_LANGUAGE.ContainsKey(sindex) Then
                        G_HASH_LANGUAGE.Add(sindex, sValue)
                    End If
                Next
            Else
                MessageBox.Show(_frm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub Audio_PLAY(path As String)
        Try
            ' A blank or missing path is ignored silently, while a path to a file that does not
            ' exist shows a message; Background mode returns at once and the sound plays
            ' asynchronously.
            If path Is Nothing OrElse path.Trim = "" Then Exit Sub
            If System.IO.File.Exists(path) Then
                My.Computer.Audio.Play(path, AudioPlayMode.Background)
            Else
                MessageBox.Show("Ne postoji postavljeni alarm!" & vbNewLine & path, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ErrorFileWrite("Audio_PLAY" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Function GetEmailAddresses(sEmail As String) As String()
        Dim aEmailAddreses() As String = Nothing
        Try
            Dim sEmail_For_Check As String = sEmail.Replace(",", ";")
            sEmail_For_Check = sEmail_For_Check.Trim
            aEmailAddreses = sEmail_For_Check.Split(";")
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                          SetControlStatic("Greška", "BASE_ERROR", False), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return aEmailAddreses
    End Function

#Region "Backup"
    Public Function BACKUP_DATABASE_AUTO() As Boolean
        Dim bReturn As Boolean = False
        Try
            ' Leaving here returns False; note that every exit from inside the backup branches
            ' below also returns False, and True is reached only when no backup was attempted.
            If G_Postavke_LOCAL Is Nothing Then Exit Function
            ' Both conditions are evaluated because And does not short-circuit, but both are plain
            ' property reads.
            If G_Postavke_LOCAL.AUTO_BACKUP And G_Postavke_LOCAL.AUTO_BACKUP_PATH <> "" Then
                If DirectoryExists(G_Postavke_LOCAL.AUTO_BACKUP_PATH) Then
                    ' During application exit a backup is always made. Same-day BACKUP_EXIT_ files
                    ' are listed from the PRODUX_Backup subfolder before the new backup is
                    ' written, then deleted afterwards. Example: on a second exit the same day the
                    ' earlier exit file is listed, the new one is created, and the listed file is
                    ' removed, so one exit backup per day is kept there.
                    If G_APP_EXIT Then
                        Dim _myCs As New BASE_ConnectionString(G_ConString)
                        Dim _FileName As String = "BACKUP_EXIT_" & _myCs.Baza & "_" & Now.ToString("yyyyMMdd")
                        Dim _files() As String = Nothing
                        If DirectoryExists(G_Postavke_LOCAL.AUTO_BACKUP_PATH & "\PRODUX_Backup") Then
                            _files = System.IO.Directory.GetFiles(G_Postavke_LOCAL.AUTO_BACKUP_PATH & "\PRODUX_Backup\", _FileName & "*")
                        End If
                        ' The file name is rebuilt with hours and minutes and a .bak extension;
                        ' the earlier name without time served only as the search prefix.
                        _FileName = "BACKUP_EXIT_" & _myCs.Baza & "_" & Now.ToString("yyyyMMdd_HHmm") & ".bak"
                        BACKUP_DATABASE(G_Postavke_LOCAL.AUTO_BACKUP_PATH, _FileName, True)
                        If Not _files Is Nothing AndAlso _files.Length > 0 Then
                            Try
                                For I As Integer = 0 To _files.Length - 1
                                    Dim infoReader As System.IO.FileInfo
                                    infoReader = New System.IO.FileInfo(_files(I))
                                    infoReader.Delete()
                                Next
                            Catch ex As Exception

                            End Try
                        End If
                        ' Returns False even after a successful exit backup, and the daily branch
                        ' below is skipped on exit.
                        Exit Function
                    End If

                    Dim _myCs_day As New BASE_ConnectionString(G_ConString)
                    ' The daily backup runs only when no file starting with
                    ' BACKUP_<database>_<yyyyMMdd> exists in PRODUX_Backup, so at most one such
                    ' run happens per calendar day unless those files are removed.
                    Dim _FileName_day As String = "BACKUP_" & _myCs_day.Baza & "_" & Now.ToString("yyyyMMdd")
                    Dim _files_day() As String = Nothing
                    If DirectoryExists(G_Postavke_LOCAL.AUTO_BACKUP_PATH & "\PRODUX_Backup") Then
                        _files_day = System.IO.Directory.GetFiles(G_Postavke_LOCAL.AUTO_BACKUP_PATH & "\PRODUX_Backup\", _FileName_day & "*")
                    End If
                    If _files_day Is Nothing OrElse _files_day.Length = 0 Then 'ako ne postoji backup napravljen na dan, napravi se
                        _FileName_day = "BACKUP_" & _myCs_day.Baza & "_" & Now.ToString("yyyyMMdd_HHmm") & ".bak"
                        BACKUP_DATABASE(G_Postavke_LOCAL.AUTO_BACKUP_PATH, _FileName_day, True)
                        ' After a new daily backup the folder is pruned to the six newest entries
                        ' by DeleteOldestFileIfNecessary.
                        DeleteOldestFileIfNecessary(G_Postavke_LOCAL.AUTO_BACKUP_PATH & "\PRODUX_Backup", "BACKUP_")
                    End If
                    Exit Function
                End If
            End If
            bReturn = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                          SetControlStatic("Greška", "BASE_ERROR", False), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
            bReturn = False
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' briše najstari backup ako ih ima više od 6
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteOldestFileIfNecessary(sPATH As String, sFilenameContainsString As String)
        Try
            ' The files come back as a DataView from GetFilesFromSpecificLocation, and the loop
            ' deletes the rows listed first; the oldest files go only if that view is ordered
            ' oldest-first.
            Dim _DV As DataView = GetFilesFromSpecificLocation(sPATH, sFilenameContainsString)
            Dim iCount As Integer = _DV.Count
            If iCount < 7 Then Exit Sub
            For I As Integer = 0 To iCount - 7
                Dim sFileFullPath As String = _DV(I).Item("FileNameFull")
                File.Delete(sFileFullPath)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' treba se ažurirati datim backupa u bazi radi ispisa upozorenja na neubačujlivog backupa
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Set_SYS_DATE_BACKUP_LOCAL()
        Try
            Dim SqlConnectionString As String = G_ConString
            Using _sqlConnection As New SqlClient.SqlConnection(SqlConnectionString)
                ' The statement has no WHERE clause, so every row of DB_SETTINGS gets the server's
                ' current time from getdate(), not the client clock.
                Dim _SQL As String = "UPDATE [DB_SETTINGS]  SET SYS_DATE_BACKUP_LOCAL = getdate()"
                Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(_SQL, _sqlConnection)
                _sqlConnection.Open()
                command.ExecuteNonQuery()
                ' The Using block would close the connection anyway; an error goes only to the
                ' error file, so the caller cannot tell whether the date was stored.
                _sqlConnection.Close()
            End Using
        Catch ex As Exception
            ErrorFileWrite("Set_SYS_DATE_BACKUP_LOCAL" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub SET_SYS_DATE_BACKUP_NETWORK()
        Try
            Dim SqlConnectionString As String = G_ConString

            Using _sqlConnection As New SqlClient.SqlConnection(SqlConnectionString)
                ' Same pattern as the local date above, recording the time of the network copy
                ' instead.
                Dim _SQL As String = "UPDATE [DB_SETTINGS]  SET SYS_DATE_BACKUP_NETWORK = getdate()"
                Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(_SQL, _sqlConnection)
                _sqlConnection.Open()
                command.ExecuteNonQuery()
                _sqlConnection.Close()
            End Using
        Catch ex As Exception
            ErrorFileWrite("SET_SYS_DATE_BACKUP_NETWORK" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub BACKUP_DATABASE(Optional sPath As String = "", Optional sFileName As String = "", Optional is_Automatic As Boolean = False)
        Try
            ' The current connection string is parsed once to supply server, database, user and
            ' password to the backup dialog and the database name for the default file name.
            Dim _myCs As New BASE_ConnectionString(G_ConString)
            ' An empty path marks a manual backup: only administrators may continue, and they
            ' choose the target folder; cancelling the folder dialog ends the call with no
            ' message.
            If sPath = "" Then
                Dim _ADMIN As Boolean = G_Korisnik_Logged.IsAdmin
                If Not _ADMIN Then
                    MessageBox.Show(SetControlStatic("Opcija dostupna samo korisnicima s administratorskim ovlastima!", "MESSAGE_ONLY_ADMIN", False), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Dim fbd As New FolderBrowserDialog
                Dim sResult As DialogResult = fbd.ShowDialog()
                If sResult = Windows.Forms.DialogResult.OK Then
                    sPath = fbd.SelectedPath
                Else
                    Exit Sub
                End If

            End If

            ' Nothing and blank names both become BACKUP_<database>_<yyyyMMdd_HHmm>.bak, so two
            ' manual backups within the same minute get the same name.
            If sFileName Is Nothing Then
                sFileName = "BACKUP_" & _myCs.Baza & "_" & Now.ToString("yyyyMMdd_HHmm") & ".bak"
            ElseIf sFileName.Trim = "" Then
                sFileName = "BACKUP_" & _myCs.Baza & "_" & Now.ToString("yyyyMMdd_HHmm") & ".bak"
            End If

            ' The wait dialog performs the backup; success is signalled by an empty ErrorMessage
            ' afterwards, and G_APP_EXIT is passed on so the dialog knows it runs during shutdown.
            Dim _FRM As New frm_ADMIN_backup_restore_please_wait(_myCs.Server, sPath, sFileName, _myCs.Baza, _myCs.User, _myCs.Password, G_APP_EXIT)
            _FRM.ShowDialog()
            If _FRM.ErrorMessage = "" Then
                ' Only automatic backups record the backup date and go on to zip and copy; manual
                ' backups stop after the dialog.
                If is_Automatic Then 'pozvano iz dana remindera
                    'spremiti datum
                    Set_SYS_DATE_BACKUP_LOCAL()
                    ' Copying happens only when DROPBOX_FOLDER is set, and _FILE_PATH must be
                    ' filled before either branch because ZIP_AND_COPY_BACKUP reads nothing else.
                    If G_Postavke_LOCAL.DROPBOX_FOLDER <> "" Then
                        _FILE_PATH = _FRM.v_FILE_NAME_FULL_PATH
                        ' On exit the zip runs on the worker while the modal progress dialog
                        ' blocks this thread; otherwise it runs synchronously here. Cancel only
                        ' calls CancelAsync, which sets a flag that DoWork never checks, so the
                        ' copy still runs to its end.
                        If G_APP_EXIT Then
                            _BW_ZIP_AND_COPY = New System.ComponentModel.BackgroundWorker
                            _BW_ZIP_AND_COPY.WorkerSupportsCancellation = True
                            _BW_ZIP_AND_COPY.WorkerReportsProgress = True
                            _BW_ZIP_AND_COPY.RunWorkerAsync()
                            _FRM_PROGRESS_ROTOR = New frm_HELP_PROGRES_ROTOR("", SetControlStatic("Komprimiranje sigurnosne kopije baze i kopiranje iste na predefiniranu lokaciju!", "MESSAGE_COMPRESSION_AND_COPPY_IN_PROGRESS", False), 0.0, 0, True)
                            If _FRM_PROGRESS_ROTOR.ShowDialog() = DialogResult.Cancel Then
                                _BW_ZIP_AND_COPY.CancelAsync()
                            End If
                        Else
                            ZIP_AND_COPY_BACKUP()
                        End If
                        ' The network date is written after either branch; on the worker path that
                        ' can happen as soon as the progress dialog has been cancelled, while the
                        ' copy may still be running.
                        SET_SYS_DATE_BACKUP_NETWORK()
                    End If
                End If
            Else
                MessageBox.Show(SetControlStatic("Greška", "BASE_ERROR", False) & " - " & _FRM.ErrorMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Dispose runs only on the normal path; exceptions anywhere in this method are
            ' swallowed without a message.
            _FRM.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub _BW_ZIP_AND_COPY_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _BW_ZIP_AND_COPY.DoWork
        Try
            _BW_ZIP_AND_COPY.WorkerReportsProgress = True
            ' Runs on the worker's thread pool thread, reading the _FILE_PATH that BACKUP_DATABASE
            ' assigned before RunWorkerAsync.
            ZIP_AND_COPY_BACKUP()
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                          SetControlStatic("Greška", "BASE_ERROR", False), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' RunWorkerCompleted is posted back to the thread that started the worker, so it runs only
    ''' once that thread pumps messages inside the rotor's ShowDialog, after the field has been
    ''' assigned. Closing the rotor lets BACKUP_DATABASE continue.
    ''' </summary>
    Private Sub _BW_ZIP_AND_COPY_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _BW_ZIP_AND_COPY.RunWorkerCompleted
        Try
            If Not _FRM_PROGRESS_ROTOR.IsDisposed Then
                _FRM_PROGRESS_ROTOR.Close()
                _FRM_PROGRESS_ROTOR.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ZIP_AND_COPY_BACKUP()
        Try
            ' CreateZipFile returns an empty string on any failure, in which case nothing is
            ' copied and no message appears.
            Dim sFileZipped As String = CreateZipFile(_FILE_PATH)
            If sFileZipped <> "" Then
                ' The substring starts at the last backslash and keeps it, so the folder setting
                ' is joined without an extra separator. Example: "C:\bk\BACKUP_X.zip" gives
                ' "\BACKUP_X.zip", and a folder "D:\Sync" becomes "D:\Sync\BACKUP_X.zip".
                Dim sFile As String = sFileZipped.Substring(sFileZipped.LastIndexOf("\"))
                ' An existing file of the same name in the target folder is overwritten, then the
                ' target folder is pruned to six backups.
                My.Computer.FileSystem.CopyFile(sFileZipped, G_Postavke_LOCAL.DROPBOX_FOLDER & sFile, True)
                DeleteOldestFileIfNecessary(G_Postavke_LOCAL.DROPBOX_FOLDER, "BACKUP_")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                          SetControlStatic("Greška", "BASE_ERROR", False), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function CreateZipFile(sSourceFile As String) As String
        Dim sFileZipped As String = ""
        Try
            ' The zip sits next to the source. Example: "D:\b\X.bak" becomes "D:\b\X.zip", and
            ' "D:\b\X" without extension becomes "D:\b\X.zip".
            If Path.GetExtension(sSourceFile) <> "" Then
                sFileZipped = Path.ChangeExtension(sSourceFile, ".zip")
            Else
                sFileZipped = sSourceFile & ".zip"
            End If

            ' File.Create replaces an existing zip of the same name without warning.
            Using s As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(System.IO.File.Create(sFileZipped))

                s.SetLevel(9) ' 0-9, 9 being the highest level of compression

                ' VB array bounds are inclusive, so this buffer holds 4097 bytes; StreamUtils.Copy
                ' uses it as the chunk size.
                Dim buffer As Byte() = New Byte(4096) {}

                Using fs As IO.FileStream = IO.File.OpenRead(sSourceFile)

                    ' The entry is named with the source path string exactly as passed in, and its
                    ' size is set from the file length before any data is written.
                    Dim entry As ICSharpCode.SharpZipLib.Zip.ZipEntry = New ICSharpCode.SharpZipLib.Zip.ZipEntry(sSourceFile)
                    entry.DateTime = DateTime.Now
                    entry.Size = fs.Length
                    s.PutNextEntry(entry)
                    ICSharpCode.SharpZipLib.Core.StreamUtils.Copy(fs, s, buffer)
                End Using

                ' Finish writes the zip's central directory; the outer Using then closes the file
                ' stream underneath.
                s.Finish()
            End Using
        Catch ex As Exception
            ' Any failure returns an empty string, and a partly written zip file may remain on
            ' disk.
            sFileZipped = ""
        End Try
        Return sFileZipped
    End Function
#End Region

#Region "Common Print"
    Public Function CreateCompanyDetailPrint(bInclidePhone As Boolean, _
                                             myCompany As BASE_Company, _
                                             Optional oPodruznica As BASE_Company = Nothing, Optional b_IS_EUR As Boolean = False) As String
        Dim sReturn As String = ""
        Dim sGrad As String = ""

        Try
            ' When no site is given but the company has a head company, the given company is
            ' treated as the site and the head company is loaded by ID. Example: printing a branch
            ' with HEAD_COMPANY_ID 12 prints company 12's details followed by the branch name
            ' after a blank line.
            If oPodruznica Is Nothing And myCompany.HEAD_COMPANY_ID > 0 Then
                oPodruznica = myCompany
                myCompany = New BASE_Company(myCompany.HEAD_COMPANY_ID, "")
            End If

            sReturn = myCompany.CompanyName
            If myCompany.ADDRES_STREET <> "" Then
                sReturn = sReturn & Chr(13) & Chr(10) & myCompany.ADDRES_STREET
            End If
            If myCompany.ADDRESS_CITY = "" Then
                sGrad = ""
            Else
                sGrad = myCompany.ADDRESS_CITY
            End If
            If myCompany.ADDRES_POSTALCODE = "" Then
                ' Trim before each append drops trailing line breaks left by empty parts. Example:
                ' with an empty postal code and city a bare CRLF is appended here, and the Trim
                ' before the country or ID line removes it again.
                sReturn = sReturn.Trim & Chr(13) & Chr(10) & sGrad
            Else
                sReturn = sReturn.Trim & Chr(13) & Chr(10) & myCompany.ADDRES_POSTALCODE & " " & sGrad
            End If

            If myCompany.ADDRES_COUNTRY <> "" Then
                sReturn = sReturn.Trim & Chr(13) & Chr(10) & myCompany.ADDRES_COUNTRY
            End If

            If myCompany.COMPANY_MB <> "" Then
                ' The label text for the registration number comes from the language variable, and
                ' the line appears only when COMPANY_MB is not empty.
                sReturn = sReturn.Trim & Chr(13) & Chr(10) & var_BASE_COMPANY_MATICNI_BROJ & ": " & myCompany.COMPANY_MB
            End If
            If myCompany.OIB <> "" Then
                ' For EUR documents a company whose country is filled and differs from "HRVATSKA"
                ' in a case-insensitive comparison gets the "VAT ID:" label; an empty country,
                ' "Hrvatska", or any non-EUR document uses the localized OIB label.
                If b_IS_EUR Then
                    If Not myCompany.ADDRES_COUNTRY.Trim = "" Then
                        If myCompany.ADDRES_COUNTRY.Trim.ToUpper <> "HRVATSKA" Then
                            sReturn = sReturn.Trim & Chr(13) & Chr(10) & "VAT ID: " & myCompany.OIB
                        Else
                            sReturn = sReturn.Trim & Chr(13) & Chr(10) & var_BASE_COMPANY_OIB & ": " & myCompany.OIB
                        End If
                    Else
                        sReturn = sReturn.Trim & Chr(13) & Chr(10) & var_BASE_COMPANY_OIB & ": " & myCompany.OIB
                    End If
                Else
                    sReturn = sReturn.Trim & Chr(13) & Chr(10) & var_BASE_COMPANY_OIB & ": " & myCompany.OIB
                End If
            End If
            ' Phone and fax appear only when bInclidePhone is set; the fax line is appended
            ' without a Trim, unlike the lines above it.
            If myCompany.PHONE <> "" And bInclidePhone Then
                sReturn = sReturn.Trim & Chr(13) & Chr(10) & "Telefon: " & myCompany.PHONE
            End If
            If myCompany.FAX <> "" And bInclidePhone Then
                sReturn = sReturn & Chr(13) & Chr(10) & "FAX: " & myCompany.FAX
            End If
            ' The site name is appended after a blank line, so a site passed in or derived above
            ' always ends the text.
            If Not oPodruznica Is Nothing Then
                sReturn = sReturn & Chr(13) & Chr(10) & Chr(13) & Chr(10) & oPodruznica.CompanyName
            End If

        Catch ex As Exception
            ' On an error the message is shown and the text built so far is still returned.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


        Return sReturn
    End Function

    Public Function CreateMjestoOtpremePrint(myCompany As BASE_Company, myContact As BASE_Contact) As String
        Dim sReturn As String = ""
        Dim sGrad As String = ""

        Try
            'PODACI O LOKACIJI (lokacije su za sada nedostupne)
            If Not myCompany.ADDRES_STREET_DELIVERY Is Nothing Then
                If myCompany.ADDRES_STREET_DELIVERY <> "" Then
                    sReturn = myCompany.ADDRES_STREET_DELIVERY
                End If
                If myCompany.ADDRESS_CITY_DELIVERY = "" Then
                    sGrad = ""
                Else
                    sGrad = myCompany.ADDRESS_CITY_DELIVERY
                End If
                If myCompany.ADDRES_POSTALCODE_DELIVERY = "" Then
                    sReturn = sReturn & Chr(13) & Chr(10) & sGrad
                Else
                    sReturn = sReturn & Chr(13) & Chr(10) & myCompany.ADDRES_POSTALCODE_DELIVERY & " " & sGrad
                End If
            Else
                If myCompany.ADDRES_STREET <> "" Then
                    sReturn = myCompany.ADDRES_STREET
                End If
                If myCompany.ADDRESS_CITY = "" Then
                    sGrad = ""
                Else
                    sGrad = myCompany.ADDRESS_CITY
                End If
                If myCompany.ADDRES_POSTALCODE = "" Then
                    sReturn = sReturn & Chr(13) & Chr(10) & sGrad
                Else
                    sReturn = sReturn & Chr(13) & Chr(10) & myCompany.ADDRES_POSTALCODE & " " & sGrad
                End If
            End If
            ' When the chosen address collapses to nothing after Trim, the contact's address is
            ' used instead. Note that the contact format puts the town before the ZIP code
            ' ("Split, 21000"), while the company formats put the postal code first.
            sReturn = sReturn.Trim
            If sReturn = "" And Not myContact.Street Is Nothing Then
                If myContact.Street <> "" Then
                    sReturn = myContact.Street
                End If
                If myContact.Town = "" Then
                    sGrad = ""
                Else
                    sGrad = myContact.Town
                End If
                If myContact.ZIP = "" Then
                    sReturn = sReturn & Chr(13) & Chr(10) & sGrad
                Else
                    sReturn = sReturn & Chr(13) & Chr(10) & sGrad & ", " & myContact.ZIP
                End If
            End If
            ' An empty result is turned into a single space, so callers never receive an empty
            ' string on the normal path.
            If sReturn = "" Then
                sReturn = " "
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return sReturn
    End Function

#End Region
    Public Function ControlAceptText(oObject As Object) As Boolean
        Dim bReturn As Boolean = False
        Try
            If Not oObject Is Nothing Then
                ' Up to two nested SplitContainers are unwrapped by following ActiveControl; a
                ' control nested more deeply remains a SplitContainer and yields False.
                If TypeOf (oObject) Is SplitContainer Then
                    Dim oSplitContainer As SplitContainer = CType(oObject, SplitContainer)
                    oObject = oSplitContainer.ActiveControl
                    If TypeOf (oObject) Is SplitContainer Then
                        oSplitContainer = CType(oObject, SplitContainer)
                        oObject = oSplitContainer.ActiveControl
                    End If
                End If
                ' Only the listed text-entry and date controls count as accepting typed text; any
                ' other control returns False.
                If TypeOf (oObject) Is System.Windows.Forms.TextBox Then
                    bReturn = True
                ElseIf TypeOf (oObject) Is System.Windows.Forms.DateTimePicker Then
                    bReturn = True

                ElseIf TypeOf (oObject) Is Infragistics.Win.UltraWinEditors.UltraNumericEditor Then
                    bReturn = True

                ElseIf TypeOf (oObject) Is Infragistics.Win.UltraWinEditors.UltraDateTimeEditor Then
                    bReturn = True
                ElseIf TypeOf (oObject) Is Infragistics.Win.UltraWinEditors.UltraTextEditor Then
                    bReturn = True
                ElseIf TypeOf (oObject) Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo Then
                    bReturn = True
                ElseIf TypeOf (oObject) Is Infragistics.Win.UltraWinGrid.UltraGrid Then
                    ' oObject is typed Object, so this property chain is late-bound and works only
                    ' because Option Strict is Off; a grid counts only when row filtering is
                    ' explicitly True, not Default or False.
                    If oObject.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True] Then
                        bReturn = True
                    Else
                        bReturn = False
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' The text a key pressed in a list puts into its search box: a letter, a digit typed without
    ''' Shift or a number-pad digit (NumPad5 gives "5"); any other key gives "".
    ''' </summary>
    Public Function SearchKeyText(ByVal e As KeyEventArgs) As String
        ' Letter key codes equal the uppercase character codes, so the result is always uppercase;
        ' neither Shift nor Caps Lock is looked at.
        If e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z Then Return ChrW(e.KeyCode)
        ' Shift with a top-row digit is excluded because that combination types a symbol rather
        ' than the digit.
        If Not e.Shift AndAlso e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9 Then Return ChrW(e.KeyCode)
        ' The offset maps number-pad codes onto top-row digit codes: Keys.NumPad5 is 101, minus
        ' NumPad0 at 96 plus D0 at 48 gives 53, which is the character code of "5".
        If e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9 Then Return ChrW(e.KeyCode - Keys.NumPad0 + Keys.D0)
        Return ""
    End Function

#Region "Web Service"
    Public Function CheckCroatian(sImput As String) As String
        Try
            ' Each replacement maps a character that arrives in place of a Croatian letter back to
            ' that letter. None of the output letters is an input of a later replacement, so the
            ' order of these lines does not change the result.
            sImput = sImput.Replace("Ă", "Ć")
            sImput = sImput.Replace("Ő", "Š")
            sImput = sImput.Replace("╚", "Č")
            sImput = sImput.Replace("Ä", "Ž")
            sImput = sImput.Replace("đ", "Đ")

            ' Double quotes are removed entirely rather than mapped to anything.
            sImput = sImput.Replace("""", "")

            sImput = sImput.Replace("^", "Č")
            sImput = sImput.Replace("[", "Š")
            sImput = sImput.Replace("]", "Ć")
            sImput = sImput.Replace("@", "Ž")
            sImput = sImput.Replace("~", "č")
            sImput = sImput.Replace("{", "š")
            sImput = sImput.Replace("}", "ć")
            ' Every backslash becomes Đ, including one in a path or escape sequence, so only plain
            ' text should pass through this function.
            sImput = sImput.Replace("\", "Đ")

            sImput = sImput.Replace("Ĺ", "Č")
            sImput = sImput.Replace("˝", "Ž")
            Return sImput
        Catch ex As Exception
            ' A Nothing input throws on the first Replace and comes back as an empty string.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Vraca DOŽivran double kao String aritmetičkog oblika
    ''' </summary>
    ''' <param name="inVal">Double</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Function Get_String_Double_WebService(inVal As Double) As String
        Try
            Dim dAnal As Double
            ' The sign is set aside and re-added at the end, so rounding and digit splitting work
            ' on the absolute value.
            If inVal < 0 Then
                dAnal = inVal * -1
            Else
                dAnal = inVal
            End If
            ' Math.Round rounds halfway cases to the even digit by default, and the cast to
            ' Integer below overflows for values above Integer.MaxValue, which ends in the catch
            ' and an empty string.
            dAnal = Math.Round(dAnal, 2)
            Dim iCjeli As Integer = Math.Truncate(dAnal)
            Dim dDecimali As Double = Math.Round(dAnal - Math.Floor(dAnal), 2)
            ' Two decimal places become a two-digit string, and a one-digit result gets a leading
            ' zero. Example: 12.5 gives 0.5, then "50" and "12.50"; 4.0 gives "0", padded to "00",
            ' so "4.00".
            Dim sDecimali As String = (dDecimali * 100).ToString
            If sDecimali.Length = 1 Then
                sDecimali = "0" & sDecimali
            End If
            ' The minus sign is based on the original input, so -0.004 rounds to zero yet still
            ' returns "-0.00".
            If inVal < 0 Then
                Return "-" & iCjeli.ToString & "." & sDecimali
            End If
            Return iCjeli.ToString & "." & sDecimali
        Catch ex As Exception
            ErrorFileWrite("3399023200" & vbNewLine & ex.ToString)
            Return ""
        End Try

    End Function

    Public Function Get_String_Date_ForService(inObj As Date) As String
        Try
            Dim sReturn As String
            Dim sDay As String = inObj.Day.ToString
            Dim sMonth As String = inObj.Month.ToString
            Dim sYear As String = inObj.Year.ToString
            ' The fixed format is dd.MM.yyyy. Example: day 5 and month 3 become "05" and "03";
            ' years 1 to 9 are padded only to two digits.
            If sDay.Length = 1 Then
                sDay = "0" & sDay
            End If
            If sMonth.Length = 1 Then
                sMonth = "0" & sMonth
            End If
            If sYear.Length = 1 Then
                sYear = "0" & sYear
            End If
            sReturn = sDay & "." & sMonth & "." & sYear

            Return sReturn
        Catch ex As Exception
            ErrorFileWrite("3399023201" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    Public Function Get_String_DateTime_ForService(inObj As Date) As String
        Try
            Dim sReturn As String
            Dim sDay As String = inObj.Day.ToString
            Dim sMonth As String = inObj.Month.ToString
            Dim sYear As String = inObj.Year.ToString
            Dim sHour As String = inObj.Hour.ToString
            Dim sMinute As String = inObj.Minute.ToString
            Dim sSecond As String = inObj.Second.ToString
            If sDay.Length = 1 Then
                sDay = "0" & sDay
            End If
            If sMonth.Length = 1 Then
                sMonth = "0" & sMonth
            End If
            If sYear.Length = 1 Then
                sYear = "0" & sYear
            End If
            If sHour.Length = 1 Then
                sHour = "0" & sHour
            End If
            If sMinute.Length = 1 Then
                sMinute = "0" & sMinute
            End If
            If sSecond.Length = 1 Then
                sSecond = "0" & sSecond
            End If
            ' Same day-first layout with a "T" separator and a 24-hour time, e.g.
            ' "05.03.<year>T07:04:09"; Get_Date_FromWebServiceString parses exactly this layout
            ' back.
            sReturn = sDay & "." & sMonth & "." & sYear & "T" & sHour & ":" & sMinute & ":" & sSecond

            Return sReturn
        Catch ex As Exception
            ErrorFileWrite("3399023202" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    Public Function Get_Date_FromWebServiceString(inObj As String) As Date
        Try
            Dim reDATE_TIME() As String
            ' Expects the Get_String_DateTime_ForService layout; the parts are strings passed to
            ' the Date constructor and converted implicitly because Option Strict is Off.
            reDATE_TIME = inObj.Split("T")
            Dim reDATE() As String
            Dim reTIME() As String
            reDATE = reDATE_TIME(0).Split(".")
            reTIME = reDATE_TIME(1).Split(":")
            Dim dReturn As New Date(reDATE(2), reDATE(1), reDATE(0), reTIME(0), reTIME(1), reTIME(2))
            Return dReturn
        Catch ex As Exception
            ErrorFileWrite("3399023203" & vbNewLine & ex.ToString)
            ' Missing "T", missing parts or invalid numbers are logged and return Nothing, which
            ' for Date is its default value, so callers cannot tell it apart from a genuine
            ' minimum date.
            Return Nothing
        End Try
    End Function
#End Region

#Region "Payment"
    Public Function GetPayment_OpenMultiPaymentOption_ByID(iID As Integer) As Boolean
        Dim bReturn As Boolean = False
        ' ID 0 short-circuits to False without touching the cached table.
        If iID = 0 Then
            Return bReturn
        End If
        Try
            ' If loading fails, Exit Try skips the scan and the function returns False after
            ' showing the error.
            If G_PAYMENT_TYPES Is Nothing Then
                Dim _frm As New frm_BASE_DB_Get
                _frm.SetAction(190, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(_frm.m_bw_ErrMess)
                    Exit Try
                End If
            End If
            For I As Integer = 0 To G_PAYMENT_TYPES.Rows.Count - 1
                ' The cell value is compared with an Integer through implicit conversion, and the
                ' first row with a matching PAY_ID decides the result.
                If GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_ID") = iID Then
                    bReturn = GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_OPEN_MULTYPAY_FORM")
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return bReturn
    End Function
    Public Function GetPaymentTypeNameByID(iID As Integer) As String
        Dim sReturn As String = ""
        If iID = 0 Then
            Return ""
        End If
        Try
            ' A failed load shows the error but the scan still runs; if G_PAYMENT_TYPES is still
            ' Nothing, the scan throws and the catch returns an empty string.
            If G_PAYMENT_TYPES Is Nothing Then
                Dim _frm As New frm_BASE_DB_Get
                _frm.SetAction(190, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    MessageBox.Show(_frm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                End If
                _frm.Dispose()
            End If
            ' No matching row leaves the empty string, so an unknown ID and an ID without a name
            ' look the same to the caller.
            For I As Integer = 0 To G_PAYMENT_TYPES.Rows.Count - 1
                If GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_ID") = iID Then
                    sReturn = GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_NAME")
                    Exit For
                End If
            Next
        Catch ex As Exception
            sReturn = ""
        End Try
        Return sReturn
    End Function

    Public Function GetCRM_StatusNameByID(iID As Integer) As String
        Dim sReturn As String = ""
        If iID = 0 Then
            Return ""
        End If
        Try
            ' Same lazy-load pattern as the payment lookups, filling G_NOTES_STATUSES through
            ' action 57 and matching on NS_ID.
            If G_NOTES_STATUSES Is Nothing Then
                Dim _frm As New frm_BASE_DB_Get
                _frm.SetAction(57, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    MessageBox.Show(_frm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                End If
                _frm.Dispose()
            End If
            For I As Integer = 0 To G_NOTES_STATUSES.Rows.Count - 1
                If GetValue(G_NOTES_STATUSES.Rows(I), "NS_ID") = iID Then
                    sReturn = GetValue(G_NOTES_STATUSES.Rows(I), "NS_NAME")
                    Exit For
                End If
            Next
        Catch ex As Exception
            sReturn = ""
        End Try
        Return sReturn
    End Function

    Public Function GetPaymentType_IS_FISKAL_ByID(iID As Integer) As Boolean
        ' This lookup defaults to True: ID 0, an unknown ID and any error all report the payment
        ' type as fiscal, unlike the other lookups, which default to False or empty.
        Dim bReturn As Boolean = True
        If iID = 0 Then
            Return bReturn
        End If
        Try
            If G_PAYMENT_TYPES Is Nothing Then
                Dim _frm As New frm_BASE_DB_Get
                _frm.SetAction(190, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    MessageBox.Show(_frm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                End If
                _frm.Dispose()
            End If
            For I As Integer = 0 To G_PAYMENT_TYPES.Rows.Count - 1
                If GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_ID") = iID Then
                    bReturn = GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_IS_FISKAL")
                    Exit For
                End If
            Next
        Catch ex As Exception
            bReturn = True
        End Try
        Return bReturn
    End Function

    Public Function GetPaymentType_PTF_OZNAKA_ByID(iID As Integer) As String
        Dim sReturn As String = ""
        If iID = 0 Then
            Return ""
        End If
        Try
            ' Same pattern as GetPaymentTypeNameByID, returning the PTF_OZNAKA column instead of
            ' the name.
            If G_PAYMENT_TYPES Is Nothing Then
                Dim _frm As New frm_BASE_DB_Get
                _frm.SetAction(190, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    MessageBox.Show(_frm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                End If
                _frm.Dispose()
            End If
            For I As Integer = 0 To G_PAYMENT_TYPES.Rows.Count - 1
                If GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_ID") = iID Then
                    sReturn = GetValue(G_PAYMENT_TYPES.Rows(I), "PTF_OZNAKA")
                    Exit For
                End If
            Next
        Catch ex As Exception
            sReturn = ""
        End Try
        Return sReturn
    End Function

    Public Function GetPaymentTypeTransakcijski() As Integer
        Try
            If G_PAYMENT_TYPES Is Nothing Then
                Dim _frm As New frm_BASE_DB_Get
                _frm.SetAction(190, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    MessageBox.Show(_frm.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                End If
                _frm.Dispose()
            End If
            For I As Integer = 0 To G_PAYMENT_TYPES.Rows.Count - 1
                ' The first payment type whose PAY_PTF_ID equals 3 is returned; when none matches,
                ' the loop ends and the function falls off its end, which returns the Integer
                ' default 0.
                If GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_PTF_ID") = 3 Then
                    Return GetValue(G_PAYMENT_TYPES.Rows(I), "PAY_ID")
                End If
            Next
        Catch ex As Exception
            Return 0
        End Try
    End Function
#End Region

#Region "BillSpecifications"
    Public Function GetBillSpecificationNameByID(iID As Integer) As String
        Dim sReturn As String = ""
        Try
            ' GetAllBillTypes fills the cache through its dialog; an unknown ID returns an empty
            ' string and so does a failed load, through the catch.
            If G_BILL_SPECIFICATIONS Is Nothing Then GetAllBillTypes()
            For I As Integer = 0 To G_BILL_SPECIFICATIONS.Rows.Count - 1
                If GetValue(G_BILL_SPECIFICATIONS.Rows(I), "BS_ID") = iID Then
                    sReturn = GetValue(G_BILL_SPECIFICATIONS.Rows(I), "BS_NAZIV")
                    Exit For
                End If
            Next
        Catch ex As Exception
            sReturn = ""
        End Try
        Return sReturn
    End Function
#End Region

#Region "Tax"

    ''' <summary>
    ''' GET TAXGROUP BY ID
    ''' </summary>
    ''' <param name="iID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetTaxByID(iID As Integer) As BASE_TAX
        Dim sReturn As New BASE_TAX
        ' ID 0 returns an empty BASE_TAX rather than Nothing, while an error below returns
        ' Nothing, so callers can receive either.
        If iID = 0 Then
            Return sReturn
        End If
        Try
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            For I As Integer = 0 To G_TaxGroups.Rows.Count - 1
                ' On the first row with this TAX_ID all fields are copied across; TAX_OPIS goes
                ' through GetStringValue while the other columns use GetValue.
                If GetValue(G_TaxGroups.Rows(I), "TAX_ID") = iID Then
                    sReturn.ID = GetValue(G_TaxGroups.Rows(I), "TAX_ID")
                    sReturn.IS_VALID = GetValue(G_TaxGroups.Rows(I), "TAX_IS_VALID")
                    sReturn.IZNOS_PDV = GetValue(G_TaxGroups.Rows(I), "TAX_VALUE")

                    sReturn.TAX_IS_PP_MARZA = GetValue(G_TaxGroups.Rows(I), "TAX_IS_PP_MARZA")
                    sReturn.TAX_NAME = GetValue(G_TaxGroups.Rows(I), "TAX_NAME")
                    sReturn.IZNOS_PNP = GetValue(G_TaxGroups.Rows(I), "TAX_PNP_VALUE")

                    sReturn.TAX_IS_PDV_TARIFA = GetValue(G_TaxGroups.Rows(I), "TAX_IS_PDV_TARIFA")
                    sReturn.TAX_IS_OSLOBODJENJE = GetValue(G_TaxGroups.Rows(I), "TAX_IS_OSLOBODJENJE")
                    sReturn.TAX_IS_PROLAZNA_STAVKA = GetValue(G_TaxGroups.Rows(I), "TAX_IS_PROLAZNA_STAVKA")
                    sReturn.TAX_NE_PODLJEZE_PDV = GetValue(G_TaxGroups.Rows(I), "TAX_NE_PODLJEZE_PDV")

                    sReturn.TAX_OPIS = GetStringValue(G_TaxGroups.Rows(I), "TAX_OPIS")
                    Exit For
                End If
            Next
            ' When no row matched, ID is still 0 and the object is replaced by one built through
            ' the BASE_TAX constructor that takes the ID.
            If sReturn.ID = 0 Then
                sReturn = New BASE_TAX(iID)
            End If
        Catch ex As Exception
            sReturn = Nothing
        End Try
        Return sReturn
    End Function

    Public Function GetTaxValueByID(iID As Integer) As Double
        ' Returning Nothing from a Double function yields 0. An unknown ID also falls off the end
        ' and yields 0, while an error yields -1, so 0 cannot tell a zero rate from a missing tax.
        If iID = 0 Then Return Nothing
        Try
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            For I As Integer = 0 To G_TaxGroups.Rows.Count - 1
                If GetValue(G_TaxGroups.Rows(I), "TAX_ID") = iID Then
                    Return GetValue(G_TaxGroups.Rows(I), "TAX_VALUE")
                End If
            Next
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function GetTax_PNP_ValueByID(iID As Integer) As Double
        Try
            ' No shortcut for ID 0 here: the table is scanned, an unknown ID returns 0 and an
            ' error returns -1.
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            For I As Integer = 0 To G_TaxGroups.Rows.Count - 1
                If GetValue(G_TaxGroups.Rows(I), "TAX_ID") = iID Then
                    Return GetValue(G_TaxGroups.Rows(I), "TAX_PNP_VALUE")
                End If
            Next

        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function GetTaxIDByValue(dTaxValue As Double, dPNP_Value As Double, bCreateIfNotExists As Boolean, bIS_PP_MARZA As Boolean) As Integer
        Dim iReturn As Integer
        Try
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            For I As Integer = 0 To G_TaxGroups.Rows.Count - 1
                ' A row matches only when the rate, the PNP rate and the margin flag are all
                ' equal; the doubles are compared exactly, so 25 and 25.0000001 do not match.
                If GetValue(G_TaxGroups.Rows(I), "TAX_VALUE") = dTaxValue And GetValue(G_TaxGroups.Rows(I), "TAX_PNP_VALUE") = dPNP_Value And GetValue(G_TaxGroups.Rows(I), "TAX_IS_PP_MARZA") = bIS_PP_MARZA Then
                    iReturn = GetValue(G_TaxGroups.Rows(I), "TAX_ID")
                    Exit For
                End If
            Next

            ' When bCreateIfNotExists is True the data-layer call always runs and its result
            ' replaces iReturn, even when the scan above already found a row.
            If bCreateIfNotExists Then
                Dim _DBMod As New DAL_DB_BASE_MODUL(G_ConString)
                iReturn = _DBMod.BASE_TAXES_GetByValue(dTaxValue, dPNP_Value, bIS_PP_MARZA)
            End If

        Catch ex As Exception
            iReturn = 0
        End Try
        Return iReturn
    End Function

    Public Function GetTaxDescription_by_TaxID(iID As Integer) As String
        Dim sReturn As String = ""
        Try
            ' An unknown ID leaves the description empty; an error also returns an empty string.
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            For I As Integer = 0 To G_TaxGroups.Rows.Count - 1
                If GetValue(G_TaxGroups.Rows(I), "TAX_ID") = iID Then
                    sReturn = GetValue(G_TaxGroups.Rows(I), "TAX_OPIS")
                    Exit For
                End If
            Next
        Catch ex As Exception
            sReturn = ""
        End Try
        Return sReturn
    End Function

    Public Function IS_TAX_PP_MARZA(iID As Integer) As Boolean
        Try
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            For I As Integer = 0 To G_TaxGroups.Rows.Count - 1
                If GetValue(G_TaxGroups.Rows(I), "TAX_ID") = iID Then
                    ' An unknown ID falls off the end of the function and returns the Boolean
                    ' default False, the same as an error.
                    Return GetValue(G_TaxGroups.Rows(I), "TAX_IS_PP_MARZA")
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "Users"
    Public Function GetUser_OIB_ByID(iID As Integer) As String
        Dim sReturn As String = ""
        If iID = 0 Then
            Return ""
        End If
        Try
            If G_AllUsers Is Nothing Then
                ' The users table is loaded only on first use; GetAllUsers shows the load dialog,
                ' and the scan then reads G_AllUsers.
                GetAllUsers(True)
            End If
            For I As Integer = 0 To G_AllUsers.Rows.Count - 1
                If GetValue(G_AllUsers.Rows(I), "USR_ID") = iID Then
                    sReturn = GetValue(G_AllUsers.Rows(I), "USR_OIB")
                    Exit For
                End If
            Next
        Catch ex As Exception
            sReturn = ""
        End Try
        Return sReturn
    End Function
#End Region

    Public Function RemoveFileIlegalCharacters(StringToCheck As String) As String
        ' The list is split on commas, so the comma cannot be one of its entries and is removed
        ' separately on the next line. The dot is in the list, so any extension is lost. Example:
        ' "Račun 1/2.pdf" becomes "Račun_12pdf".
        Dim sIlegalChars As String = "\,/,:,*,?,"",<,>,|,."
        Dim aIlegalChars() As String = Split(sIlegalChars, ",")
        Dim sReturn As String = Replace(StringToCheck, ",", "")
        sReturn = Replace(sReturn, " ", "_")
        For I As Integer = 0 To aIlegalChars.Length - 1
            sReturn = Replace(sReturn, aIlegalChars(I), "")
        Next
        Return sReturn
    End Function

    Public Function MOD_11(number As String) As String
        Dim I As Integer
        ' aProducts is sized before the Trim, so surrounding spaces only make that array longer
        ' than the others; the loops use the trimmed length.
        Dim aProducts(number.Length - 1) As Integer
        number = number.Trim
        Dim aWeights(number.Length - 1) As Integer
        Dim aDigits(number.Length - 1) As Integer
        Dim iSum, iResult As Integer
        For I = 0 To number.Length - 1
            ' Weights run from length+1 down to 2 for the last digit, and any weight above 10 is
            ' set to 0, so only the last nine digits affect the result.
            If number.Length + 1 - I > 10 Then
                aWeights(I) = 0
            Else
                aWeights(I) = number.Length + 1 - I
            End If
            ' A non-digit character makes Integer.Parse throw, and nothing here catches it.
            aDigits(I) = Integer.Parse(CStr(number(I)))
        Next
        For I = 0 To number.Length - 1
            aProducts(I) = aWeights(I) * aDigits(I)
        Next
        iSum = 0
        For I = 0 To number.Length - 1
            iSum = iSum + aProducts(I)
        Next
        ' Example "123": weights 4, 3, 2 give products 4, 6, 6 and a sum of 16; 16 mod 11 is 5 and
        ' 11 - 5 gives "6". Remainders 0 and 1 give 11 and 10, which both map to "0".
        iResult = iSum Mod 11
        iResult = 11 - iResult
        If iResult = 10 Then
            Return "0"
        ElseIf iResult = 11 Then
            Return "0"
        Else
            Return iResult.ToString
        End If
    End Function

    Public Function Is_IBAN_VALID(bankAccount As String) As Boolean
        bankAccount = bankAccount.ToUpper()
        If String.IsNullOrEmpty(bankAccount) Then
            Return False
        ElseIf Regex.IsMatch(bankAccount, "^[A-Z0-9]") Then
            bankAccount = bankAccount.Replace(" ", String.Empty)
            If bankAccount.Length < 4 Then Return False
            ' The first four characters move to the end and letters become numbers, with A as 10
            ' up to Z as 35. Example: "HR" becomes "1727". A character that is neither letter nor
            ' digit makes Integer.Parse throw out of this function.
            Dim sBank As String = bankAccount.Substring(4, bankAccount.Length - 4) & bankAccount.Substring(0, 4)
            Dim iAsciiShift As Integer = 55
            Dim _SB As New System.Text.StringBuilder()
            Dim sCheckSum As String
            Dim iCheckSum As Integer
            For Each [cChar] As Char In sBank
                Dim iValue As Integer
                If Char.IsLetter([cChar]) Then
                    iValue = AscW([cChar]) - iAsciiShift
                Else
                    iValue = Integer.Parse([cChar].ToString())
                End If
                _SB.Append(iValue)
            Next
            sCheckSum = _SB.ToString()
            ' The long digit string is reduced mod 97 one digit at a time, so the running value
            ' stays below 97 and each step stays under 970, well within Integer. A valid account
            ' leaves a remainder of exactly 1.
            iCheckSum = Integer.Parse(sCheckSum.Substring(0, 1))
            For I As Integer = 1 To sCheckSum.Length - 1
                Dim iDigit As Integer = Integer.Parse(sCheckSum.Substring(I, 1))
                iCheckSum = iCheckSum * 10 + iDigit
                iCheckSum = iCheckSum Mod 97
            Next
            Return iCheckSum = 1
        Else
            Return False
        End If
    End Function

    Public Function MOD_10_11_ISO7064_Hibridni(sImput As String) As String
        Dim iDigit, iSum, iMod10 As Integer
        Dim iRemainder As Integer = 10
        Dim iProduct, iCheck As Integer
        ' Each digit updates a running remainder that starts at 10: (digit + remainder) mod 10,
        ' with 0 read as 10, then doubled and taken mod 11. A non-digit makes Convert.ToInt32
        ' throw.
        For I As Integer = 0 To sImput.Length - 1
            iDigit = Convert.ToInt32(sImput(I).ToString)
            iSum = iDigit + iRemainder
            iMod10 = iSum Mod 10
            If iMod10 = 0 Then iMod10 = 10
            iProduct = iMod10 * 2
            iRemainder = iProduct Mod 11
        Next
        ' The doubled value is always even and between 2 and 20, so the remainder is never 0 and
        ' the check is 1 to 10, with 10 mapped to 0. Example "1": 11 mod 10 is 1, doubled is 2,
        ' and 11 - 2 gives "9".
        iCheck = 11 - iRemainder
        If iCheck = 10 Then iCheck = 0
        Return CStr(iCheck)
    End Function

    Public Function CheckOIB(OIB As String) As Boolean
        Try
            ' Only exactly eleven characters pass this test; the first ten feed the computation
            ' and the eleventh is the expected check digit.
            If Not OIB.Length = 11 Then
                Return False
            End If
            Dim lOIB As Long
            ' Long.TryParse also accepts a leading sign or surrounding whitespace; such a
            ' character then makes CInt fail below, which lands in the catch with a message and
            ' returns False.
            If Not Long.TryParse(OIB, lOIB) Then
                Return False
            End If
            ' Same computation as MOD_10_11_ISO7064_Hibridni, applied to the first ten digits and
            ' compared with the eleventh.
            Dim iValue As Integer = 10
            Dim iKontrolni As Integer
            For I As Short = 0 To 9
                iValue = iValue + CInt(OIB.Substring(I, 1))
                iValue = iValue Mod 10
                If iValue = 0 Then iValue = 10
                iValue = iValue * 2
                iValue = iValue Mod 11
            Next
            iKontrolni = 11 - iValue
            If iKontrolni = 10 Then iKontrolni = 0
            If iKontrolni = CInt(OIB.Substring(10, 1)) Then
                Return True
            End If
            Return False
        Catch ex As Exception
            MessageBox.Show(ExceptionMessage(ex), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function SetIspis(sMain As String, sMessageToAdd As String) As String
        Try
            ' A line break is added only when the existing text is not blank. Example: "" plus "A"
            ' gives "A", and "A" plus "B" gives "A", a line break, then "B". A Nothing sMain
            ' throws on Trim, shows the message and is returned as Nothing.
            If sMain.Trim <> "" Then sMain &= vbNewLine
            sMain &= sMessageToAdd
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return sMain
    End Function

    Public Function GetAllUsers(bRefreas As Boolean) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim _FRM As New frm_BASE_DB_Get
            ' Loads the users through the dialog's action 18 and returns only whether that load
            ' succeeded; the bRefreas argument plays no part here.
            _FRM.SetAction(18, Nothing)
            _FRM.ShowDialog()
            If _FRM.isOK Then
                bReturn = True
            Else
                MessageBox.Show(_FRM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _FRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                          SetControlStatic("Greška", "BASE_ERROR", False), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return bReturn
    End Function

    Public Function GetBarCodeImageString(sCodeText As String, iWidth As Integer, iHeight As Integer, Optional bDisplayBarcodeTXT As Boolean = False) As String
        Dim sReturn As String = ""
        Try
            ' Symbology is left at the control's default, while width and height are set through
            ' the properties named in millimetres; the image comes back as JPEG bytes in Base64,
            ' or an empty string on any failure.
            Dim _Barcode As New BarcodeControl
            _Barcode.BarcodeData = sCodeText
            _Barcode.DisplayCheckBar = BarcodeControl.BarcodeDisplayCheckBar.No
            If bDisplayBarcodeTXT Then
                _Barcode.DisplayText = BarcodeControl.BarcodeDisplayText.Yes
            Else
                _Barcode.DisplayText = BarcodeControl.BarcodeDisplayText.No
            End If
            _Barcode.BarcodeWidthMilli = iWidth
            _Barcode.BarcodeHeightMilli = iHeight
            sReturn = Convert.ToBase64String(_Barcode.GetImageJPG())
        Catch ex As Exception

        End Try
        Return sReturn
    End Function

    Public Function Get_2D_BarCodeImageString(sCodeText As String) As String
        Dim sReturn As String = ""
        ' The encoder is created outside the Try, so a failure in its constructor reaches the
        ' caller, while encoding failures give an empty string.
        Dim _Encoder As New Pdf417EncoderLibrary.Pdf417BarcodeEncoder
        Try
            _Encoder.Encode(sCodeText)
            ' The 2.5 width-to-height ratio shapes the PDF417 matrix before it is built and saved
            ' as a JPEG into memory.
            _Encoder.WidthToHeightRatio(2.5)
            _Encoder.CreateBarcodeMatrix()
            Dim _MS As New System.IO.MemoryStream
            _Encoder.SaveBarcodeToBitmap(_MS, System.Drawing.Imaging.ImageFormat.Jpeg)
            _MS.Flush()
            sReturn = Convert.ToBase64String(_MS.ToArray)
        Catch ex As Exception

        End Try
        Return sReturn
    End Function

    Public Function Get_QR_CodeImageString(sCodeText As String) As String
        Dim sReturn As String = ""
        If sCodeText = "" Then
            Return ""
        End If
        Dim _QR As New QRCodeEncoder
        Try
            ' Byte mode, scale 2, a fixed version 5 and the lowest error-correction level L; with
            ' a fixed version the amount of text that fits is limited, and any encoding failure
            ' returns an empty string.
            _QR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
            _QR.QRCodeScale = 2
            _QR.QRCodeVersion = 5
            _QR.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
            Dim _Image As Image = _QR.Encode(sCodeText)
            Dim _MS As New System.IO.MemoryStream
            _Image.Save(_MS, System.Drawing.Imaging.ImageFormat.Jpeg)
            sReturn = Convert.ToBase64String(_MS.ToArray)
        Catch ex As Exception

        End Try
        Return sReturn
    End Function

    Public Function Get_QR_CodeImage(sCodeText As String) As Image
        Dim oReturn As Image = Nothing
        If sCodeText = "" Then
            Return oReturn
        End If
        Dim _QR As New QRCodeEncoder
        Try
            _QR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
            _QR.QRCodeScale = 2
            _QR.QRCodeVersion = 5
            _QR.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
            ' Uses the same settings as Get_QR_CodeImageString but returns the Image itself; an
            ' empty text or any failure returns Nothing.
            oReturn = _QR.Encode(sCodeText)
        Catch ex As Exception

        End Try
        Return oReturn
    End Function

    Public Function GetBarCodeImageString_EAN13_8(sCodeText As String) As String
        Dim sReturn As String = ""
        Try
            Dim _Barcode As New BarcodeControl
            ' EAN-13 with bearer bars, check-digit text and start and stop characters hidden but
            ' the human-readable text shown; the data is passed exactly as given and the image is
            ' returned as BMP in Base64.
            _Barcode.Symbology = BarcodeControl.BarcodeSymbology.EAN13
            _Barcode.BarcodeData = sCodeText
            _Barcode.BearersBar = BarcodeControl.BarcodeBearersBar.None
            _Barcode.DisplayCheckDigitText = BarcodeControl.BarcodeDisplayCheckDigitText.No
            _Barcode.DisplayCheckBar = BarcodeControl.BarcodeDisplayCheckBar.No
            _Barcode.DisplayStartStopCharacter = BarcodeControl.BarcodeDisplayStartStopCharacter.No
            _Barcode.DisplayText = BarcodeControl.BarcodeDisplayText.Yes
            sReturn = Convert.ToBase64String(_Barcode.GetImageBMP())
        Catch ex As Exception

        End Try
        Return sReturn
    End Function

    Public Sub LoadPostavkeLocal()
        Try
            ' The local settings are deserialized from the configuration file next to the
            ' application; a missing or unreadable file yields Nothing, and defaults are then
            ' used.
            G_Postavke_LOCAL = modFile_GetObject_Deserialized(G_ApplicationPath & G_ConfigFile)
            If G_Postavke_LOCAL Is Nothing Then G_Postavke_LOCAL = New BASE_Postavke_Local
            G_ConString = G_Postavke_LOCAL.ConnectionString
            ' When the loaded connection string equals one fixed value it is replaced by another
            ' fixed value, and the change is written back to the settings file so the replacement
            ' is permanent.
            If G_ConString = "server=192.168.0.2\SQLEXPRESS_2008;database=PRODUX_ZALVEREL;uid=sa;pwd=YOUR_PASSWORD;" Then
                G_Postavke_LOCAL.ConnectionString = "server=192.168.0.3\produxsql;database=PRODUX_ZALVEREL;uid=sa;pwd=YOUR_PASSWORD;"
                G_ConString = G_Postavke_LOCAL.ConnectionString
                G_Postavke_LOCAL.Save()
            End If
            ' Defaults for values the settings file may lack: a grid font size of 0 becomes 8, and
            ' a missing subscription key gets a fixed value.
            If G_Postavke_LOCAL.GRID_FONT_SIZE = 0 Then G_Postavke_LOCAL.GRID_FONT_SIZE = 8
            If G_Postavke_LOCAL.Ocp_Apim_Subscription_Key Is Nothing Then G_Postavke_LOCAL.Ocp_Apim_Subscription_Key = "YOUR_SUBSCRIPTION_KEY"
            ' Value lists are forced on at every load regardless of what was stored; this line
            ' does not save the file.
            G_Postavke_LOCAL.USE_VALUE_LISTS = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                          SetControlStatic("Greška", "BASE_ERROR", False), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function LoadPostavkeDB() As Boolean
        Dim bReturn As Boolean = False
        Try
            ' G_Postavke_DB is replaced by a freshly constructed instance, then form colours are
            ' applied and the language is set only once per process.
            G_Postavke_DB = New BASE_Postavke_System
            SET_FORMS_COLORS()
            If Not G_IS_LANGUAGE_LOADED Then lang_SetLanguage()
            bReturn = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                          SetControlStatic("Greška", "BASE_ERROR", False), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return bReturn
    End Function

#Region "FILE"
    Public Sub AutoCompleteCityZipCountry()
        Try
            ' The lists are built only once, and G_acscCity serves as the flag. If an error occurs
            ' after it is assigned, later calls skip the rebuild and keep the partial lists.
            If G_acscCity Is Nothing Then
                Dim _allCCT As DataSet = G_Korisnik_Logged.GetAllZIP
                G_ZIP_view = New DataView(_allCCT.Tables(0))
                G_Country_view = New DataView(_allCCT.Tables(1))
                G_acscCity = New AutoCompleteStringCollection
                G_acscZIP = New AutoCompleteStringCollection
                G_acscCountry = New AutoCompleteStringCollection
                ' Table 0 supplies city and ZIP pairs and table 1 the country names; duplicate
                ' names are added as they come.
                For I As Integer = 0 To _allCCT.Tables(0).Rows.Count - 1
                    G_acscCity.Add(_allCCT.Tables(0).Rows(I)("CityTown"))
                    G_acscZIP.Add(_allCCT.Tables(0).Rows(I)("ZipCode"))
                Next
                For I As Integer = 0 To _allCCT.Tables(1).Rows.Count - 1
                    G_acscCountry.Add(_allCCT.Tables(1).Rows(I)("DRZ_NAZIV"))
                Next

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                          SetControlStatic("Greška", "BASE_ERROR", False), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Extra"
    Public Function GETServer() As String
        Dim sReturn As String = ""
        Try
            ' Assumes the first two connection-string parts are server and database, in that
            ' order. Example: "server=S;database=D;..." gives "S / D " with a trailing space;
            ' fewer than two parts end in the empty catch and an empty string.
            Dim _sarray() As String = G_ConString.Split(";")
            sReturn = _sarray(0).Substring(_sarray(0).IndexOf("=") + 1).Trim & " / " & _sarray(1).Substring(_sarray(1).IndexOf("=") + 1).Trim & " "
        Catch ex As Exception

        End Try
        Return sReturn
    End Function

    Public Function GetSettings() As String
        Dim sReturn As String = ""
        Try
            'postavke DB
            If G_Postavke_DB.FIN_HAVE_ERACUN Then
                sReturn = sReturn & "ERN,"
            End If
            If G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE Then
                sReturn = sReturn & "ODR,"
            End If
            'postavke local
            If G_Postavke_LOCAL.FIN_AUTO_BILL Then
                sReturn = sReturn & "AB,"
            End If
            If G_Postavke_LOCAL.MP_HAVE_PONUDE Then
                sReturn = sReturn & "PON,"
            End If
            'postavke db
            If G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                sReturn = sReturn & "PC,"
            End If
            If G_Postavke_DB.FIN_HAVE_CJENICI Then
                sReturn = sReturn & "CJEN,"
            End If
            If G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA Then
                sReturn = sReturn & "BANK,"
            End If
            If G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI Then
                sReturn = sReturn & "RCPT,"
            End If

            If G_Postavke_LOCAL.HAVE_RESERVATIONS Then
                ' This code alone carries a space after its comma, so the list is not uniformly
                ' separated.
                sReturn = sReturn & "REZ, "
            End If
            If G_Postavke_LOCAL.USE_PP_OPTION Then
                sReturn = sReturn & "PP,"
            End If
            If G_Postavke_DB.SYS_HAVE_PNP Then
                sReturn = sReturn & "PNP,"
            End If
            If G_Postavke_DB.FIN_HAVE_AMBALAZA Then
                sReturn = sReturn & "AMB,"
            End If
            If G_Postavke_DB.SYS_HAVE_PP_MARZA Then
                sReturn = sReturn & "MAR,"
            End If
            If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                sReturn = sReturn & "EUR,"
            End If

            If G_Postavke_DB.SER_HAVE_OPERACIJE Then
                sReturn = sReturn & "OPER,"
            End If

            If G_Postavke_LOCAL.RM_HAVE_PURCHASE_ORDER Then
                sReturn = sReturn & "ND,"
            End If

            If G_Postavke_LOCAL.HAVE_EVIDENCIJA_MODUL Then
                sReturn = sReturn & "EVID,"
            End If

            If G_Postavke_LOCAL.FIN_EXPORT_OTHER_ERP Then
                sReturn = sReturn & "EXP,"
            End If

            If G_Postavke_DB.RS_MODULE_ACTIVE Then sReturn = sReturn & "RS,"
            If G_Postavke_DB.RS_MODULE_SMJENE_ACTIVE Then sReturn = sReturn & "RSS,"

            'optometrija
            If G_Postavke_DB.SER_MODULE_OPTOMETRIJA Then
                sReturn = sReturn & "OPTO,"
            End If
            If G_Postavke_DB.SET_SMS_ACTIVATED Then
                sReturn = sReturn & "SMS,"
            End If
            If G_Postavke_DB.MEM_HAVE_LOYALTY Then
                sReturn = sReturn & "LOY,"
            End If


        Catch ex As Exception

        End Try
        Return sReturn
    End Function

    Public Function GetWindowsUser() As String
        Dim sReturn As String = ""
        Try
            ' Environment.UserName is the account name of the user running the process, without a
            ' domain part.
            sReturn = Environment.UserName
        Catch ex As Exception

        End Try
        Return sReturn
    End Function

    Public Sub LicenceReportLog(Optional isExit As Boolean = False, Optional bShowErrorMess As Boolean = False)
        Try
            'provjera da li je dan reportanja licence 
            If (Not G_LICENCE_REPORTED Or isExit) And Not G_LICENCE_REPORTED_IN_PROGRESS Then
                G_LICENCE_REPORTED_IN_PROGRESS = True
                Dim _WSL As New org.produx.www.ProduxLic
                Dim _WSL_RESULT As New org.produx.www.Struct_Result_2
                Dim sSETTINGS As String = GetSettings()
                Dim sSERVER As String = GETServer()
                ' On exit the database settings are reloaded first so that the backup dates sent
                ' below are current.
                If isExit Then
                    LoadPostavkeDB()
                End If
                ' One web-service call sends the licence serial, the company name and OIB, the
                ' server and database, the program version, the feature codes, backup dates, the
                ' copy folder, the Windows user and the year-closed setting.
                _WSL_RESULT = _WSL.Produx_Licence_LOG4(var_licence_structure.serial_number, G_Postavke_DB.COMPANY.CompanyName, G_Postavke_DB.COMPANY.OIB, sSERVER, GetProgramVersion(), Now, sSETTINGS, G_Postavke_DB.SYS_DATE_BACKUP_FOOL, G_Postavke_DB.SYS_DATE_BACKUP_DIFF, G_Postavke_DB.SYS_DATE_BACKUP_NETWORK, G_Postavke_LOCAL.DROPBOX_FOLDER, GetWindowsUser(), G_Postavke_DB.SYS_YEAR_CLOSED)

                Dim sServicesValue As String = _WSL_RESULT.INFO_VALID.ToString
                ' Nothing is stored unless the returned value differs from the saved SER_SET; when
                ' they are equal the reported flag also stays False, so the next call reports
                ' again.
                If G_Postavke_LOCAL.SER_SET <> sServicesValue Then
                    'spremiti u hash global postavki
                    If sServicesValue.Length > 6 Then
                        G_Postavke_LOCAL.SER_SET = sServicesValue.Substring(0, 6)
                        sServicesValue = sServicesValue.Substring(6, 1)
                        If sServicesValue = "8" Then
                            G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE = True

                        ElseIf sServicesValue = "7" Then
                            G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE = True
                            G_Postavke_LOCAL.ODRZAVANJE_TEXT = "Korisniku je uključen gratis paket održavanja poslovnog softvera PRODUX u trajanju od jednog mjeseca!" & vbNewLine & "Podrška je dostupna radnim danom ( od ponedjeljka do petka ) od 8.00 do 16.00 na mobitel 000/000-0000 ili putem e-maila info@support.example."
                        Else
                            G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE = False
                        End If
                        'sačuvati u local connection file
                        G_Postavke_LOCAL.Save()
                    End If
                    ' The report counts as done whenever the value differed, even when it was too
                    ' short to be stored.
                    G_LICENCE_REPORTED = True
                    G_LICENCE_REPORTED_DATE = Now
                End If
            End If
        Catch ex As Exception
            If bShowErrorMess Then
                MessageBox.Show(ex.Message, _
                               SetControlStatic("Greška", "BASE_ERROR", False), _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        ' The in-progress flag is cleared after both success and failure, so a failed report can
        ' be retried.
        G_LICENCE_REPORTED_IN_PROGRESS = False

        'servisiran sustav
        If G_Postavke_LOCAL.SER_SET = "727474" Then
            Environment.Exit(0)
        ElseIf G_Postavke_LOCAL.SER_SET = "7274741" Then
            MessageBox.Show("A network-related or instance-specific error occurred while establishing a connection to SQL Server. The server was not found or was not accessible. Verify that the instance name is correct and that SQL Server is configured to allow remote connections. (provider: SQL Network Interfaces, error: 26 - Error Locating Server/Instance Specified) (Microsoft SQL Server, Error: -1)", "Connect to Server! ", MessageBoxButtons.OK)
            Environment.Exit(0)
        End If
    End Sub

    Public Function GetProgramVersion() As String
        Dim sReturn As String = ""
        Try
            Dim _verzija As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
            sReturn = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        Catch ex As Exception

        End Try
        Return sReturn
    End Function

    Public Delegate Sub SetActivateForm()

    Public Sub Byte2Image(ByRef NewImage As Image, ByVal ByteArr() As Byte)
        ' convert bytes from the DB to Byte Array and then to Image.
        ' Requires System.io namespace

        Try
            ' GetUpperBound(0) greater than 0 means at least two bytes; an empty array (upper
            ' bound -1) or a single byte gives Nothing, and a Nothing array or undecodable data
            ' ends in the catch, also Nothing.
            If ByteArr.GetUpperBound(0) > 0 Then
                ' The stream is deliberately left open because GDI+ needs the stream of an image
                ' loaded with Image.FromStream to stay alive for as long as the image is used.
                Dim MyStream As New MemoryStream(ByteArr)
                NewImage = Image.FromStream(MyStream)
            Else
                NewImage = Nothing
            End If
        Catch
            NewImage = Nothing
        End Try
    End Sub

    Public Function BytesToImage(ByVal ImageBytes() As Byte) As Image
        ' Unlike Byte2Image, bad or empty data throws to the caller here; the stream again stays
        ' open for the image's lifetime.
        Dim ImageStream As New System.IO.MemoryStream(ImageBytes)
        Dim NewImage As Image = Image.FromStream(ImageStream)
        Return NewImage
    End Function

    Public Function ImageToBytes(ByVal Image As Image) As Byte()

        Dim MemoryStream As New System.IO.MemoryStream
        Dim Bytes() As Byte = Nothing

        If Image IsNot Nothing Then
            ' The image is always re-encoded as JPEG whatever its source format, so transparency
            ' and exact pixels are not preserved; a Nothing image returns Nothing.
            Image.Save(MemoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
            Bytes = MemoryStream.ToArray
        End If
        Return Bytes
    End Function

    Public Function ConvertImageFiletoBytes(ByVal ImageFilePath As String) As Byte()

        Dim _ImageBytes() As Byte
        Dim ImageBytes() As Byte = Nothing

        ' A null or empty path throws immediately, while every later failure, including unreadable
        ' files or sizes over Integer.MaxValue in Convert.ToInt32, returns Nothing.
        If String.IsNullOrEmpty(ImageFilePath) Then
            Throw New ArgumentNullException("Image File Name Cannot be Null or Empty", "ImageFilePath")
        Else
            Try
                Dim _ImageFileInfo As IO.FileInfo
                _ImageFileInfo = New IO.FileInfo(ImageFilePath)

                Dim _ImageFileLength As Long = 0
                _ImageFileLength = _ImageFileInfo.Length


                Dim _ImageFileStream As New System.IO.FileStream(ImageFilePath, _
                                               System.IO.FileMode.Open, _
                                               System.IO.FileAccess.Read)

                Dim _ImageBinaryReader As New System.IO.BinaryReader(_ImageFileStream)

                ' The whole file is read in one call using the length taken from FileInfo, and the
                ' stream and reader are then closed.
                ImageBytes = _ImageBinaryReader.ReadBytes(Convert.ToInt32(_ImageFileLength))
                _ImageFileInfo = Nothing
                _ImageFileLength = Nothing
                _ImageFileStream.Close()
                _ImageFileStream.Dispose()
                _ImageBinaryReader.Close()

                _ImageBytes = ImageBytes
            Catch ex As Exception
                _ImageBytes = Nothing
            End Try
            Return _ImageBytes
        End If

    End Function
    ''' <summary>
    ''' START BACKAP THREAD ((RULE IS SAVE ONLY 6 BACKUPS !!!!
    ''' </summary>
    Public Sub StartAutoBackupProces()
        Try
            ' BACKUP_DATABASE_AUTO runs off the calling thread and its return value is discarded;
            ' as a background thread it is stopped if the process exits before the backup
            ' finishes.
            Dim _thread As New Threading.Thread(Sub() BACKUP_DATABASE_AUTO())
            _thread.IsBackground = True
            _thread.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts external program by value: hyperlink
    ''' </summary>
    ''' <param name="sLink">hyperlink</param>
    ''' <remarks></remarks>
    Public Sub StartProces(sLink As String)
        Try
            ' A blank link does nothing; with UseShellExecute a URL, document or executable path
            ' opens with the handler Windows associates with it.
            sLink = sLink.Trim
            If sLink.Trim.Length > 0 Then
                Dim oP As New Process
                With oP
                    .StartInfo.CreateNoWindow = True
                    .StartInfo.UseShellExecute = True
                    .StartInfo.FileName = sLink
                End With
                oP.Start()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                         SetControlStatic("Greška", "BASE_ERROR", False), _
                         MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Public Sub URL_PING(sURL As String, Optional bShoRresut As Boolean = False)
        Using _HttpClient As New System.Net.Http.HttpClient()
            ' This sets the protocol for the whole process, so every later
            ' ServicePointManager-based connection is limited to TLS 1.2.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            ' .Result blocks the calling thread until the response arrives, and there is no Try
            ' here, so network failures reach the caller wrapped in an AggregateException.
            Dim response = _HttpClient.GetAsync(sURL).Result

            ' Any status other than 200 shows the response summary; redirects and other 2xx codes
            ' also trigger the message.
            If response.StatusCode <> System.Net.HttpStatusCode.OK Then
                MessageBox.Show(response.ToString())
            End If
        End Using
    End Sub

    Public Function CreateBillContactDetailPrint(bInclidePhone As Boolean, bInclideOIB As Boolean, CONTACT_ID As Guid) As String
        Dim sReturn As String = ""
        Dim sGrad As String = ""

        Try
            ' Nothing converts to Guid.Empty here, so an empty ID returns an empty string without
            ' loading a contact.
            If Not CONTACT_ID.Equals(Nothing) Then

                Dim oContact As New BASE_Contact(CONTACT_ID)
                sReturn = oContact.FIRST_NAME & " " & oContact.FamilyName
                If oContact.Street <> "" Then
                    sReturn = sReturn & Chr(13) & Chr(10) & oContact.Street
                End If
                If oContact.Town = "" Then
                    sGrad = ""
                Else
                    sGrad = oContact.Town
                End If
                ' With both ZIP and town empty an empty line is still appended; OIB, phone and fax
                ' lines follow only when their flags are set and the values are not empty.
                If oContact.ZIP = "" Then
                    sReturn = sReturn & Chr(13) & Chr(10) & sGrad
                Else
                    sReturn = sReturn & Chr(13) & Chr(10) & oContact.ZIP & " " & sGrad
                End If
                If oContact.OIB <> "" And bInclideOIB Then
                    sReturn = sReturn & Chr(13) & Chr(10) & "OIB: " & oContact.OIB
                End If
                If oContact.PhoneMobile <> "" And bInclidePhone Then
                    sReturn = sReturn & Chr(13) & Chr(10) & "Telefon: " & oContact.PhoneMobile
                End If
                If oContact.FAX <> "" And bInclidePhone Then
                    sReturn = sReturn & Chr(13) & Chr(10) & "FAX: " & oContact.FAX
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return sReturn
    End Function

    Public Sub UpdateCompanyList(oCompany As BASE_Company, imode As Integer)
        Try
            If G_Companies Is Nothing Then Exit Sub
            ' The mode numbers seen here are 3 to add, 1 to update and 4 to delete; any other mode
            ' leaves the cached list untouched, as does a list that was never loaded.
            If 3 = imode Then 'ADD
                'ubacuje u listu it add novog kontakta
                Dim newRow As DataRow = G_Companies.NewRow
                newRow("CompanyName") = oCompany.CompanyName
                newRow("ADDRES_STREET") = oCompany.ADDRES_STREET
                newRow("ADDRES_POSTALCODE") = oCompany.ADDRES_POSTALCODE
                newRow("PHONE") = oCompany.PHONE
                newRow("ADDRES_COUNTRY") = oCompany.ADDRES_COUNTRY
                newRow("FAX") = oCompany.FAX
                newRow("COMPANY_ID") = oCompany.Company_ID
                newRow("ADDRESS_CITY") = oCompany.ADDRESS_CITY
                newRow("EMAIL") = oCompany.EMAIL
                newRow("OIB") = oCompany.OIB
                newRow("USER_ASSIGNED_TO_ID") = oCompany.USER_ASSIGNED_ID
                newRow("COMP_RABAT") = oCompany.COMP_RABAT

                newRow("HEAD_COMPANY_ID") = CheckInteger(oCompany.HEAD_COMPANY_ID)
                newRow("HeadCompanyName") = oCompany.HeadCompanyName

                G_Companies.Rows.Add(newRow)
                ' AcceptChanges makes the added or edited row look unmodified, so the table does
                ' not report it as a pending change.
                G_Companies.AcceptChanges()
            ElseIf 1 = imode Then
                'provjeriti je li company već u listi
                For I As Integer = 0 To G_Companies.Rows.Count - 1
                    If GetValue(G_Companies.Rows(I), "COMPANY_ID") = oCompany.Company_ID Then
                        'promjenio se user zašto ne bih mjenjao osobu kojem je firma asiegnana 
                        G_Companies.Rows(I)("HEAD_COMPANY_ID") = CheckInteger(oCompany.HEAD_COMPANY_ID)
                        G_Companies.Rows(I)("CompanyName") = oCompany.CompanyName
                        G_Companies.Rows(I)("ADDRES_STREET") = oCompany.ADDRES_STREET
                        G_Companies.Rows(I)("ADDRES_POSTALCODE") = oCompany.ADDRES_POSTALCODE
                        G_Companies.Rows(I)("PHONE") = oCompany.PHONE
                        G_Companies.Rows(I)("ADDRES_COUNTRY") = oCompany.ADDRES_COUNTRY
                        G_Companies.Rows(I)("FAX") = oCompany.FAX
                        G_Companies.Rows(I)("COMPANY_ID") = oCompany.Company_ID
                        G_Companies.Rows(I)("ADDRESS_CITY") = oCompany.ADDRESS_CITY
                        G_Companies.Rows(I)("EMAIL") = oCompany.EMAIL
                        G_Companies.Rows(I)("USER_ASSIGNED_TO_ID") = oCompany.USER_ASSIGNED_ID
                        G_Companies.Rows(I)("OIB") = oCompany.OIB
                        G_Companies.Rows(I)("COMP_RABAT") = oCompany.COMP_RABAT

                        G_Companies.Rows(I)("HeadCompanyName") = oCompany.HeadCompanyName
                        G_Companies.AcceptChanges()
                        Exit For
                    End If
                Next
            ElseIf 4 = imode Then
                'provjeriti je li company već u listi
                For I As Integer = 0 To G_Companies.Rows.Count - 1
                    If GetValue(G_Companies.Rows(I), "COMPANY_ID") = oCompany.Company_ID Then
                        ' Delete only marks the row as Deleted, and no AcceptChanges follows, so
                        ' the row stays in Rows with that state until changes are accepted
                        ' elsewhere.
                        G_Companies.Rows(I).Delete()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub GetAllValutes()
        Dim DB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            G_Valute = DB_BASE.BASE_VALUTE_GetAll()
        Catch ex As Exception
            ' The failure is rethrown as a new Exception carrying the original message and the
            ' original's inner exception, so callers must handle it, unlike the loaders below.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub GetAllTaxes()
        Dim DB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim _FRM As New frm_BASE_DB_Get
            ' Loads the tax groups through action 192; failures are shown with the Information
            ' icon and are not passed to the caller, so G_TaxGroups can still be Nothing
            ' afterwards.
            _FRM.SetAction(192, Nothing)
            _FRM.ShowDialog()
            If Not _FRM.isOK Then
                MessageBox.Show(_FRM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

            End If
            _FRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                        SetControlStatic("Greška", "BASE_ERROR", False), _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Sub GetAllPredlosci()
        Dim DB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim _FRM As New frm_BASE_DB_Get
            ' Same loader pattern through action 194.
            _FRM.SetAction(194, Nothing)
            _FRM.ShowDialog()
            If Not _FRM.isOK Then
                MessageBox.Show(_FRM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

            End If
            _FRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                        SetControlStatic("Greška", "BASE_ERROR", False), _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Sub GetAllBillTypes()
        Dim DB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim _FRM As New frm_BASE_DB_Get
            ' Same loader pattern through action 193; GetBillSpecificationNameByID relies on it to
            ' fill G_BILL_SPECIFICATIONS.
            _FRM.SetAction(193, Nothing)
            _FRM.ShowDialog()
            If Not _FRM.isOK Then
                MessageBox.Show(_FRM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

            End If
            _FRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                        SetControlStatic("Greška", "BASE_ERROR", False), _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Function ShowKalendarDetail(iID As Integer) As CRM_KalendarEvent
        Dim NEW_EVENT As CRM_KalendarEvent = Nothing
        Try

            ' ID 0 returns Nothing; otherwise the event is loaded through action 555 and opened in
            ' the edit form with mode 2, and only an event the user changed is returned.
            If iID = 0 Then Return NEW_EVENT

            Dim _FRM As New frm_BASE_DB_Get
            _FRM.SetAction(555, iID)
            _FRM.ShowDialog()
            If _FRM.isOK Then
                Dim _FRM_FOOL As New frm_CRM_KalendarEvent(_FRM.ResObj, 2)
                _FRM_FOOL.ShowDialog()
                If _FRM_FOOL.bIsChanged Then
                    NEW_EVENT = _FRM_FOOL.m_Appointment
                End If
            Else
                MessageBox.Show(_FRM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _FRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                         SetControlStatic("Greška", "BASE_ERROR", False), _
                         MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return NEW_EVENT
    End Function

    Public Function ShowContactDetail(gContactID As Guid, Optional iMODE As Integer = 2, Optional bCloseAfterInsert As Boolean = False) As BASE_Contact
        Dim oNewContact As BASE_Contact = Nothing
        Try
            ' An empty Guid returns Nothing without any dialog.
            If gContactID.Equals(Nothing) Then
                Return oNewContact
            End If
            Dim _FRM As New frm_BASE_DB_Get
            _FRM.SetAction(115, gContactID)
            _FRM.ShowDialog()
            If _FRM.isOK Then
                ' MEM_CARD_TYPE 1 selects the alternate contact form, which is not given iMODE or
                ' bCloseAfterInsert; in both branches a changed contact is marked IS_CHANGED
                ' before being returned.
                If G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then
                    Dim _FRM_FOOL_CK As New frm_BASE_Contact_FOOL_CK(False)
                    _FRM_FOOL_CK.LoadData(_FRM.ResObj)
                    _FRM_FOOL_CK.ShowDialog()
                    If _FRM_FOOL_CK.IsChanged Then
                        _FRM_FOOL_CK.m_Contact.IS_CHANGED = True
                        oNewContact = _FRM_FOOL_CK.m_Contact
                    End If
                Else
                    Dim _FRM_FOOL As New frm_BASE_Contact_FOOL(bCloseAfterInsert)
                    _FRM_FOOL.LoadData(_FRM.ResObj, iMODE)
                    _FRM_FOOL.ShowDialog()
                    If _FRM_FOOL.IsChanged Then
                        _FRM_FOOL.m_Contact.IS_CHANGED = True
                        oNewContact = _FRM_FOOL.m_Contact
                    End If
                End If

            Else
                MessageBox.Show(_FRM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            _FRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                         SetControlStatic("Greška", "BASE_ERROR", False), _
                         MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return oNewContact
    End Function

    Public Sub ShowZadatak_Detail(iZadatakID As Integer)
        ' IDs of 0 or less do nothing; there is no Try here, so any failure in loading or showing
        ' reaches the caller.
        If iZadatakID > 0 Then
            Dim _FRM_GET As New frm_BASE_DB_Get
            _FRM_GET.SetAction(984, iZadatakID)
            _FRM_GET.ShowDialog()
            If _FRM_GET.isOK Then
                Dim _FRM As New frm_Zadatak
                _FRM.LoadData(_FRM_GET.ResObj)
                _FRM.ShowDialog()
            Else
                MessageBox.Show(_FRM_GET.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Public Sub ShowCompanyList()
        Try
            ' A registered main package opens the full company list, otherwise the administration
            ' list is shown with an empty filter.
            If G_LicenceStruct.IS_MAIN_PACKAGE_Registered Then
                Dim _FRM As New frm_BASE_CompanyList(3, False, False)
                _FRM.ShowDialog()
                _FRM.Dispose()
            Else
                Dim _FILTER As New BASE_FILTER
                Dim _FRM As New frm_BASE_CompanyList_Administration(_FILTER, False, False)
                _FRM.ShowDialog()
                _FRM.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                                  SetControlStatic("Greška", "BASE_ERROR", False), _
                                  MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function ShowNoteDetail(myNoteID As Guid) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim IsGuid As New Guid
            ' An empty Guid is skipped and returns False.
            If Not myNoteID.Equals(IsGuid) Then
                Dim _FRM_GET As New frm_BASE_DB_Get
                _FRM_GET.SetAction(51, myNoteID)
                _FRM_GET.ShowDialog()
                If _FRM_GET.isOK Then
                    Dim oNote As CRM_Note = _FRM_GET.ResObj
                    ' A loaded note with an empty NoteID shows nothing and returns False. Note
                    ' types 2, 3 and 4 open the inquiry form, and every other type, 1 included,
                    ' opens the plain note form.
                    If Not Guid.Empty.Equals(oNote.NoteID) Then
                        If oNote.TIP_ID = 1 Then
                            Dim _FRM As New frm_CRM_Note
                            _FRM.LoadData(_FRM_GET.ResObj)
                            _FRM.ShowDialog()
                            If _FRM.IsChanged Then
                                bReturn = True
                            End If
                        ElseIf oNote.TIP_ID = 2 Or oNote.TIP_ID = 3 Or oNote.TIP_ID = 4 Then
                            Dim _FRM As New frm_CRM_Note_Upit
                            _FRM.LoadData(_FRM_GET.ResObj)
                            _FRM.ShowDialog()
                            If _FRM.IsChanged Then
                                bReturn = True
                            End If
                        Else
                            Dim _FRM As New frm_CRM_Note
                            _FRM.LoadData(_FRM_GET.ResObj)
                            _FRM.ShowDialog()
                            If _FRM.IsChanged Then
                                bReturn = True
                            End If
                        End If

                    End If
                Else
                    MessageBox.Show(_FRM_GET.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                _FRM_GET.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                              SetControlStatic("Greška", "BASE_ERROR", False), _
                              MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return bReturn
    End Function

    Public Function Show_RS_Item_Detail(iID As Integer, Optional _mode As Integer = 2) As Boolean
        ' ID 0 returns False before anything is loaded.
        If iID = 0 Then Return False
        Dim bReturn As Boolean = False
        Try
            'provejriti koji a tip smjene
            Dim SMJENA As New RS_Item(iID)
            ' Type 1 opens the T1 form with the requested mode; every other type opens the T2 form
            ' and always passes mode 2, so _mode is used only for type 1.
            If SMJENA.TYPE_ID = 1 Then
                Dim _FRM As New frm_RS_ITEM_T1
                _FRM.LoadData(SMJENA, _mode)
                _FRM.ShowDialog()
                If _FRM.ISChanged Then
                    bReturn = True
                End If
                _FRM.Dispose()
            ElseIf SMJENA.TYPE_ID = 2 Then
                Dim _FRM As New frm_RS_ITEM_T2
                _FRM.LoadData(SMJENA, 2)
                _FRM.ShowDialog()
                If _FRM.ISChanged Then
                    bReturn = True
                End If
                _FRM.Dispose()
            Else
                Dim _FRM As New frm_RS_ITEM_T2
                _FRM.LoadData(SMJENA, 2)
                _FRM.ShowDialog()
                If _FRM.ISChanged Then
                    bReturn = True
                End If
                _FRM.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                              SetControlStatic("Greška", "BASE_ERROR", False), _
                              MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return bReturn
    End Function

    Public Function ShowCompanyDetail(iCompanyID As Integer) As BASE_Company
        Dim NEWCOMPANY As BASE_Company = Nothing
        Try
            Dim _uer_for_check As BASE_User = G_Korisnik_Logged
            Dim ukey As Integer = 0
            ' The permission check runs before any loading, with ukey starting at 0; without
            ' permission Nothing is returned and no dialog appears.
            If Not _uer_for_check.CanAdministrateCompyny_Contacts(ukey) Then
                Return NEWCOMPANY
            End If

            If iCompanyID > 0 Then
                Dim _FRM As New frm_BASE_DB_Get
                _FRM.SetAction(140, iCompanyID)
                _FRM.ShowDialog()
                If _FRM.isOK Then
                    ' The comparison with a fresh BASE_Company depends on that type's Equals; when
                    ' they are equal the load counts as failed and m_bw_ErrMess is shown.
                    If Not _FRM.ResObj.Equals(New BASE_Company) Then

                        Dim oCompany As BASE_Company = _FRM.ResObj
                        ' A company without a head company opens the main company form, while a
                        ' site with a head company opens the site form; only a company the user
                        ' changed is returned.
                        If oCompany.HEAD_COMPANY_ID = 0 Then
                            Dim _FRM_FOOL As New frm_BASE_Company_FOOL(False)
                            _FRM_FOOL.LoadData(oCompany)
                            _FRM_FOOL.ShowDialog()
                            If _FRM_FOOL.IsChanged Then
                                NEWCOMPANY = _FRM_FOOL.m_Company
                            End If
                        Else
                            Dim _FRM_FOOL As New frm_BASE_CompanySite_FOOL
                            _FRM_FOOL.LoadData(oCompany)
                            _FRM_FOOL.ShowDialog()
                            If _FRM_FOOL.IsChanged Then
                                NEWCOMPANY = _FRM_FOOL.m_Company
                            End If
                        End If
                    Else
                        MessageBox.Show(_FRM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
                _FRM.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                       SetControlStatic("Greška", "BASE_ERROR", False), _
                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return NEWCOMPANY
    End Function

    Public Sub ShowUserDetail(myUserID As Integer)
        Try
            If myUserID > 0 Then
                ' The permission check receives the target user ID, so whether editing is allowed
                ' can depend on which user is opened.
                If Not G_Korisnik_Logged.CanAdministrateUsers(myUserID) Then
                    Exit Sub
                End If

                Dim _FRM As New frm_BASE_DB_Get
                _FRM.SetAction(201, myUserID)
                _FRM.ShowDialog()
                If _FRM.isOK Then
                    Dim _FRM_FOOL_GET As New frm_BASE_User
                    _FRM_FOOL_GET.LoadData(_FRM.ResObj)
                    _FRM_FOOL_GET.ShowDialog()

                Else
                    MessageBox.Show(_FRM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                _FRM.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                       SetControlStatic("Greška", "BASE_ERROR", False), _
                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub UpdatecContactList(oContact As BASE_Contact, imode As Integer)
        Try
            If G_AllContacts Is Nothing Then Exit Sub
            ' Same modes as UpdateCompanyList: 3 adds a row, 1 updates the matching row, and 4
            ' marks it deleted; "Kontakt" is written family name first.
            If 3 = imode Then 'ADD
                'ubacuje u listu it add novog kontakta
                Dim newRow As DataRow = G_AllContacts.NewRow
                newRow("ID") = oContact.Contact_ID
                newRow("CompanyName") = oContact.CompanyName
                newRow("Kontakt") = (oContact.FamilyName & " " & oContact.FIRST_NAME).Trim
                newRow("Pozicija") = oContact.PersonRole
                newRow("PHONE_WORK") = oContact.PhoneWork
                newRow("PHONE_HOME") = oContact.PhoneHome
                newRow("PHONE_MOBILE") = oContact.PhoneMobile
                newRow("PRIMARY_ADDRESS_CITY") = oContact.Town
                newRow("COMPANY_ID") = oContact.CompanyID
                newRow("EMAIL") = oContact.Email
                G_AllContacts.Rows.Add(newRow)
                G_AllContacts.AcceptChanges()
            ElseIf 1 = imode Then
                'provjeriti je li provider već u listi
                For I As Integer = 0 To G_AllContacts.Rows.Count - 1
                    ' The cell is converted to Guid, so a row with a DBNull ID throws and ends the
                    ' whole update in the empty catch.
                    If CType(GetValue(G_AllContacts.Rows(I), "ID"), Guid) = oContact.Contact_ID Then
                        'promjenio se user zašto ne bih mjenjao osobu kojem je firma asiegnana 
                        G_AllContacts.Rows(I)("CompanyName") = oContact.CompanyName
                        G_AllContacts.Rows(I)("Kontakt") = (oContact.FamilyName & " " & oContact.FIRST_NAME).Trim
                        G_AllContacts.Rows(I)("Pozicija") = oContact.PersonRole
                        G_AllContacts.Rows(I)("PHONE_WORK") = oContact.PhoneWork
                        G_AllContacts.Rows(I)("PHONE_HOME") = oContact.PhoneHome
                        G_AllContacts.Rows(I)("PHONE_MOBILE") = oContact.PhoneMobile
                        G_AllContacts.Rows(I)("PRIMARY_ADDRESS_CITY") = oContact.Town
                        G_AllContacts.Rows(I)("COMPANY_ID") = oContact.CompanyID
                        G_AllContacts.Rows(I)("EMAIL") = oContact.Email
                        G_AllContacts.AcceptChanges()
                        Exit For
                    End If
                Next
            ElseIf 4 = imode Then
                'provjeriti je li provider već u listi
                For I As Integer = 0 To G_AllContacts.Rows.Count - 1
                    If CType(GetValue(G_AllContacts.Rows(I), "ID"), Guid) = oContact.Contact_ID Then
                        G_AllContacts.Rows(I).Delete()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "GET ADDRESS CONTACT / COMPANY"
    Public Sub GetCompanyAddress(ByRef oRow As DataRow, oCompany As BASE_Company)
        Try

            oRow("COMPANY_ID") = oCompany.Company_ID
            ' A company address carries an empty Guid as its contact and no contact or person
            ' name.
            oRow("CONTACT_ID") = New Guid
            oRow("COMPANY") = oCompany.CompanyName
            oRow("CONTACT") = ""

            oRow("ADRESA_NAZIV") = oCompany.CompanyName
            oRow("ADRESA_ULICA") = oCompany.ADDRES_STREET
            oRow("ADRESA_ZIP_MJESTO") = oCompany.ADDRES_POSTALCODE & " " & oCompany.ADDRESS_CITY
            ' VB string comparison treats Nothing as an empty string, so a missing country is
            ' skipped here without failing even though And evaluates both sides.
            If Not oCompany.ADDRES_COUNTRY Is Nothing And oCompany.ADDRES_COUNTRY <> "" Then
                oRow("ADRESA_ZIP_MJESTO") = oRow("ADRESA_ZIP_MJESTO") + ", " + oCompany.ADDRES_COUNTRY
            End If
            oRow("OSOBA") = ""

            ' OPIS joins the name, street and ZIP line with line breaks; + on these Object values
            ' concatenates strings because Option Strict is Off.
            oRow("OPIS") = oRow("ADRESA_NAZIV") + vbNewLine + oRow("ADRESA_ULICA") + vbNewLine + oRow("ADRESA_ZIP_MJESTO")
        Catch ex As Exception

        End Try
    End Sub

    Public Function GetCompanyAddress(oCompany As BASE_Company) As String
        Dim sReturn As String = ""

        Try
            ' Three lines only, without the country line that the DataRow overload appends.
            sReturn = oCompany.CompanyName & Chr(13) & Chr(10) & oCompany.ADDRES_STREET & Chr(13) & Chr(10) & oCompany.ADDRES_POSTALCODE & " " & oCompany.ADDRESS_CITY
        Catch ex As Exception
        End Try
        Return sReturn
    End Function

    Public Function GetCompanyRbat(iCOMPANY_ID As Integer) As Double
        Dim sReturn As Double
        Try
            Dim _FRM_PP As New frm_BASE_DB_Get
            ' Loads the company through action 119 and takes COMP_RABAT from the first row; a
            ' failed load, an empty table or any error returns 0.
            _FRM_PP.SetAction(119, iCOMPANY_ID)
            _FRM_PP.ShowDialog()
            If _FRM_PP.isOK Then
                Dim _DT As DataTable = _FRM_PP.ResObj
                sReturn = GetValue(_DT.Rows(0), "COMP_RABAT")
            End If

        Catch ex As Exception

        End Try

        Return sReturn
    End Function

    Public Function GetContactAddress(oContact As BASE_Contact, Optional bDoNotPrintCompany As Boolean = False) As String
        Dim sReturn As String = ""

        Try
            ' A contact without a company is addressed by name; otherwise the company name comes
            ' first and the person follows on an "n/r" line.
            If oContact.CompanyID = 0 Then
                sReturn = oContact.FIRST_NAME & " " & oContact.FamilyName & Chr(13) & Chr(10) & oContact.Street & Chr(13) & Chr(10) & oContact.ZIP & " " & oContact.Town
            Else
                sReturn = oContact.CompanyName & Chr(13) & Chr(10) & oContact.Street & Chr(13) & Chr(10) & oContact.ZIP & " " & oContact.Town & Chr(13) & Chr(10) & "n/r " & oContact.FIRST_NAME & " " & oContact.FamilyName
            End If

        Catch ex As Exception

        End Try

        Return sReturn
    End Function

    Public Sub GetContactAddress(ByRef oRow As DataRow, oContact As BASE_Contact, Optional bDoNotPrintCompany As Boolean = False)
        Try
            oRow("COMPANY_ID") = oContact.CompanyID
            oRow("CONTACT_ID") = oContact.Contact_ID

            oRow("COMPANY") = oContact.CompanyName

            oRow("ADRESA_ULICA") = oContact.Street
            oRow("ADRESA_ZIP_MJESTO") = oContact.ZIP & " " & oContact.Town
            If Not oContact.Country Is Nothing And oContact.Country <> "" Then
                oRow("ADRESA_ZIP_MJESTO") = oRow("ADRESA_ZIP_MJESTO") + ", " + oContact.Country
            End If

            ' A private contact, or a call with bDoNotPrintCompany, puts the person's name in the
            ' address; COMPANY is still filled with the company name in both cases.
            If oContact.CompanyID = 0 Or bDoNotPrintCompany Then
                oRow("CONTACT") = oContact.FIRST_NAME & " " & oContact.FamilyName
                oRow("ADRESA_NAZIV") = oContact.FIRST_NAME & " " & oContact.FamilyName
                oRow("OSOBA") = ""


                oRow("OPIS") = oRow("ADRESA_NAZIV") + vbNewLine + oRow("ADRESA_ULICA") + vbNewLine + oRow("ADRESA_ZIP_MJESTO")
            Else

                oRow("CONTACT") = oContact.FIRST_NAME & " " & oContact.FamilyName
                oRow("ADRESA_NAZIV") = oContact.CompanyName
                oRow("OSOBA") = oContact.FIRST_NAME & " " & oContact.FamilyName
                ' The person's name is added as a closing "n/r" line after the address.
                oRow("OPIS") = oRow("ADRESA_NAZIV") + vbNewLine + oRow("ADRESA_ULICA") + vbNewLine + oRow("ADRESA_ZIP_MJESTO") + vbNewLine + "n/r " + oRow("OSOBA")
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "GRID"

    Public Sub GridRowSelect(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, iID As Integer, sColumnKey As String)
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Try
            If iID > 0 Then
                ' Walks every data row the enumerator yields and activates the first match, giving
                ' the grid focus.
                For Each oRow In oGrid.Rows.GetRowEnumerator(Infragistics.Win.UltraWinGrid.GridRowType.DataRow, Nothing, Nothing)
                    ' The cell value is compared with the Integer through late binding, since
                    ' Option Strict is Off.
                    If iID = GetValue(oRow, sColumnKey) Then
                        oGrid.ActiveRow = oRow
                        oGrid.Focus()
                        Exit Sub
                    End If
                Next
            End If
            ' When the ID is 0 or less, or no row matches, the active row is cleared and the grid
            ' still gets focus.
            oGrid.ActiveRow = Nothing
            oGrid.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub GridRowSelect(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, gID As Guid, sColumnKey As String)
        Try
            ' An empty Guid does nothing. Only the top-level Rows collection is searched, and
            ' unlike the Integer overload a miss neither clears the active row nor focuses the
            ' grid.
            If Not gID.Equals(Nothing) Then
                Dim iRB As Integer
                For iRB = 0 To oGrid.Rows.Count - 1
                    If gID.Equals(GetValue(oGrid.Rows(iRB), sColumnKey)) Then
                        oGrid.ActiveRow = oGrid.Rows(iRB)
                        Exit Sub
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region


    Public Function SetBookmarks(sImput As String, DT_IMPUT As DataTable) As String
        Dim sReturn As String = sImput
        Try
            ' Replacement runs only when the text contains "[". Each "[ColumnName]" is replaced
            ' with that column's value from the first row. Example: "Grad: [CITY]" with CITY =
            ' "Split" becomes "Grad: Split"; placeholders without a matching column stay as
            ' written, and case must match.
            If sReturn.IndexOf("[") > -1 Then
                Dim sFild, sValue As String
                For I As Integer = 0 To DT_IMPUT.Columns.Count - 1
                    sFild = "[" & DT_IMPUT.Columns(I).ColumnName & "]"
                    Dim code As TypeCode = System.Type.GetTypeCode(DT_IMPUT.Columns(I).DataType)
                    sValue = ""
                    Dim oValue As Object = DT_IMPUT.Rows(0).Item(I)
                    ' DBNull becomes an empty string; all other values use ToString, so dates and
                    ' decimals follow the current culture's format.
                    If oValue.Equals(DBNull.Value) Then
                        sValue = ""
                    Else

                        If code = TypeCode.String Then
                            sValue = oValue
                        ElseIf (code = TypeCode.Int16 Or code = TypeCode.Int64 Or code = TypeCode.Int32) Then
                            sValue = oValue.ToString
                        ElseIf (code = TypeCode.DateTime) Then
                            sValue = oValue.ToString
                        Else
                            sValue = oValue.ToString
                            'Other Types : Nothing , Boolean, Double etc.
                        End If
                    End If
                    sReturn = sReturn.Replace(sFild, sValue)
                Next
            End If

        Catch ex As Exception

        End Try
        ' An empty table makes Rows(0) throw on the first column, so the text comes back with none
        ' of its placeholders replaced.
        Return sReturn
    End Function

#End Region

End Module

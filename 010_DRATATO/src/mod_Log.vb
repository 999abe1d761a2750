' Reports an error message by appending it to a text log file or, when error logging is off in the
' local settings, by showing it in a message box; ExceptionMessage builds such text from an
' exception.
Imports System.Diagnostics
Public Module mod_Log


#Region "Write log in file - ovisno o postavkama"
    Public Sub ErrorFileWrite(ByVal message As String)

        Try

            If G_Postavke_LOCAL.LOG_ERROR_ENABLED Then

                ' provjeri da li log directory postoji??
                Dim fsErr As IO.FileStream
                Dim logFile As String = ""

                ' Prefers the configured log directory; if it is missing, falls back to a log
                ' folder under the application path, creating it when needed.
                If IO.Directory.Exists(G_Postavke_LOCAL.LogDirectory) Then
                    logFile = G_Postavke_LOCAL.LogDirectory
                Else
                    If Not IO.Directory.Exists(G_ApplicationPath & "\log") Then
                        IO.Directory.CreateDirectory(G_ApplicationPath & "\log")
                    End If
                    logFile = G_ApplicationPath & "\log"
                End If


                ' Append mode creates the file if absent, and ReadWrite sharing tolerates other
                ' open handles.
                fsErr = New IO.FileStream(logFile & "\DRATATO_errorLog.txt", IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.ReadWrite)

                Dim swErr As New IO.StreamWriter(fsErr)

                swErr.WriteLine("--->" & message)
                swErr.Flush()
                swErr.Close()
                fsErr.Close()
            Else
                ' With logging disabled, the user sees the message instead.
                Windows.Forms.MessageBox.Show(message, "Greška!!!!!!!!!!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If


        Catch ex As Exception
            ' nista ne radi tj ignoriraj zapis u log error ako to ne valja
        End Try
    End Sub
    Public Function ExceptionMessage(ByVal ex As Exception) As String
        Dim msg As String = ""
        Try
            Dim st As StackTrace = New StackTrace(ex, True)
            If My.Settings.LOG_LongErrorDescriptions Then
                msg = "Greška: " & ex.Message & vbNewLine & "Trace: " & st.ToString()
            Else
                msg = "Greška: " & ex.Message
            End If

        Catch ex2 As Exception

        End Try
        ' Stays empty if building the text threw.
        Return msg
    End Function
#End Region

End Module

''' <summary>
''' Reminders of the logged user: a background thread that looks for due calendar, task and
''' note reminders (and birthdays, if chosen) and announces the new ones.
''' </summary>
Public Module modReminder

    ''' <summary>Reminders already announced in this run (TIP|ID|ID_G of REMINDERS_GetALL).</summary>
    Private m_ANNOUNCED As New List(Of String)

    ''' <summary>
    ''' Starts the reminder thread (G_REMINDER_THREAD) after login when the local settings ask for
    ''' reminders (RemindAlarm). A thread that is already running is left as it is.
    ''' </summary>
    Public Sub StartReminderThread()
        Try
            If G_Postavke_LOCAL Is Nothing OrElse Not G_Postavke_LOCAL.RemindAlarm Then Exit Sub
            If G_REMINDER_THREAD IsNot Nothing AndAlso G_REMINDER_THREAD.IsAlive Then Exit Sub
            G_REMINDER_THREAD = New Threading.Thread(AddressOf ReminderLoop)
            G_REMINDER_THREAD.IsBackground = True
            G_REMINDER_THREAD.Start()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Once a minute: reminders due up to now plus RemindAdvance minutes; when some are new, a
    ''' flashing message tells how many. Nothing is read while nobody is logged in.
    ''' </summary>
    Private Sub ReminderLoop()
        Do
            Try
                If G_Korisnik_Logged IsNot Nothing AndAlso Not String.IsNullOrEmpty(G_ConString) Then
                    Dim DL As New DAL_DB_ZADACI(G_ConString)
                    Dim ds As DataSet = DL.REMINDERS_GetALL(G_Korisnik_Logged.ID, Now.AddMinutes(G_Postavke_LOCAL.RemindAdvance), G_Postavke_LOCAL.RemindBirthdays, 0)
                    Dim iNew As Integer = 0
                    For Each oRow As DataRow In ds.Tables("REMINDERS").Rows
                        Dim sKey As String = GetStringValue(oRow, "TIP") & "|" & GetStringValue(oRow, "ID") & "|" & GetStringValue(oRow, "ID_G")
                        If Not m_ANNOUNCED.Contains(sKey) Then
                            m_ANNOUNCED.Add(sKey)
                            iNew += 1
                        End If
                    Next
                    If iNew > 0 Then
                        Dim frm As New frm_BASE_MessageboxTimer(SetControlStatic("Novi podsjetnici", "BASE_REMINDERS_NEW", False) & ": " & iNew.ToString)
                        frm.ShowDialog()
                        frm.Dispose()
                    End If
                End If
            Catch ex As Exception
                ErrorFileWrite(ex.ToString)
            End Try
            Threading.Thread.Sleep(60000)
        Loop
    End Sub

End Module

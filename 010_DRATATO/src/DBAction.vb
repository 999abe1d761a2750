''' <summary>
''' Actions of DRATATO's frm_BASE_DB_Get (SetAction) that the launchers name: testing the
''' connection and logging a user in (argument: BASE_LOGIN).
''' </summary>
Public Enum DBAction
    CheckConnection = 4
    LogInUser = 5
End Enum

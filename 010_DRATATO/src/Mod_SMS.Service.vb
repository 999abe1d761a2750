''' <summary>
''' The SMS_SERVICE codes of Mod_SMS (the OBJECT_ID of Telravo_SMS_Insert).
''' </summary>
Partial Public Module Mod_SMS

    ''' <summary>
    ''' What an SMS sent through the licence server's SMS service belongs to; TelravoSMS is a
    ''' message of its own, linked to no document (documents send their own codes: 1, 4, 5).
    ''' </summary>
    Public Enum SMS_SERVICE
        TelravoSMS = 0
    End Enum

End Module

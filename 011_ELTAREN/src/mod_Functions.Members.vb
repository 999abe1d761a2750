''' <summary>Module state mod_Functions' parts use and none declares.</summary>
Partial Module mod_Functions

    ''' <summary>The player of the last alarm sound (kept so the asynchronous Play is not cut short).</summary>
    Private Sound As System.Media.SoundPlayer

    ''' <summary>Set once the tax authority's echo answered without an error in this session (StartECHO).</summary>
    Public G_ECHO_PASS As Boolean = False

End Module

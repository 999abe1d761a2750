''' <summary>
''' Serializable container for a single password string in certificate settings.
''' </summary>
<Serializable()>
Public Class cls_settings_certifikat
    Public v_Password As String

End Class

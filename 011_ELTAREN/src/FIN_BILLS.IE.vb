Imports System.Xml

Partial Public Class FIN_Bill

    ''' <summary>
    ''' e-invoice through the IE-Računi intermediary (FIN_ERACUN_TYPE 4, bills sent before G_DATE_FISKAL2). The
    ''' program has no connection to this intermediary: like the type-4 path after G_DATE_FISKAL2, the bill is not
    ''' sent, the saved XML stays in the e-invoice folder and the reason goes to m_SEND_MESSAGE.
    ''' </summary>
    Private Function Send_eRacun_IE_Racun(ByVal XMLeBILL As XmlDocument) As Boolean
        Me.m_SEND_MESSAGE = "Posrednik nije podržan!!"
        Me.m_SEND_OK = False
        Return False
    End Function

End Class

''' <summary>
''' e-Invoice (eRačun / fiscalisation 2) provider replies, read from their JSON answers with
''' JsonConvert.DeserializeObject. Only the fields the senders store are kept.
''' </summary>
Public Module mod_Global_FIS_Eracun

    ''' <summary>A provider's answer to a sent document: its id for the document.</summary>
    Public Class DocumentSendResponse
        Public id As String
    End Class

    ''' <summary>The tax authority's answer to a document's registration (evidentiranje).</summary>
    Public Class DocumentSendResponse_EvidentirajDokument
        Public responseId As String
    End Class

    ''' <summary>The MER service's answer to a sent invoice.</summary>
    Public Class MERD_RN_SEND_Response
        Public ElectronicId As String
    End Class

End Module

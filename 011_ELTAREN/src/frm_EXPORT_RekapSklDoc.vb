''' <summary>
''' Export of the warehouse documents of a recapitulation's filter (frm_BASE_DB_Get action 3,
''' EXPORT_SKLAD_DOC_By_Filter) to an Excel file.
''' </summary>
Public Class frm_EXPORT_RekapSklDoc
    Inherits frm_EXPORT_RACUNI

    Public Sub New(ByVal oFilter As DRATATO.BASE_FILTER, ByVal bAutoExport As Boolean, ByVal iAction As Integer)
        MyBase.New(oFilter, bAutoExport)
        m_Action = iAction
        Name = "frm_EXPORT_RekapSklDoc"
        Text = "Izvoz skladišnih dokumenata"
    End Sub

End Class

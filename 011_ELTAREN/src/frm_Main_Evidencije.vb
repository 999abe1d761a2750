''' <summary>
''' Main window of the records module (the launcher's records tile): the records list.
''' </summary>
Public Class frm_Main_Evidencije
    Inherits frm_Main_Module
    Public Event EVIDENCIJE_FormClosed()

    Public Sub New()
        MyBase.New()
        StartModule("EVIDENCIJE",
                    "EVIDENCIJE", "Evidencije", "COMPANIES", "Partneri", "CONTACTS", "Kontakti",
                    "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        RaiseEvent EVIDENCIJE_FormClosed()
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        If PageName = "EVIDENCIJE" Then
            ' The module is switched on by the local setting, as the launcher checks it.
            ShowChild(GetType(frm_EVIDENCIJE_Lista_KuDo), Function() New frm_EVIDENCIJE_Lista_KuDo(New BASE_FILTER), G_Postavke_LOCAL.HAVE_EVIDENCIJA_MODUL)
        Else
            ShowCommonPage(PageName)
        End If
    End Sub

End Class

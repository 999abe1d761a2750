''' <summary>
''' Main window of the equipment mode (TELRAVO's start with G_Postavke_DB.SER_EQUIPMENT_MODE): the
''' user card, the equipment tree, vessels and the equipment work orders.
''' </summary>
Public Class frm_SER_EQ_Main
    Inherits frm_Main_Module

    Public Sub New()
        MyBase.New()
        m_WelcomeModul = 5
        StartModule("OPREMA",
                    "EQ_USER", "Korisnik", "EQUIPMENT", "Oprema", "VESSELS", "Plovila", "EQ_WO", "Radni nalozi opreme",
                    "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        Dim bLic As Boolean = G_Postavke_DB.SER_EQUIPMENT_MODE
        Select Case PageName
            Case "EQ_USER"
                ShowChild(GetType(frm_SER_EQ_User), Function() New frm_SER_EQ_User, bLic)
            Case "EQUIPMENT"
                ShowChild(GetType(frm_SER_EQ_EQUIPMENTS_THREE), Function() New frm_SER_EQ_EQUIPMENTS_THREE(Nothing, False), bLic)
            Case "VESSELS"
                ShowChild(GetType(frm_SER_EQ_VESSEL_LIST), Function() New frm_SER_EQ_VESSEL_LIST(False), bLic)
            Case "EQ_WO"
                ShowChild(GetType(frm_SER_EQ_WO), Function() New frm_SER_EQ_WO, bLic)
        End Select
    End Sub

End Class

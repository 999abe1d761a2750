''' <summary>
''' Main window of the project module (the launchers' project tile): the project list, new projects, the users' loads,
''' the detailed financial report of the offers' articles, and the project welcome page.
''' </summary>
Public Class frm_Main_ProjektniModul
    Inherits frm_Main_Module
    ''' <summary>
    ''' Raised from OnModuleClosed, so the owner learns the window has closed.
    ''' </summary>
    Public Event PROJECT_MODULE_FormClosed()

    Public Sub New()
        MyBase.New()
        StartModule("PROJEKTI",
                    "PROJECT_LIST", "Projekti", "NEW_PROJECT", "Novi projekt", "USER_LOADS", "Opterećenje korisnika", "IZV_PONUDE", "Financijski izvještaj ponuda",
                    "COMPANIES", "Partneri", "CONTACTS", "Kontakti",
                    "FIND", "Traži", "O_PROGRAMU", "O programu", "IZLAZ", "Izlaz")
    End Sub

    Protected Overrides Sub OnModuleClosed()
        RaiseEvent PROJECT_MODULE_FormClosed()
    End Sub

    Protected Overrides Sub ShowWelcome()
        ' Replaces the base welcome with the project welcome page, and passes no licence or right
        ' flags, unlike the pages below.
        ShowChild(GetType(frm_PROJ_WELCOME), Function() New frm_PROJ_WELCOME)
    End Sub

    Protected Overrides Sub ShowModulePage(ByVal PageName As String)
        Dim bLic As Boolean = G_LicenceStruct.IS_ProjectManagment_Registered
        ' Admins get the project pages without the module right.
        Dim bRight As Boolean = G_Korisnik_Logged.USR_CAN_PROJECT_MODULE_VIEW Or G_Korisnik_Logged.IsAdmin
        Select Case PageName
            Case "NEW_PROJECT"
                ' OrElse skips IsAllowed when the year is closed, so only the first failing check
                ' runs.
                If Not IsYearOpen() OrElse Not IsAllowed(bLic, bRight) Then Exit Sub
                Dim frm As New frm_PROJ_Project
                ' Mode 3 is the same mode the normative cards get for a new normative.
                frm.SetMode(3)
                ShowModal(frm)
            Case "PROJECT_LIST"
                If IsAllowed(bLic, bRight) Then ShowModal(New frm_PROJ_ProjectLista)
            Case "USER_LOADS"
                ' Now is handed to the loads page when it is created.
                ShowChild(GetType(frm_PROJ_USER_LOADS), Function() New frm_PROJ_USER_LOADS(False, Now), bLic, bRight)
            Case "IZV_PONUDE"
                ShowChild(GetType(frm_IZV_FIN_IZVODI), Function() New frm_IZV_FIN_IZVODI, bLic, bRight)
            Case Else
                ShowCommonPage(PageName)
        End Select
    End Sub

End Class

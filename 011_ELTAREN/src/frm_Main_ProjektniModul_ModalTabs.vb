''' <summary>
''' The project module's main window when G_Postavke_DB.PROJ_IS_MAINFORM_MODAL is set: the same
''' menu, its pages opened as dialogs over the main window.
''' </summary>
Public Class frm_Main_ProjektniModul_ModalTabs
    Inherits frm_Main_ProjektniModul

    Public Sub New()
        MyBase.New()
        m_ModalPages = True
    End Sub

    Protected Overrides Sub ShowWelcome()
        ' The welcome page stays docked behind the dialogs.
        m_ModalPages = False
        MyBase.ShowWelcome()
        m_ModalPages = True
    End Sub

End Class

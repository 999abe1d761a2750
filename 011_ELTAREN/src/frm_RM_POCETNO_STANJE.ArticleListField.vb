' Gives the form a field for a frm_FIN_ArticleList instance, whose events it can handle.
Imports Infragistics.Win

Partial Public Class frm_RM_POCETNO_STANJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets this class's methods handle this form's events through Handles clauses.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

End Class

' Holds an article list form whose events this form can handle.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinTabControl
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this list form's events.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
End Class

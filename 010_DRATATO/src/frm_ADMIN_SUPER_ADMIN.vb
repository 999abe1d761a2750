' Declares the controls of the administration form's designer-generated part: labels, check boxes,
' a panel, plain buttons, and Infragistics editors and buttons for a web URL, key and secret, plus
' one field holding a progress form. Because each control field is WithEvents, event handlers
' attach to it through Handles clauses, so a renamed field breaks those clauses.
Imports MySql.Data.MySqlClient
Imports Google.GData.Client
Imports Google.GData.Extensions
Imports Google.Contacts
Imports Google.GData.Contacts
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common
Imports System.Data.SqlClient
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEXTERN_TELRAVO As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed as a Label despite its txt prefix, so it shows text that the user cannot edit.
    ''' </summary>
    Friend WithEvents txtFIN_LAST_YEAR_CON_STR As System.Windows.Forms.Label
    Friend WithEvents cbSET_FIN_KUPON_POS As System.Windows.Forms.CheckBox
    Friend WithEvents panWOOCOMERCE_REST_API As System.Windows.Forms.Panel
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' The URL, key and secret each get an editor and a button of the same Infragistics types.
    ''' </summary>
    Friend WithEvents btnWEB_URL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtWEB_URL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnWEB_SECRET As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents btnWEB_KEY As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtWEB_KEY As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtWEB_SECRET As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cbWOOCOMERCE_CREATE_NEW As System.Windows.Forms.CheckBox
    Friend WithEvents btnSidrene As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button

    ''' <summary>
    ''' A Dim field in a class is Private, and it stays Nothing until assigned.
    ''' </summary>
    Dim _FRM_PROGRESS As frm_HELP_PROGRES

End Class

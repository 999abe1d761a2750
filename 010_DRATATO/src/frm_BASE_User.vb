' Declares the form's state: a BASE_User, an integer mode, a DataTable and a public Infragistics
' value list.
Imports Infragistics.Win.UltraWinGrid
Imports System.Net.WebRequestMethods
Imports Google.GData.Client

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_BASE_User
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim m_User As BASE_User
    Dim m_mode As Integer
    Dim m_dtPrava As DataTable

    ''' <summary>
    ''' Public, unlike the fields above, so code outside the form can reach it.
    ''' </summary>
    Public valDaNe As Infragistics.Win.ValueList

End Class

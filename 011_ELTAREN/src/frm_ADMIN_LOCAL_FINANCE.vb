' Declares fields for a designer-generated partial form class: a component container, an
' event-enabled label, a mode integer, local settings, integer identifiers and two path strings.
Imports NALLib
Imports DRATATO.BASE_izgled_printanja
Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ADMIN_LOCAL_FINANCE
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle this label's events through Handles clauses.
    ''' </summary>
    Friend WithEvents stat_PoslovniProces As Label

    Private m_mode As Integer
    Private m_PostavkeLocal As DRATATO.BASE_Postavke_Local

    ''' <summary>
    ''' Dim at class level makes these fields Private, and each starts at zero until assigned.
    ''' </summary>
    Dim _POC_FIN_UL_VRSTA_RN_ID As Integer
    Dim _POC_FIN_UL_NACIN_PLACANJA_ID As Integer
    Dim _POC_FIN_MT_ID As Integer

    Dim _SO_STATUS_ID_POCETNI As Integer
    Dim _SO_STATUS_ID_AFTER_BILL As Integer
    Dim _SO_STATUS_ID_GLS_AFTER_NALJEPNICE As Integer
    Dim _SO_STATUS_ID_GLS_AFTER_UPLATE_IMPORT As Integer

    ''' <summary>
    ''' These path strings start as Nothing until assigned.
    ''' </summary>
    Dim M_SO_GLS_PATH As String
    Dim M_FIN_ERACUN_PATH As String

End Class

' Holds the form's designer container and the fields its other partial parts share: an order
' object, data tables, running Double totals, mode and busy flags, and references to a report form
' and a progress form.
Imports DRATATO.TelravoTypes
Imports DRATATO.TelravoUtils
Imports DRATATO.TelravoTemplates

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handlers elsewhere in the class can attach to this label's events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents stat_PoslovniProces As Label

#Region "DEFINICIJE VARIJABLI"

    Private m_mode As Integer
    Private IsBussy As Boolean
    Private m_frmRep As frm_Report
    Private TotalAccount As Double
    ''' <summary>
    ''' Dim at class level makes this field Private, like the other Dim fields below.
    ''' </summary>
    Dim nfi As System.Globalization.NumberFormatInfo

    Public m_SellerOrder As FIN_SellerOrder
    Private m_dtDataSource As DataTable
    Private dTotal As Double
    Private dTotal_MPC As Double
    Private dPDV As Double
    Private dPNP As Double
    Private dPN As Double

    Dim iDeleteResult As Integer

    Public m_IS_PP_MARZA As Boolean
    Dim m_dt_CompanyCjenik As DataTable
    Dim m_COMPANY_RABAT As Double
    Private m_EXPORT_OPTION As Integer
    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES
    Private _dt As DataTable
#End Region


End Class

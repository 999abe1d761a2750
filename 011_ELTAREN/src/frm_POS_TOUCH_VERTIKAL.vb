' Declares the state that the rest of this partial form class works on: fifteen tab pages, each
' declared beside a panel, one button, running money totals, a user, data tables, thirty-five
' button arrays numbered by tab, a barcode receiver and a scanner object shared across instances.
' None of the fields has an initializer, so reference fields start as Nothing and numeric ones as
' zero until other parts of the class assign them. The WithEvents fields let handler methods
' elsewhere in the class bind through Handles clauses. The Logoff event lets outside code
' subscribe.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports Infragistics.Win.Misc
Imports DRATATO
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Net.Sockets
Imports System.Reflection.Emit

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Pages and panels are declared in pairs, each page next to a panel numbered one lower, so
    ''' UltraTabPageControl21 sits beside Panel_UTC_20. A new pair has to keep that offset.
    ''' </summary>
    Friend WithEvents UltraTabPageControl21 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_20 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl22 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_21 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl23 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_22 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl24 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_23 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl25 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_24 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl26 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_25 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl27 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_26 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl28 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_27 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl29 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_28 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl30 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_29 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl31 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_30 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl32 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_31 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl33 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_32 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl34 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_33 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl35 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel_UTC_34 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new button to it moves any Handles-bound
    ''' handlers to the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents btnNapojnice As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' An Integer that reads as 0 until it is first set, so 0 has to be handled as a valid mode.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Starts False. Code that sets it to True has to reset it on every exit path, or the form
    ''' stays marked busy.
    ''' </summary>
    Private IsBussy As Boolean
    Private m_frmRep As frm_Report
    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Private TotalAccount As Double
    ''' <summary>
    ''' Nothing until it is created. Passing Nothing as the format provider to ToString or
    ''' Double.Parse falls back to the current culture, which can change the decimal separator.
    ''' </summary>
    Private nfi As System.Globalization.NumberFormatInfo
    Private m_Bill As FIN_Bill
    Private m_dtDataSource As DataTable

    ''' <summary>
    ''' All five totals are Double and start at 0. Binary floating point cannot hold most decimal
    ''' amounts exactly: 0.1 + 0.2 gives 0.30000000000000004, so sums need rounding before they are
    ''' shown or compared.
    ''' </summary>
    Private dTotal As Double    'Ukupan iznos računa
    Private dPDV As Double      'samo PDV iznos
    Private dPNP As Double
    Private dPN As Double           'suma porez na promet
    Private dPopust As Double

    ''' <summary>
    ''' Reads as 0 until a delete result is stored, so 0 cannot tell "not yet run" apart from a
    ''' stored 0.
    ''' </summary>
    Private iDeleteResult As Integer

    ''' <summary>
    ''' Nothing until a user is assigned, so member access before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private m_User As BASE_User

    'Define the logoffEvent so that the UCs can subscribe to it
    Public Event Logoff As LogoffEventHandler

    ''' <summary>
    ''' A Double that reads as 0 until it is loaded, so a calculation run before loading uses a zero
    ''' rate.
    ''' </summary>
    Private m_COMPANY_RABAT As Double

    ''' <summary>
    ''' A Public field with no property around it, so any code holding a reference to the form can
    ''' change it without the form being told.
    ''' </summary>
    Public V_BrojTouchScreenGrupa As Integer

    ''' <summary>
    ''' Each array is Nothing until it is sized with ReDim or assigned, so reading its Length or an
    ''' element before its tab is built throws NullReferenceException. The suffixes 0 to 34 match
    ''' Panel_UTC_0 to Panel_UTC_34, so a new tab needs its own page, panel and array.
    ''' </summary>
    Private btnArticleArray_TAB_0() As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' The arrays are declared without bounds. ReDim without Preserve replaces an array with a new
    ''' one of Nothing entries, losing any buttons it held.
    ''' </summary>
    Private btnArticleArray_TAB_1() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_2() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_3() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_4() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_5() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_6() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_7() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_8() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_9() As Infragistics.Win.Misc.UltraButton

    Private btnArticleArray_TAB_10() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_11() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_12() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_13() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_14() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_15() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_16() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_17() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_18() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_19() As Infragistics.Win.Misc.UltraButton

    Private btnArticleArray_TAB_20() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_21() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_22() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_23() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_24() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_25() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_26() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_27() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_28() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_29() As Infragistics.Win.Misc.UltraButton

    Private btnArticleArray_TAB_30() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_31() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_32() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_33() As Infragistics.Win.Misc.UltraButton
    Private btnArticleArray_TAB_34() As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' A Public field, Nothing until it is assigned, and replaceable from outside the form at any
    ''' time.
    ''' </summary>
    Public PS2_barcode_lisener As cls_ps2_barcode_receiver

    ''' <summary>
    ''' Shared, so one scanner object serves every open instance of this form and outlives any
    ''' single one. Releasing it while one form closes also takes it away from the others.
    ''' </summary>
    Private Shared M_SCENER As CoreScanner.CCoreScanner

    ''' <summary>
    ''' Nothing until it is assigned. It is kept apart from m_dtDataSource, so the two tables can
    ''' hold different rows.
    ''' </summary>
    Private m_dtSTAVKE_SAVED As System.Data.DataTable

End Class

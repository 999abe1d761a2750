' Holds the declarations of one part of the partial form class frm_POS_TOUCH: designer-held tab
' pages, panels and a button, and the form-level state for a bill. That state covers running
' totals, item tables, the current user, one button array per tab index, and the barcode and
' scanner objects. Only fields and one event are declared here, so nothing in this part fixes the
' order in which they are filled.
Imports DRATATO
Imports System.Drawing.Drawing2D
Imports Infragistics.Win.UltraWinGrid
Imports System.IO.Ports
Imports System.Threading.Thread
Imports Infragistics.Win.UltraWinToolbars
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each panel is declared next to a tab page whose number is two higher, for example
    ''' Panel_UTC_21 with UltraTabPageControl23. Keep that offset in mind when matching controls by
    ''' name. WithEvents lets methods bind to these controls through Handles clauses.
    ''' </summary>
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
    ''' Declared WithEvents like the controls above, so a Handles clause can bind its Click or other
    ''' events.
    ''' </summary>
    Friend WithEvents btnNapojnice As Infragistics.Win.Misc.UltraButton

#Region "/////////////..:::::::[ Globale varijable ]:::::::...///////////////"


    ''' <summary>
    ''' A plain Integer with no enum, so the type limits its values to nothing beyond the Int32
    ''' range. It starts at 0.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Status forme u slučaju da se radi load, save ili cancel.
    ''' </summary>
    Private IsBussy As Boolean
    ''' <summary>
    ''' Referenca na form za prikaz izvještaja
    ''' </summary>
    Private m_frmRep As frm_Report
    ''' <summary>
    ''' Trenutno stanje računa
    ''' </summary>
    Private TotalAccount As Double
    ''' <summary>
    ''' Format
    ''' </summary>
    Private nfi As System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' Oznaka računa
    ''' </summary>
    Private m_Bill As FIN_Bill
    ''' <summary>
    ''' DataTable sa izračunatim stavkama
    '''  </summary>
    Private m_dtDataSource As DataTable
    ''' <summary>
    ''' TOTAL iznos računa
    ''' </summary>
    Private dTotal As Double
    ''' <summary>
    ''' Iznos PDV-a na račun
    ''' </summary>
    Private dPDV As Double
    ''' <summary>
    ''' Neto iznos računa bez poreza i popusta
    ''' </summary>
    Private dPNP As Double
    ''' <summary>
    ''' Neto iznos računa bez poreza i popusta
    ''' </summary>
    Private dPN As Double
    ''' <summary>
    ''' Iznos popusta
    ''' </summary>
    Private dPopust As Double
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new article-list form moves every Handles
    ''' binding to the new instance. Setting it to Nothing detaches them.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

    ''' <summary>
    ''' Starts at 0 and keeps whatever value was last stored. It is not reset between operations by
    ''' anything declared here.
    ''' </summary>
    Private iDeleteResult As Int32
    ''' <summary>
    ''' Dim at class level is Private in VB. The field is Nothing until assigned, so members must be
    ''' read only after a user is set.
    ''' </summary>
    Dim m_User As BASE_User

    ''' <summary>
    ''' Callers subscribe with AddHandler or a WithEvents field. RaiseEvent on this event does
    ''' nothing when there are no subscribers.
    ''' </summary>
    Public Event Logoff As LogoffEventHandler
    ''' <summary>
    ''' Popust koji je definisan od strane administratora za specifičnog kupca
    ''' </summary>
    Dim m_COMPANY_RABAT As Double

    ''' <summary>
    ''' Public and not read-only, so code outside the form can change it at any time. Its default is
    ''' 0.
    ''' </summary>
    Public V_BrojTouchScreenGrupa As Integer

    ''' <summary>
    ''' One array per tab index, 0 through 34, declared without a size. Each stays Nothing until
    ''' ReDim'd or assigned, so reading Length or indexing it earlier throws NullReferenceException.
    ''' </summary>
    Dim btnArticleArray_TAB_0() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_1() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_2() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_3() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_4() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_5() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_6() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_7() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_8() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_9() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_10() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_11() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_12() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_13() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_14() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_15() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_16() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_17() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_18() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_19() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_20() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_21() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_22() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_23() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_24() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_25() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_26() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_27() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_28() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_29() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_30() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_31() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_32() As Infragistics.Win.Misc.UltraButton
    Dim btnArticleArray_TAB_33() As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' Highest tab index. It carries the same number as the last declared panel, Panel_UTC_34.
    ''' </summary>
    Dim btnArticleArray_TAB_34() As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' A per-form instance that is Public and Nothing until assigned. The CoreScanner field below
    ''' is Shared instead, so every open instance of this form uses a single scanner object.
    ''' </summary>
    Public PS2_barcode_lisener As cls_ps2_barcode_receiver


    ''' <summary>
    ''' CoreSCanner instanca
    ''' </summary>
    Shared M_SCENER As CoreScanner.CCoreScanner
#End Region

#Region "    /////////////..:::::::[ Podaci o artiklima ]:::::::...///////////////"

    ''' <summary>
    ''' A separate reference from m_dtDataSource. Both tables are Nothing when the form is
    ''' constructed, and filling one leaves the other unchanged unless the same DataTable object is
    ''' assigned to both.
    ''' </summary>
    Private m_dtSTAVKE_SAVED As DataTable


#End Region

End Class

' Declares the controls of a Windows Forms form as Friend WithEvents fields: plain Labels,
' Infragistics UltraLabel captions, CheckBox controls, Panel containers and an
' UltraTabPageControl. It also declares a mode number and a DRATATO.BASE_Postavke_System object.
' Friend makes each control reachable from any code in the same assembly, so renaming or removing
' one can affect code outside this class. WithEvents lets methods handle a control's events
' through Handles clauses, and assigning a new control to such a field moves those handlers to the
' new control.
Imports DRATATO.SharedModule
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ADMIN_SYSTEM_FINANCE_orig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' lblTitle1 and lblTitle2 are plain WinForms Label controls rather than UltraLabel captions,
    ''' so they offer only the standard Label properties and appearance settings.
    ''' </summary>
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lbl_FIN_OfferPath As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_SO_DOC_PATH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_ARTICALS_PATH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_URA_PATH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_FIN_BillPath As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBillType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_FISKAL_ACTIVE As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Most settings pair a cbFIN_ checkbox with an lblFIN_ label that has the same suffix. Keep
    ''' both names matched when adding or renaming a setting so the pair stays easy to find.
    ''' </summary>
    Friend WithEvents lblFIN_ALLOW_OFFER_CHANGE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_PRINT_OFFER_USER_CREATED As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_PriceChange As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' lblAutoBlagajna, like lblBillType and lblIspisSifre_RN, has no FIN_ prefix, so a search on
    ''' lblFIN_ alone does not find every caption declared here.
    ''' </summary>
    Friend WithEvents lblAutoBlagajna As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_STOP_TRANSACTION_WITHOUT_DELAY As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_BILL_COMPANY_MANDATORY As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_HAVE_RACUN_OTPREMNICA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_IS_IN_PDV As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblIspisSifre_RN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_AUTO_RABAT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_BILL_COMPANY_CHECK As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_ARTICLI_STANJE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_HAVE_SELLER_ORDERS As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_ALLOW_SO_DELETE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFIN_SO_LABEL_CHANGE As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Designer default names such as Label14 and Label15 say nothing about the setting they sit
    ''' beside. Renaming one means updating every reference to it in the assembly, since the field
    ''' is Friend.
    ''' </summary>
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are standard WinForms CheckBox controls, so Checked is a Boolean, and CheckedChanged
    ''' fires both when the user clicks and when code sets Checked to a different value.
    ''' </summary>
    Friend WithEvents cbFIN_FOOL_EUR_BILL As System.Windows.Forms.CheckBox
    Friend WithEvents lblFIN_FOOL_EUR_BILL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbFIN_CHECK_STANJE_VP As System.Windows.Forms.CheckBox
    Friend WithEvents lblFIN_CHECK_STANJE_VP As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' panPonude, panRacuni, panSO and panStaze are Panel containers, so moving, hiding or
    ''' disabling a panel does the same to every control placed inside it.
    ''' </summary>
    Friend WithEvents panPonude As System.Windows.Forms.Panel
    Friend WithEvents panRacuni As System.Windows.Forms.Panel
    Friend WithEvents panSO As System.Windows.Forms.Panel
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    ''' <summary>
    ''' An UltraTabPageControl holds the content of a single tab page, and the controls placed on it
    ''' are visible only while that page's tab is selected.
    ''' </summary>
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents panStaze As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblFIN_HAVE_CJENICI As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbFIN_AUTO_RABAT_INFO As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblFIN_AUTO_RABAT_INFO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbFIN_AUTO_DEBT_ON_BILL As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblFIN_AUTO_DEBT_ON_BILL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cbFIN_SO_CHECK_DOST_FACT As System.Windows.Forms.CheckBox
    Friend WithEvents lblFIN_SO_CHECK_DOST_FACT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbFIN_AUTO_RABAT_OTPREMNICE_FACTURE As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblFIN_AUTO_RABAT_OTPREMNICE_FACTURE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbFIN_IS_OBRACUN_PO_NAPLATI As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblFIN_IS_OBRACUN_PO_NAPLATI As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' cbIspisSifre_PON and lblIspisSifre_PON follow the same shared-suffix pairing as the cbFIN_
    ''' and lblFIN_ controls, but without the FIN_ prefix.
    ''' </summary>
    Friend WithEvents cbIspisSifre_PON As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblIspisSifre_PON As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' This holds 0 until it is assigned, so 0 is the mode the form starts in.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' This is Nothing until assigned, so any member access on it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private m_Postavke As DRATATO.BASE_Postavke_System

End Class

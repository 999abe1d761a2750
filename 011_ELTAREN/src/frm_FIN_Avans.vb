' Declares the controls and the private state of a Windows Forms form, as part of a partial class
' marked as designer-generated. Controls are held in Friend WithEvents fields, so methods of the
' class can bind to their events with Handles clauses. A separate region holds the form's working
' values, which every method of the instance shares.
Imports System.Globalization
Imports System.ComponentModel
Imports DRATATO.VmodlFinanPowerUser
Imports DRATATO.modFunkcije
Imports System.Xml.Serialization
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_FIN_Avans
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields visible across the assembly. With WithEvents, assigning a new
    ''' control to a field detaches the Handles-bound handlers from the old control and attaches
    ''' them to the new one.
    ''' </summary>
    Friend WithEvents Label11 As Label
    Friend WithEvents btnBilSpec As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListDescriptions As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbTAX As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtPDV As System.Windows.Forms.TextBox
    Friend WithEvents btnPrintPreviewEUR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblDateCreated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserCreated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRezervacija As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSellerOrder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPonuda As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBilSpec As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaymentType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserFactured As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSNList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label12 As Label
    Friend WithEvents lblServisniNalog As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListSO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListProfitniCentri As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblProfitniCentar As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label22 As Label
    Friend WithEvents btn_eRacun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnTransactionsMonri As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_RACUN_INFO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListPON As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPartnerNarudzbaBroj As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label25 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents lblBL_FISK2_ID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBL_FISK2_STATUS As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListBills As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblBillPaidBy As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label15 As Label
    Friend WithEvents lblBL_FISK2_IS_EXEPTION As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPROJEKT As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label31 As Label
    Friend WithEvents txtUGOVOR As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label32 As Label

    #Region "Variables"
    ''' <summary>
    ''' These fields live as long as the form instance, so a value set in one method is what the
    ''' next method sees.
    ''' </summary>
    Private m_mode As Integer

    Private IsBussy As Boolean
    ''' <summary>
    ''' The field holds a frm_Report reference and stays Nothing until some code assigns it.
    ''' </summary>
    Private m_frmRep As frm_Report
    Private m_dTotalAVANS As Double
    ''' <summary>
    ''' This NumberFormatInfo stays Nothing until it is assigned, so reading any of its members
    ''' before then raises a NullReferenceException.
    ''' </summary>
    Private nfi As NumberFormatInfo
    ''' <summary>
    ''' This is the only Public field in the region, so code outside the assembly can read or
    ''' replace this FIN_Bill reference.
    ''' </summary>
    Public m_Bill As FIN_Bill
    ''' <summary>
    ''' Each Double field starts at 0 on every new form instance until it is assigned.
    ''' </summary>
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    Private d_pdv As Double

#End Region

End Class

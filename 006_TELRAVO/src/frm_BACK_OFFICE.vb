' Declares the state of a Windows Forms form and holds no methods. The fields are Infragistics
' toolbar dock areas, buttons and labels, a BackgroundWorker, a public event, WithEvents
' references to fourteen other module forms each paired by name with a Thread field, two progress
' forms, and integer, date and DataTable values. Because the controls and forms are declared
' WithEvents, methods with Handles clauses can handle their events.
Imports Infragistics.Win
Imports System.Threading
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports DRATATO.data_Common

Imports Infragistics
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
Imports GALTAREN
Imports ELTAREN

Imports SOLROMEX
Imports ELTAREN.frm_REZERVACIJE
Imports DRATATO.frm_Main_Base
Imports ELTAREN.frm_Main_Maloprodaja
Imports ELTAREN.frm_Main_AUTO_SERVIS


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Private, unlike the Friend buttons below, so code elsewhere in the assembly cannot reach
    ''' these dock areas.
    ''' </summary>
    Private WithEvents _Panel_Buttons_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _Panel_Buttons_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _Panel_Buttons_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnDnevniBlagajnickiIzvjestaj As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' WithEvents lets handlers for this worker's events be bound through Handles clauses instead
    ''' of AddHandler calls.
    ''' </summary>
    Friend WithEvents bwMulty As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblLockDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnLockDocuments As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnRecepti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBlagajna As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_Program_DB_version As Label
    Friend WithEvents stat_Program_DB_version As Label
    Friend WithEvents btnUtrsciIzvjestaj_DB_REGISTERED As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKnjigaPopisaGroupDoc As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBILLS_HZZO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRekapArtikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMONRI As Infragistics.Win.Misc.UltraDropDownButton
    ''' <summary>
    ''' Dock areas are declared for the left, right, bottom and top edges, so toolbars have a place
    ''' on any of the four sides.
    ''' </summary>
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Private WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnGroupSkladRekapitulacija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblArhiva As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSkladRekapitulacija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrm_Otp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblValuta As System.Windows.Forms.Label
    Friend WithEvents btnDnevnaPromjenaCijena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPutniNalozi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArtikliOptions As Infragistics.Win.Misc.UltraDropDownButton

    ''' <summary>
    ''' The event is Public and only this class can raise it, so other code subscribes to it and
    ''' this form signals them with RaiseEvent.
    ''' </summary>
    Public Event DesktopAlertLinkClicked As DesktopAlertLinkClickedEventHandler
    ''' <summary>
    ''' Typed As Object, it can hold a value of any type, and readers must cast it back before use.
    ''' </summary>
    Dim o_BW_Result As Object

    ''' <summary>
    ''' Holding the form in a WithEvents field attaches this form's Handles-clause handlers whenever
    ''' the field is assigned, and detaches them when it is replaced or set to Nothing.
    ''' </summary>
    Private WithEvents m_Rezervacije As frm_REZERVACIJE


    ''' <summary>
    ''' A class-level Dim is Private, the same as the explicit Private on m_Rezervacije.
    ''' </summary>
    Dim WithEvents m_MainCRM As frm_Main_CRM
    Dim WithEvents m_MainPutniNalozi As frm_Main_PutniNalozi
    Dim WithEvents m_MainKampanje As frm_Main_Campaign
    Dim WithEvents m_MainBase As frm_Main_Base

    Dim WithEvents m_MainProdaja As frm_Main_Prodaja                '(MULTY - MAIN)
    Dim WithEvents m_MainProjektModule As frm_Main_ProjektniModul
    Dim WithEvents m_MainServiceModule As frm_Main_SERVIS
    Dim WithEvents m_MainService_AUTO_Module As frm_Main_AUTO_SERVIS
    Dim WithEvents m_MainFrizerieModule As frm_Main_FRIZER
    Dim WithEvents m_MainPOSModule As frm_Main_Maloprodaja
    Dim WithEvents m_MainCLANARINE As frm_Main_Clanarine
    Dim WithEvents m_MainBLAGAJNA As frm_Main_Blagajna
    Dim WithEvents m_MainROBNO As frm_Main_Robno                    '(MULTY - MAIN)
    Dim WithEvents m_MainPROIZVODNJA As frm_Main_Proizvodnja


    'fRM FOR PROCESS (PROGRESS)
    Dim _FRM_PROGRESS As frm_HELP_PROGRES

    ''' <summary>
    ''' Each Thread field is named after one of the form fields above, which gives fourteen threads
    ''' for fourteen forms. All are Nothing until assigned.
    ''' </summary>
    Dim m_Thread_BASE As Thread
    Dim m_Thread_CRM As Thread
    Dim m_Thread_CAMPAIGN As Thread
    Dim m_Thread_PUTNI_NALOG As Thread
    Dim m_Thread_PROJEKTI As Thread

    Dim m_Thread_PRODAJA As Thread

    Dim m_Thread_SERVIS As Thread
    Dim m_Thread_FRIZERI As Thread
    Dim m_Thread_AUTO_SERVIS As Thread

    Dim m_Thread_POS As Thread
    Dim m_Thread_CLANARINE As Thread
    Dim m_Thread_BLAGAJNA As Thread
    Dim m_Thread_ROBNO As Thread

    Dim m_Thread_PROIZVODNJA As Thread


    'ROBNO (BackOffice properies)
    Dim m_PP_ID As Integer

    ''' <summary>
    ''' Integer fields start at 0, so 0 is what they hold until code sets them.
    ''' </summary>
    Dim m_NU_ID As Integer

    Dim m_SKL_ID As Integer

    ''' <summary>
    ''' A Date field starts at Date.MinValue, which is 1 January of year 1, until it is assigned.
    ''' </summary>
    Dim _DAY_CHOSED As Date

    ''' <summary>
    ''' This is a separate instance from _FRM_PROGRESS, so the two progress forms can be held at the
    ''' same time.
    ''' </summary>
    Dim _FRM_PROGRESS_DB As frm_HELP_PROGRES
    ''' <summary>
    ''' Nothing until assigned, so any use before then throws a NullReferenceException.
    ''' </summary>
    Dim m_DT_TOTAL As DataTable

    ''' <summary>
    ''' Nothing here checks that _DAY_START falls on or before _DAY_END. Both begin at
    ''' Date.MinValue.
    ''' </summary>
    Dim _DAY_START As Date
    Dim _DAY_END As Date

    ''' <summary>
    ''' Like the other Integer fields, it starts at 0.
    ''' </summary>
    Dim _OPTION_CHOSED As Integer
    ''' <summary>
    ''' At class level, Private and Dim give the same access.
    ''' </summary>
    Private M_SKIP_BILL_NC As Integer

End Class

' Declares the fields of a Windows Forms main window and nothing else. The fields are Infragistics
' buttons arranged on panels, login text boxes, toolbar dock areas, a BackgroundWorker, one field
' per module form, and one Thread field per module. WithEvents lets methods with Handles clauses
' bind to these fields. Assigning a new instance to such a field moves those handlers from the old
' object to the new one. The DesignerGenerated attribute marks the class as owned by the Windows
' Forms designer, and Option Explicit On makes every variable need a declaration.
Option Explicit On
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Misc
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main_NEW
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the assembly. Because they are
    ''' WithEvents, replacing one from outside the form also moves every Handles-bound handler onto
    ''' the replacement.
    ''' </summary>
    Friend WithEvents btn_M2_SER As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan_MOD_Maloprodaja As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_M3_MP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M3_OM As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M3_CRM As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M3_ROB As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan_MOD_Frizeri As System.Windows.Forms.Panel
    Friend WithEvents btn_M4_MP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M4_OM As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M4_CRM As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M4_ROB As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M4_SALON As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_M1_SALON As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents pan_MOD_Prodaja As System.Windows.Forms.Panel
    Friend WithEvents btn_M5_BL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_KAMP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_CLAN As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_PUT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_PROJ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_VP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_M5_MP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_OM As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_CRM As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_ROB As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M4_REZ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M5_REZ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M1_REZ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M3_REZ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M2_REZ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_M3_BL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents panTest As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' cmbDisplayMode is an Infragistics combo editor. Its selected item is read through the
    ''' editor's Value or SelectedItem, not through a standard ComboBox API.
    ''' </summary>
    Friend WithEvents cmbDisplayMode As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel_Toolba_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    ''' <summary>
    ''' The UltraToolbarsDockArea controls are the edge regions where an UltraToolbarsManager docks
    ''' its toolbars. There is one for each side of the panel they are named after.
    ''' </summary>
    Friend WithEvents _Panel_Toolba_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolba_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolba_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolba_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents panLoginCenter As Infragistics.Win.Misc.UltraPanel
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a thread-pool thread. It raises ProgressChanged and
    ''' RunWorkerCompleted on the thread that called RunWorkerAsync, which is the UI thread when
    ''' started from this form. DoWork must not touch these controls directly.
    ''' </summary>
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    Friend WithEvents btn_M5_PROIZVODNJA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan_MOD_ACTIVE_MODULES As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblArhiva As System.Windows.Forms.Label
    ''' <summary>
    ''' UltraTextEditor shows typed characters unless its PasswordChar is set. Nothing declared here
    ''' sets it.
    ''' </summary>
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtUserName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblValuta As System.Windows.Forms.Label
    Friend WithEvents lblFiskal2 As System.Windows.Forms.Label
    Friend WithEvents lblFiskal1 As System.Windows.Forms.Label

    ''' <summary>
    ''' RaiseEvent on a Visual Basic event with no subscribers does nothing, so raising
    ''' DesktopAlertLinkClicked needs no Nothing check. The handler type is the delegate
    ''' Infragistics uses for UltraDesktopAlert link clicks.
    ''' </summary>
    Public Event DesktopAlertLinkClicked As DesktopAlertLinkClickedEventHandler

    '##### SECTION GLOBALS_CONST #####
#Region "G_CONST"

#End Region
    '#################################
    '##### SECTION_GLOBALS_PRIVAT #####
#Region "G_PRIVATE"
    ''' <summary>
    ''' Typed Object, so it can hold a result of any type. Whoever reads it has to cast it back and
    ''' allow for Nothing.
    ''' </summary>
    Private o_BW_Result As Object
#Region "MODULES"
    ''' <summary>
    ''' Each module form field is Nothing until assigned. Methods that handle its events through
    ''' Handles attach when the field gets an instance and detach when it is set to Nothing or
    ''' reassigned. That detaching stops a closed module form from still raising into this form.
    ''' </summary>
    Private WithEvents m_Rezervacije As ELTAREN.frm_REZERVACIJE

    Private WithEvents m_MainCRM As GALTAREN.frm_Main_CRM

    Private WithEvents m_MainPutniNalozi As ELTAREN.frm_Main_PutniNalozi

    Private WithEvents m_MainKampanje As SOLROMEX.frm_Main_Campaign
    Private WithEvents m_MainBase As DRATATO.frm_Main_Base
    Private WithEvents m_MainProdaja As ELTAREN.frm_Main_Prodaja
    Private WithEvents m_MainProjektModule As ELTAREN.frm_Main_ProjektniModul
    Private WithEvents m_MainProjektModule_MODAL As ELTAREN.frm_Main_ProjektniModul_ModalTabs
    Private WithEvents m_MainServiceModule As ELTAREN.frm_Main_SERVIS
    Private WithEvents m_MainService_AUTO_Module As ELTAREN.frm_Main_AUTO_SERVIS
    Private WithEvents m_MainRadniNaloziOperacije_Module As ELTAREN.frm_Main_RadniNaloziOperacije
    Private WithEvents m_MainFrizerieModule As ELTAREN.frm_Main_FRIZER
    Private WithEvents m_MainPOSModule As ELTAREN.frm_Main_Maloprodaja

    Private WithEvents m_MainCLANARINE As ELTAREN.frm_Main_Clanarine
    Private WithEvents m_MainBLAGAJNA As ELTAREN.frm_Main_Blagajna
    Private WithEvents m_MainROBNO As ELTAREN.frm_Main_Robno

    Private WithEvents m_MainPROIZVODNJA As ELTAREN.frm_Main_Proizvodnja
    Private WithEvents m_MainEvidencije As ELTAREN.frm_Main_Evidencije
    Private WithEvents m_MainOptometrijaModule As ELTAREN.frm_Main_SERVIS_OPTOMETRIJA

    ''' <summary>
    ''' Also declared WithEvents, so events from the cls_BaseEvents instance can be handled with
    ''' Handles G_BASE_EVENTS clauses once the field is set.
    ''' </summary>
    Private WithEvents G_BASE_EVENTS As DRATATO.cls_BaseEvents

    ''' <summary>
    ''' Not WithEvents, so handlers for this progress form can only be attached with AddHandler.
    ''' </summary>
    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES

#End Region

#Region "THREADS"

    ''' <summary>
    ''' Each Thread field is Nothing until assigned. A Thread object can be started only once, so
    ''' running the same work again needs a new Thread. Windows Forms controls may be used only on
    ''' the thread that created them, so code on these threads must marshal through Invoke or
    ''' BeginInvoke.
    ''' </summary>
    Private m_Thread_BASE As Threading.Thread
    Private m_Thread_CRM As Threading.Thread
    Private m_Thread_CAMPAIGN As Threading.Thread
    Private m_Thread_PUTNI_NALOG As Threading.Thread
    Private m_Thread_PROJEKTI As Threading.Thread

    Private m_Thread_PRODAJA As Threading.Thread
    Private m_Thread_SERVIS As Threading.Thread
    Private m_Thread_FRIZERI As Threading.Thread
    Private m_Thread_AUTO_SERVIS As Threading.Thread
    Private m_Thread_POS As Threading.Thread
    Private m_Thread_CLANARINE As Threading.Thread
    Private m_Thread_BLAGAJNA As Threading.Thread
    Private m_Thread_ROBNO As Threading.Thread

    ''' <summary>
    ''' Calling Join on one of these threads from the UI thread blocks the message loop. If that
    ''' thread is waiting in Invoke for the UI thread, the two wait on each other.
    ''' </summary>
    Private m_Thread_PROIZVODNJA As Threading.Thread
    Private m_Thread_RN_OPERACIJE As Threading.Thread
    Private m_Thread_EVIDENCIJE As Threading.Thread
    Private m_Thread_OPTOMETRIJA As Threading.Thread

#End Region
#End Region


End Class

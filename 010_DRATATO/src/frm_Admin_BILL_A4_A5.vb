' Partial form class that declares, but does not create, the form's controls and state:
' Infragistics tab controls with their shared and per-tab pages, text editors, and standard
' labels, check boxes, radio buttons, a group box and panels. Every control field is declared
' WithEvents, so any Handles clause in another part of the class binds to whatever instance the
' field currently holds. Alongside the controls sit private fields for a mode number, a system
' settings object, a local settings object and one more Integer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Admin_BILL_A4_A5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds Nothing until some code assigns a container; nothing in this part of the class creates
    ''' one.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new button detaches Handles-bound handlers from
    ''' the old instance and attaches them to the new one, and setting it to Nothing leaves them
    ''' attached to no instance.
    ''' </summary>
    Friend WithEvents btnTemplateVP_EUR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label10 As Label
    ''' <summary>
    ''' One of three UltraTabControl fields, with UltraTabControl1 and UltraTabControl3; nothing
    ''' here ties any tab page or shared-controls page to a particular tab control.
    ''' </summary>
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage7 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtFIN_BILL_DESCRIPTION_EUR As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As Label
    Friend WithEvents lbl_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rbDesno As RadioButton
    Friend WithEvents rbLeft As RadioButton
    Friend WithEvents Label31 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents Label24 As Label
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents Label29 As Label
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTextEditor1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabControl3 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage8 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage9 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan3 As Panel
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan4 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lbl_FIN_SHOW_ON_BILL_BARCOD As Label
    Friend WithEvents lbl_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblFIN_PODRUZNICA_PRINT As Label

    ''' <summary>
    ''' This is a plain Integer, so it is 0 until something assigns it.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Reference field that stays Nothing until assigned, so reading any member through it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Private m_Postavke As BASE_Postavke_System
    ''' <summary>
    ''' Follows the same rule as the system settings field: Nothing until assigned, and independent
    ''' of it, so setting one leaves the other unset.
    ''' </summary>
    Private m_Postavke_Local As BASE_Postavke_Local
    ''' <summary>
    ''' This also starts at 0. Any code that reads it before it is set will see 0, not a value
    ''' chosen through ColorDialog1.
    ''' </summary>
    Private m_COLL_ZAGLAVLJE As Integer

End Class

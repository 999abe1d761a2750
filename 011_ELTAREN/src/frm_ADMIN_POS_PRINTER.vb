' Declares the designer half of a Windows Forms dialog used to configure a printer, holding its
' labels, panels, buttons and Infragistics editors. It also holds the public fields through which
' other code hands the dialog its data. Every control is a Friend WithEvents field, so event
' handlers in the other part of the class can bind to it with Handles clauses. Dispose releases
' the component container before the base form tears down its child controls.
Imports System.Drawing.Printing
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ADMIN_POS_PRINTER
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The status labels are plain WinForms labels numbered 1 to 16. Being WithEvents, they can
    ''' raise events to handlers even though they only display text.
    ''' </summary>
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxMain As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox_Print As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_pisac_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_9 As System.Windows.Forms.Label
    ''' <summary>
    ''' panel_windows_printer and panel_old_printer are separate containers, so each one's child
    ''' controls can be placed, shown or hidden together as a unit.
    ''' </summary>
    Friend WithEvents panel_windows_printer As System.Windows.Forms.Panel
    Friend WithEvents lbl_stat_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_12 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_16 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_15 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_14 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_13 As System.Windows.Forms.Label
    Friend WithEvents panel_old_printer As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' The buttons are Infragistics UltraButton controls rather than WinForms Button controls, so
    ''' their Click events and appearance come from that library.
    ''' </summary>
    Friend WithEvents btnTestPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' Settings such as txt_port_nr and txt_BrojPraznihLinija live in UltraTextEditor text boxes,
    ''' so their values are strings, not numbers, until some code converts them.
    ''' </summary>
    Friend WithEvents txt_BrojPraznihLinija As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_kodna_stranica As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_kasnjenje_tiska As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_port_nr As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cbSpecCharCorrection As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPortSpeed As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbSucelje As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txt_size_font_bold_2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_font_bold_2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_size_font_bold_1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_font_bold_1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_size_font_normal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_font_normal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbNnazivPrinteraDriver As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblSpecCharCorrection As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_printer_description As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnFontBold2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFontBold1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFontNormal As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPisac_COM_LPT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListPrinters As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMapaIspisa As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtWidth As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLeftMargin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label

    ''' <summary>
    ''' None of these public fields has an initialiser, so each is Nothing until assigned. Any code
    ''' holding a reference to the form can read or replace them.
    ''' </summary>
    Public SelectedPrinterRow As UltraGridRow
    Public CurPrintInfoObject As cls_settings_printer_info
    Public ComSpeed_DTable As DataTable
    Public PrinterTarget_DTable As DataTable
    Public Printers_Windows_DTable As DataTable
    ''' <summary>
    ''' m_mode is Private and has no initialiser, so it starts at 0, and only code inside this class
    ''' can change it.
    ''' </summary>
    Private m_mode As Integer
    Public m_PP As FIS_PoslovniProstor

    ''' <summary>
    ''' Unlike the controls above, PageSetupDialog1 is neither WithEvents nor Friend. Handles
    ''' clauses therefore cannot bind to its events, and other classes cannot reach it.
    ''' </summary>
    Private PageSetupDialog1 As PageSetupDialog

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing, hence the check. When disposing is False the call comes from
        ' finalisation, and managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths and disposes the form's child controls, including the
        ' panels and editors declared above.
        MyBase.Dispose(disposing)
    End Sub
End Class

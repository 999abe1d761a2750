' Declares, as the designer half of a partial form class, the controls laid out on the form and a
' few state fields. Editors, labels, panels and buttons come from Infragistics and Windows Forms,
' and a context menu, tooltip, background worker and file dialog sit alongside them. The fields
' hold an article object, a mode number, two Double values, two public flags and a counter, all
' starting at their type defaults until other members of the class set them.
Imports DRATATO.Util.Serialization
Imports WooCommerceNET.WooCommerce.v2
Imports System.Net.Http
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json.Linq
Imports System.Security.Policy
Imports ns
Imports Newtonsoft.Json
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_FIN_Article_PP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so a method with a Handles clause naming one is
    ''' attached whenever the field is assigned, and reassigning a field moves those handlers to the
    ''' new instance.
    ''' </summary>
    Friend WithEvents lblDobavljac As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbTAX As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbArticleType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtDobavljacSifra As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents neDobavljacVPC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents txtSifra As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtBarKod As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMjera As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents neJamstvo As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label11 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblTitle4 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents nePakiranje As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents nePP_IZNOS As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label28 As Label
    Friend WithEvents nePP_PERCENTAGE As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label31 As Label
    Friend WithEvents nePP_TOTAL As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label33 As Label
    Friend WithEvents cmbState As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblUvoznik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompUvoznik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label32 As Label
    Friend WithEvents lblProizvodjac As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompProiz As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label34 As Label
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCoppy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panNabava As Panel
    Friend WithEvents Label35 As Label
    Friend WithEvents ttInfo As ToolTip
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler off the UI thread, so when it is started from the
    ''' UI thread only its completion and progress handlers may touch these controls.
    ''' </summary>
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog_Image As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnLokacije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panMarza As Panel
    Friend WithEvents lblStaticMarzaLabel As Label

    ''' <summary>
    ''' Public, so code outside the class can read or replace it; it holds Nothing until assigned.
    ''' </summary>
    Public m_Artical As FIN_Artical
    ''' <summary>
    ''' Dim at class level makes these three fields Private, and each starts at 0.
    ''' </summary>
    Dim m_mode As Integer
    Dim m_dPDV As Double
    Dim m_dPNP As Double

    ''' <summary>
    ''' Both flags are public and start False.
    ''' </summary>
    Public ISChanged As Boolean

    Public IS_PP_MARZA As Boolean

    Private m_FileCount As Integer
End Class

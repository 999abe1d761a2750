' Part of a designer-generated Windows Forms class: it releases the form's components on disposal
' and declares the filter controls and state fields that the form works with. Each filter group
' pairs a CheckBox with an UltraLabel and an UltraButton, and the NadGrupa and CompanyUvoznik
' groups also get a Panel. The fields keep result and total DataTables side by side, plus user,
' company and project ids, a BASE_FILTER and a Day.
Imports DRATATO
Imports Infragistics.Win.UltraWinSchedule

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Drawing.Printing

Imports System.Runtime.InteropServices

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Web.Script.Serialization
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no disposable component, so the check
        ' avoids a null reference. disposing is False on the finalizer path, where managed objects
        ' must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so the window handle and child controls are released even
        ' when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbKontakt As System.Windows.Forms.CheckBox
    Friend WithEvents cbNadGrupa As System.Windows.Forms.CheckBox
    Friend WithEvents panNadGrupa As System.Windows.Forms.Panel
    Friend WithEvents btnListNadGroups As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNadGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panCompanyUvoznik As System.Windows.Forms.Panel
    Friend WithEvents lblCompanyUvoznik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompUvoznik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbCompanyUvoznik As System.Windows.Forms.CheckBox

    Private m_FilterIspis As String
    Private m_dtResult As DataTable
    Private m_dtResultTotal As DataTable
    Private m_UserId As Integer
    Private m_CompanyId As Integer
    Private m_ProjectId As Integer
    Private m_Filter As BASE_FILTER
    Private m_DY As Day
    Private m_dtRadniSati As DataTable
    Private m_dtRadniSatiTotal As DataTable
End Class

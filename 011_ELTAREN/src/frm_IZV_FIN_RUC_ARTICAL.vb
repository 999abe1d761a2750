' Designer-side part of a Windows Forms window that declares its filter controls and holds the
' form's working state. The controls are checkboxes, panels, labels and list buttons for supplier,
' profit centre, warehouse, importer and payment method, plus expand and collapse buttons. The
' state fields hold a filter object, result data, bill selection values and a progress window
' reference. Dispose releases the designer's component container before the base form cleans up.
Imports DRATATO
Imports DRATATO.BASE_FILTER
Imports DRATATO.BASE_STATIC_SQL
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_IZV_FIN_RUC_ARTICAL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer created no disposable components, and
        ' disposing is False on the finalizer path, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these controls attach automatically when
    ''' the field is assigned.
    ''' </summary>
    Friend WithEvents cbCompanyDobavljac As System.Windows.Forms.CheckBox
    Friend WithEvents btnColapse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExpand As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbProfitniCentar As System.Windows.Forms.CheckBox
    Friend WithEvents panProfitniCentar As System.Windows.Forms.Panel
    Friend WithEvents lblProfitniCentar As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListProfitniCentri As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panSkladiste As System.Windows.Forms.Panel
    Friend WithEvents lblSkladiste As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListaSkladista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbSklasiste As System.Windows.Forms.CheckBox
    Friend WithEvents panCompanyUvoznik As System.Windows.Forms.Panel
    Friend WithEvents lblCompanyUvoznik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompUvoznik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbCompanyUvoznik As System.Windows.Forms.CheckBox
    Friend WithEvents cbNormativ_nabCjen As System.Windows.Forms.CheckBox
    Friend WithEvents panNacinPlacanja As System.Windows.Forms.Panel
    Friend WithEvents lblNacinPlacanja As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNacinPlacanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbNacinPlacanja As System.Windows.Forms.CheckBox

#Region "MY VARIABLE"


    Private m_Filter As DRATATO.BASE_FILTER
    Private m_FilterIspis As String
    Private m_dvResult As DataView
    Private bIsSelectActive As Boolean

    ''' <summary>
    ''' Public fields, so code outside the form can read or set the chosen bill directly.
    ''' </summary>
    Public CHOSED_BILL_ID As Integer
    Public CHOSED_BILL_NAME As String
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

#End Region

#Region "LOAD_FORM"

    ''' <summary>
    ''' Starts as False until code explicitly sets it.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean
    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES

#End Region


    Private M_DT_RES As DataTable
End Class

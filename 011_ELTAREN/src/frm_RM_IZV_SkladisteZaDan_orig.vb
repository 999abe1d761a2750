' Designer-generated part of a Windows Forms form that releases the designer's component container
' on disposal and declares toolbar dock areas and fields for a filter, its strings, data views, a
' result table, a chosen selection and a progress form.
Imports Infragistics.Win

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel
Imports System.ComponentModel
Imports Infragistics.Win.Misc

Imports System.Web.Script.Serialization


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_IZV_SkladisteZaDan_orig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose; during finalization they may
        ' already be finalized, so they are skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form still frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' One dock area per form edge where Infragistics toolbars can dock.
    ''' </summary>
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea


    Private m_Filter As DRATATO.BASE_FILTER
    Private m_FilterString As String

    Private m_FilterIspis As String

#Region "Class Variables"
    Private m_dvResult As DataView
    Private m_dvArtikli As DataView

    ''' <summary>
    ''' Public fields, so any code holding the form can read or set them directly.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    Private m_DT_RESULT As DataTable


    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES

#End Region


End Class

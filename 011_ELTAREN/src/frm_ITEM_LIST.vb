' Declares a Windows Forms list window built around an Infragistics grid, with action buttons, a
' find box and a detail check box. It also holds public fields and an ItemChosed event through
' which the form exposes values to its caller. Dispose releases the designer's component container
' and then always hands off to the base form.
Option Explicit On
Option Strict On

Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports System.Web.Script.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ITEM_LIST
   Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' On the finalizer path disposing is False, so managed objects are left alone;
            ' components stays Nothing when the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls' events.
    ''' </summary>
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cbDetail As CheckBox
    Friend WithEvents panFind As System.Windows.Forms.Panel

   Dim m_dvIMPUTS As DataView

   Dim m_Filter As String
   Dim m_Project_id As Integer

   Dim m_IsChoseForm As Boolean
   ''' <summary>
   ''' These public fields keep their type defaults (0, Guid.Empty, Nothing, False,
   ''' DateTime.MinValue) until something assigns them, so a caller can't tell an unset value from a
   ''' real zero.
   ''' </summary>
   Public CHOSED_ID As Integer
   Public CHOSED_ID_G As Guid
   Public CHOSED_CONTACT_ID As Guid
   Public CHOSED_COMPANY_ID As Integer
   Public CHOSED_COMPANY_NAME As String
   Public CHOSED_MEM_ACTIVE As Boolean
   Public CHOSED_MEM_DATE_VALID As DateTime
   Public CHOSED_MEM_TYPE As String
   Public CHOSED_MEM_TYPE_ID As Integer
	Public CHOSED_IZNOS As Double
	Public CHOSED_IZNOS_2 As Double
   Public CHOSED_ROWS As SelectedRowsCollection
	Public CHOSED_IS_FINAL As Boolean
	Public CHOSED_CLASS_ID As Integer


	''' <summary>
	''' Handlers must match the ItemChosedEventHandler delegate's signature.
	''' </summary>
	Public Event ItemChosed As ItemChosedEventHandler

	''' <summary>
	''' Because this is WithEvents, assigning a new form instance detaches handlers from the old one
	''' and attaches them to the new one.
	''' </summary>
	Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
	Private m_ListaTip As Integer
	Private m_ListaOptions As Integer
	Private m_ID As Integer
	Private m_ID_G As Guid
	Private m_CAN_ADMINISTRATE As Boolean
	Private m_DV As DataView
   Private M_bColumnFilter As Boolean


End Class

' Holds the designer half of a form: the disposal of its component container, the grid-related
' buttons, check boxes and panel it can handle events from, its filter, dataset and view state,
' and public fields describing a chosen row's id, name, machine and status.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_OperacijeList_view2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit Dispose, and only when one was
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events.
    ''' </summary>
    Friend WithEvents btnListTehnologija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbTehnologija As CheckBox
    Friend WithEvents cbNalog As CheckBox
    Friend WithEvents panNalog As Panel
    Friend WithEvents lblNalog As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNalog As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbColumnFitWindow As CheckBox
    Friend WithEvents btnColapse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExpand As Infragistics.Win.Misc.UltraButton

    Private m_Filter As BASE_FILTER
    Private m_FilterIspis As String
    Private m_dsResult As DataSet
    Private M_DV As DataView

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String
    Public CHOSED_TEH_ID As Integer
    Public CHOSED_STROJ As String
    Public CHOSED_STROJ_ID As Integer
    Public CHOSED_STATUS As String
    Public CHOSED_STATUS_ID As Integer
    ''' <summary>
    ''' Keeps the grid's whole selection, beyond the single values in the fields above.
    ''' </summary>
    Public CHOSED_ROWS As SelectedRowsCollection
    Private m_FORM_LOADED As Boolean
    Private m_DVM As DataViewManager
    Private _FRM_PROGRESS As frm_HELP_PROGRES
End Class

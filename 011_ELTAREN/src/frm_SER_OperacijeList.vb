Imports DRATATO.FUNCTIONS
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_OperacijeList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer creates no container-owned components, so the
        ' null check is needed. When disposing is False the call comes from the finalizer, and
        ' other managed objects must not be touched then.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call has to run on both paths so the form releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTehnologija As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListTehnologija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbTehnologija As System.Windows.Forms.CheckBox
    Friend WithEvents cbNalog As System.Windows.Forms.CheckBox
    Friend WithEvents panNalog As System.Windows.Forms.Panel
    Friend WithEvents lblNalog As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNalog As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label3 As Label
    Friend WithEvents txtSearchResult As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cbOperationsInProgress As CheckBox

    Private m_Filter As DRATATO.BASE_FILTER
    Private m_FilterIspis As String
    Private m_dtResult As DataTable
    Private M_DV As DataView

    'OUTPUT
    ''' <summary>
    ''' These public fields are what the opening screen reads after this form closes. Until
    ''' something assigns them, the Integer fields stay 0 and the String fields stay Nothing. A
    ''' caller that reads them without a selection therefore gets those defaults, not an error.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_TEH_ID As Integer
    Public CHOSED_STROJ_ID As Integer
    Public CHOSED_STATUS_ID As Integer
    Public CHOSED_SN_ID As Integer

    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection



    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES

End Class

' Designer-generated part of a Windows Forms form that disposes its components container and
' declares its Infragistics and standard controls, a background worker, and private filter, result
' and progress state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_MP_BillList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose with a created container releases components; a call with
        ' disposing False skips this.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form disposal runs whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents panNU As System.Windows.Forms.Panel
    Friend WithEvents btnListaNU As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblOznaka_NU As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbNU As System.Windows.Forms.CheckBox
    Friend WithEvents btnFiskalCheck As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this worker's events.
    ''' </summary>
    Friend WithEvents bwPrint_A4 As System.ComponentModel.BackgroundWorker

    Private m_Filter As DRATATO.BASE_FILTER
    Private m_FilterIspis As String
    Private m_dtResult As DataTable
    Private m_dvResult As DataView
    ''' <summary>
    ''' Public, unlike the surrounding fields, so code outside the form can read or set these two.
    ''' </summary>
    Public CHOSED_BILL_ID As Integer
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
    Private m_broj_ispisa As Integer
    Private m_path_save As String
    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES
End Class

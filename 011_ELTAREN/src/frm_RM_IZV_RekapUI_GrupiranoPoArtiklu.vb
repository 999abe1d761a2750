' Declares the designer-side part of a Windows Forms form: event-bound checkbox, panel, label and
' button fields, plus plain fields for a filter object, its text, a result table and a chosen ID
' and row selection. Disposal releases the component container before the base form.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_RM_IZV_RekapUI_GrupiranoPoArtiklu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container may be Nothing, and managed components are released only on an explicit
        ' dispose, when disposing is True, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base disposal runs in every case, so the form's own resources are freed even when
        ' there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbGrupaArtikala As System.Windows.Forms.CheckBox
    Friend WithEvents panGroup As System.Windows.Forms.Panel
    Friend WithEvents lblGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListGrupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panArtGroupMain As System.Windows.Forms.Panel
    Friend WithEvents btnListNadGroups As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNadGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbGroupMain As System.Windows.Forms.CheckBox
    Friend WithEvents cbGroupByCompany As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton

    Dim m_Filter As BASE_FILTER
    Dim m_FilterIspis As String

    Dim M_DT_RES As DataTable
    ''' <summary>
    ''' These are public fields, so code outside the form can read or set them directly.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_ROWS As SelectedRowsCollection

    Private m_TipSkaldista As Integer

#Region " FILTER "

#End Region

End Class

' Declares part of the frm_Recept form: disposal of its designer components, Infragistics and
' WinForms controls held WithEvents, and state fields for a FIN_Recept, a FIN_SellerOrder, a
' DataTable, a mode and several Double amounts.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Excel
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Recept
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skips the container on a finalizer call (disposing False) or when the designer created
        ' none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path, so the base Form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind with Handles clauses, and assigning a new instance moves those
    ''' handlers to it.
    ''' </summary>
    Friend WithEvents txtAKTIVNOST_DOPUNSKO As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtAKTIVNOST_OSNOVNO As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtKATEGORIJA As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblSO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtDATUM_IZDAVANJA_POMAGALA As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblIspostava As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListIspostave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents neFILE_GODINA As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents neFILE_BR_DOK As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnRacuni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbOslobodjenje As System.Windows.Forms.CheckBox
    Friend WithEvents btnAutoImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRecalculate As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Public, unlike the other state fields, so code outside the form can read or set it.
    ''' </summary>
    Public m_Recept As FIN_Recept
    ''' <summary>
    ''' Dim at class level makes these fields Private; until assigned, numbers are 0, the Boolean is
    ''' False and the DataTable is Nothing.
    ''' </summary>
    Dim m_Mode As Integer
    Dim m_dtDataSource As DataTable
    Dim dTotal As Double
    Dim dPDV As Double
    Dim dAvans As Double
    Dim dAvans_PDV As Double
    Dim iDeleteResult As Integer
    Dim IsBussy As Boolean
    Dim _POMAGALO_PDV As Double
    Private m_SO As FIN_SellerOrder
End Class

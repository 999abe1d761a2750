' Holds the designer-managed part of the form: disposal of its component container, the filter
' controls (user, main article group and article check boxes with their list buttons, two radio
' buttons, and a find text box), and the form's state fields. None of these fields is assigned
' here, so code elsewhere in the class must set them before use.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the designer container only on an explicit dispose; during finalization, or
        ' when no container was created, it is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on every path, so the form's own window resources are released even
        ' when there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblUserAssign As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbUser As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbNaruciteljMjesec As RadioButton
    Friend WithEvents rbNaruciteljProjekta As RadioButton
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents stat_lblFIND_text As Label
    Friend WithEvents panArtGroupMain As Panel
    Friend WithEvents btnListNadGroups As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNadGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbGroupMain As CheckBox
    Friend WithEvents panArtical As Panel
    Friend WithEvents lblArtikl As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListArtikli As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbArtikal As CheckBox

    Dim m_Filter As DRATATO.BASE_FILTER
    Dim m_FilterIspis As String
    Dim m_dvResult As DataView
    ''' <summary>
    ''' Public so a caller can read the result after the form closes; it stays 0 until assigned.
    ''' </summary>
    Public CHOSED_BILL_ID As Integer
    ''' <summary>
    ''' Starts as Nothing, so readers must check it before enumerating.
    ''' </summary>
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES
    Private M_DT_RES As DataTable

End Class

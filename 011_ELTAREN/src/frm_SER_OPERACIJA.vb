' Holds the designer-side half of a Windows Forms class: control fields for labels, Infragistics
' numeric editors, buttons, a panel, a picture box, a checkbox and a grid Excel exporter, plus
' form-level state. That state is a mode integer, SER_Operacija, SER_Nalog and
' REZ_ResoutceRezervacija objects, a DataTable, a Boolean flag and a frm_Report reference. Dispose
' releases the components container before the base form cleans up.
Imports DRATATO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SER_OPERACIJA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses, and Friend
    ''' exposes them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents Label11 As Label
    Friend WithEvents lblPlanedStroj As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents neSatVPC_Stroj As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label18 As Label
    Friend WithEvents neSatNABAVA_Stroj As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label20 As Label
    Friend WithEvents nePlanedVPC_TOTAL As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label19 As Label
    Friend WithEvents nePlanedHours_Radnici As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label12 As Label
    Friend WithEvents neSatVPC_Radnik As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label13 As Label
    Friend WithEvents nePlanedNC_TOTAL As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label15 As Label
    Friend WithEvents lblTitle2 As Label
    Friend WithEvents lblTitle1 As Label
    Friend WithEvents btnRadniList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panPlan As Panel
    Friend WithEvents pbOperacijaDrow As PictureBox
    Friend WithEvents neSAT_NC_RADNIK As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label21 As Label
    Friend WithEvents neCount As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label16 As Label
    Friend WithEvents btnListRadnje As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAutoImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExportExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents cbDodatneSifre As CheckBox
    Friend WithEvents btnDokumentiArtikal As Infragistics.Win.Misc.UltraButton


    Dim m_mode As Integer


    ''' <summary>
    ''' These three fields are Public, so code outside the form can assign or read them directly.
    ''' </summary>
    Public m_OPERACIJA As SER_Operacija
    Public M_NALOG As SER_Nalog
    Public M_REZERVACIJA As REZ_ResoutceRezervacija

    Dim m_dtDataSource As DataTable

    Dim M_HAVE_STROJ As Boolean

    Dim m_frmRep As frm_Report

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components check guards against a container that was never created, and disposing is
        ' False on the finalizer path, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' The base call runs on both paths, so the form's own resources are released even when
        ' there is no components container.
        MyBase.Dispose(disposing)
    End Sub

End Class

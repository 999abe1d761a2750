Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinGrid

Partial Class frm_FIN_SellerOrderList_Administration
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbGodina As System.Windows.Forms.CheckBox
    Friend WithEvents panCompany As System.Windows.Forms.Panel
    Friend WithEvents cbCompany As System.Windows.Forms.CheckBox
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panSelect As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panUser As System.Windows.Forms.Panel
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbUser As System.Windows.Forms.CheckBox
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExportExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbComplete As System.Windows.Forms.ComboBox
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtSearch As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents panStatus As System.Windows.Forms.Panel
    Friend WithEvents btnStatusLista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbStatus As System.Windows.Forms.CheckBox
    Friend WithEvents panOrgJed As System.Windows.Forms.Panel
    Friend WithEvents lblOrgJed As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListOrgJed As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbOrgJed As System.Windows.Forms.CheckBox
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserAssign As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStart As UltraCalendarCombo
    Friend WithEvents dtEnd As UltraCalendarCombo
    Friend WithEvents lblResult As UltraLabel
    Friend WithEvents btnAkcije As UltraButton
    Friend WithEvents panKontakt As Panel
    Friend WithEvents lblContact As UltraLabel
End Class

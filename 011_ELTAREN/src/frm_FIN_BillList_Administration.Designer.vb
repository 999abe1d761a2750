Partial Class frm_FIN_BillList_Administration
#Region "Windows Form Designer generated code "
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbClanskaIskaznica As System.Windows.Forms.CheckBox
    Friend WithEvents panCompany As System.Windows.Forms.Panel
    Friend WithEvents cbCompany As System.Windows.Forms.CheckBox
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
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
    Friend WithEvents cmbPlacanja As System.Windows.Forms.ComboBox
    Friend WithEvents cbPlacanja As System.Windows.Forms.CheckBox
    Friend WithEvents panNacinPlacanja As System.Windows.Forms.Panel
    Friend WithEvents btnListNacinPlacanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbNacinPlacanja As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents stat_lblFIND_text As System.Windows.Forms.Label
    Friend WithEvents cbFiskalizacijaDetail As System.Windows.Forms.CheckBox
    Friend WithEvents panNU As System.Windows.Forms.Panel
    Friend WithEvents btnListNU As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LBLNU As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbNU As System.Windows.Forms.CheckBox
    Friend WithEvents panPoslovniProstor As System.Windows.Forms.Panel
    Friend WithEvents btnListaPoslovniProstori As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPoslovniProstor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbPoslovniProstor As System.Windows.Forms.CheckBox
    Friend WithEvents bwPrint_A4 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panCLANSKA_ISKAZNICA As Panel
#End Region
End Class

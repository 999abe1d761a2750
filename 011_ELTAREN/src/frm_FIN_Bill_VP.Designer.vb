Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports BarcodeControl.Barcode
Imports Infragistics.Win.UltraWinSchedule
Partial Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents statCompany As System.Windows.Forms.Label
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtDateDocument As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statContact As System.Windows.Forms.Label
    Friend WithEvents btnStorn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTitle As Label
    Friend WithEvents pan1 As Panel
    Friend WithEvents lblTitle1 As Label
    Friend WithEvents pan3 As Panel
    Friend WithEvents lblTitle4 As Label
    Friend WithEvents lblNetto As Label
    Friend WithEvents grdStavke As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblPDV As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents dtDateValuta As UltraCalendarCombo
    Friend WithEvents bwFileSave As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnCoppy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents pan4 As Panel
    Friend WithEvents panMain As Panel
    Friend WithEvents cmsCoppy As ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmsCoppyCancel As ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnListPaymentType As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label8 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents dtDateDelivered As UltraCalendarCombo
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPlacanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSendMail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnArticleList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents Label11 As Label
    Friend WithEvents btnDostavljenoFacturirano As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSkladisniDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPonuda As Infragistics.Win.Misc.UltraLabel
End Class

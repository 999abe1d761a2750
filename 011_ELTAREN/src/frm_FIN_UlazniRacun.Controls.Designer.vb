Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports System.ComponentModel

Partial Class frm_FIN_UlazniRacun
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle4 As System.Windows.Forms.Label
    Friend WithEvents grdStavke As UltraGrid
    Friend WithEvents bwFileSave As System.ComponentModel.BackgroundWorker

    Friend WithEvents btnCoppy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents pan4 As System.Windows.Forms.Panel
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents cmsCoppy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPlacanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreview As Infragistics.Win.Misc.UltraButton

    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnListPaymentType As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTitle3 As System.Windows.Forms.Label
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statCompany As System.Windows.Forms.Label
    Friend WithEvents statContact As System.Windows.Forms.Label
    Friend WithEvents dtDateDelivered As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtDateValuta As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtDateDocument As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblBROJ_RACUNA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaymentType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnPrint_A4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTitle5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPartnerNumber As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnListBillType As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblBillType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblOtvoreno As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSklDoc As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Label
End Class

Partial Class frm_FRIZ_Nalog
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtDatePrijem As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents statContact As System.Windows.Forms.Label
    Friend WithEvents btnBill As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle4 As System.Windows.Forms.Label
    Friend WithEvents grdStavke As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents bwFileSave As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnHistoryVisit As Infragistics.Win.Misc.UltraButton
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
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents lblTitle3 As System.Windows.Forms.Label
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents txtOpisKvara As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBill As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNapomena As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTitle5 As System.Windows.Forms.Label
    Friend WithEvents btnSkladisniDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListRadnje As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNalogStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNalogStatus As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label1 As Label
    Friend WithEvents rbGrupa As RadioButton
    Friend WithEvents rbBezGrupiranja As RadioButton
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As Label
    Friend WithEvents lblUserAssigned As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnArticleList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIzdatnica As Infragistics.Win.Misc.UltraButton

    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Private WithEvents m_FRM_LIST_RADNJE As frm_ITEM_LIST
End Class

Partial Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents grdStavke As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents bwFileSave As System.ComponentModel.BackgroundWorker
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents panMain As System.Windows.Forms.Panel

    Friend WithEvents cmsCoppy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_Maloprodaja_Name As System.Windows.Forms.Label
    Friend WithEvents btn_H3_R1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKontrolniCentar As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_H1_Artikli As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_H5_NP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Zakljucak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panBillDetail As System.Windows.Forms.Panel
    Friend WithEvents lbl_discount As System.Windows.Forms.Label
    Friend WithEvents lbl_discount_stat As System.Windows.Forms.Label
    Friend WithEvents lbl_iznos_bez_popusta_static As System.Windows.Forms.Label
    Friend WithEvents lbl_Price_BezPopusta As System.Windows.Forms.Label
    Friend WithEvents lbl_napomena As Label
    Friend WithEvents lblPDV As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblPaymentType As Label
    Friend WithEvents lbl_nap_posl_prostor_settings As Label
    Friend WithEvents lbl_nap_uredaj_settings As Label
    Friend WithEvents lbl_certifikat_settings As Label
    Friend WithEvents lbl_fiskalizacija_settings As Label
    Friend WithEvents btn_H2_DeleteAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As Label
    Friend WithEvents lblCompany As Label
    Friend WithEvents btn_H6_Napomena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_H8_Membership As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_H4_Kontakt As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBillList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As Label
    Friend WithEvents lblContact As Label
    Friend WithEvents btnDiscount As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGridSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBlagajna As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwUnsigned As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblUnfiscal As System.Windows.Forms.Label
    Friend WithEvents btnRUC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl_Artikli As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
End Class

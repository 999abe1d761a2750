Partial Class frm_REZERVACIJE
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents panCompany As System.Windows.Forms.Panel
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbCompany As System.Windows.Forms.CheckBox
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbContact As System.Windows.Forms.CheckBox
    Friend WithEvents cbKorisnik As System.Windows.Forms.CheckBox
    Friend WithEvents panKorisnik As System.Windows.Forms.Panel
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panContact As System.Windows.Forms.Panel
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents tt_INFO As System.Windows.Forms.ToolTip
    Friend WithEvents UltraWeekView1 As Infragistics.Win.UltraWinSchedule.UltraWeekView
    Friend WithEvents UltraMonthViewSingle1 As Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
    Friend WithEvents UltraMonthViewMulti1 As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents cbStatus As System.Windows.Forms.CheckBox
    Friend WithEvents panStatus As System.Windows.Forms.Panel
    Friend WithEvents btnListStatus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan2_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel1_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer

    Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Panel2_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraDayView1 As Infragistics.Win.UltraWinSchedule.UltraDayView

    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FRIZ_KARTOTEKA
    Inherits DRATATO.frm_BASE_ContactList

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUpdate.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.pan3.SuspendLayout()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.grdItems.DisplayLayout.Appearance = Appearance4
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.InterBandSpacing = 10
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdItems.DisplayLayout.Override.RowSelectorWidth = 12
        Me.grdItems.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.grdItems.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.grdItems.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdItems.Size = New System.Drawing.Size(837, 249)
        '
        'pnlUpdate
        '
        Me.pnlUpdate.Location = New System.Drawing.Point(717, 9)
        '
        'btnChose
        '
        Me.btnChose.Location = New System.Drawing.Point(693, 8)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(793, 8)
        Me.ttInfo.SetToolTip(Me.btnCancel, "Odustajanje (Esc)")
        '
        'btnDelete
        '
        Me.ttInfo.SetToolTip(Me.btnDelete, "Izbriši")
        '
        'btnDetail
        '
        Me.ttInfo.SetToolTip(Me.btnDetail, "Detalji")
        '
        'btnADD
        '
        Me.ttInfo.SetToolTip(Me.btnADD, "Novi kontakt  (F5 ili Insert)")
        '
        'pan2
        '
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.pan2.Size = New System.Drawing.Size(892, 45)
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.pan1.Size = New System.Drawing.Size(892, 303)
        '
        'pan3
        '
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(238, Byte), Integer))
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(793, 7)
        Me.ttInfo.SetToolTip(Me.btnClose, "Zatvaranje forme (Esc)")
        '
        'ttInfo
        '
        Me.ttInfo.SetToolTip(Me.btnRefresh, "Osvježi listu")
        '
        'cbSelectAll
        '
        Me.cbSelectAll.Location = New System.Drawing.Point(520, 24)
        '
        'btnExportExcel
        '
        Me.ttInfo.SetToolTip(Me.btnExportExcel, "Izvoz liste u excel dokument")
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.lblTitle.Size = New System.Drawing.Size(892, 50)
        '
        'btnGridSettings
        '
        Me.ttInfo.SetToolTip(Me.btnGridSettings, "Postavke vidljivih stupaca stavki")
        '
        'btnFilter
        '
        '
        'txtFind
        '
        Me.txtFind.AutoSize = False
        Me.txtFind.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.txtFind.Location = New System.Drawing.Point(5, 23)
        Me.txtFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_FRIZ_KARTOTEKA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 366)
        Me.Name = "frm_FRIZ_KARTOTEKA"
        Me.Text = "KARTOTEKA"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUpdate.ResumeLayout(False)
        Me.pnlUpdate.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan3.ResumeLayout(False)
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

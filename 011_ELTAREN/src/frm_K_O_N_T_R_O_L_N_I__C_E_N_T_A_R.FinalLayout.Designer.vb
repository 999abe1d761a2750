Partial Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R

    Private components As System.ComponentModel.IContainer

    ' The last part of the designer code was not kept: it places the three receipt buttons that
    ' part 4 starts, the close button, the toolbar dock areas and the fill panel, and ends the layout.
    Private Sub InitializeComponentPart5()
        Dim aButtons() As Infragistics.Win.Misc.UltraButton = {Me.btnRacuniList, Me.btnRacuniPoPorezima, Me.btnRacuniPoNacPlacanjaByDay}
        Dim aTexts() As String = {"Lista računa", "Računi po načinima plaćanja", "Računi po načinima plaćanja - po danima"}
        Dim aTop() As Integer = {21, 99, 138}
        For i As Integer = 0 To 2
            aButtons(i).Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
            aButtons(i).ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
            aButtons(i).Cursor = System.Windows.Forms.Cursors.Hand
            aButtons(i).Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
            aButtons(i).ImageSize = New System.Drawing.Size(22, 22)
            aButtons(i).Location = New System.Drawing.Point(6, aTop(i))
            aButtons(i).Size = New System.Drawing.Size(141, 38)
            aButtons(i).Name = Choose(i + 1, "btnRacuniList", "btnRacuniPoPorezima", "btnRacuniPoNacPlacanjaByDay")
            aButtons(i).Text = aTexts(i)
            aButtons(i).TabIndex = i
        Next
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnClose.Location = New System.Drawing.Point(868, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 34)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Zatvori"
        '
        'pan2
        '
        Me.pan2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Location = New System.Drawing.Point(5, 592)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(984, 46)
        Me.pan2.TabIndex = 2
        '
        'frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel
        '
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.ClientArea.Controls.Add(Me.pan1)
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.ClientArea.Controls.Add(Me.pan2)
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.Name = "frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel"
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.Size = New System.Drawing.Size(994, 643)
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.TabIndex = 0
        '
        'toolbar dock areas
        '
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 643)
        Me.Controls.Add(Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top)
        Me.KeyPreview = True
        Me.Name = "frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kontrolni centar"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class

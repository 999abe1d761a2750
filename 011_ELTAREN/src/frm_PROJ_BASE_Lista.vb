Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The frame the project lists frm_PROJ_* share: the grid (all columns hidden but those a list shows
''' through SetColumns), the top panel for a list's own fields, the bottom panel with "Obriši" and
''' "Zatvori" (btnOK stays hidden), the form's name and the colours of the user's settings.
''' </summary>
Public Class frm_PROJ_BASE_Lista

    Public Sub New()
        InitializeComponent()
        Me.Name = Me.GetType().Name
    End Sub

    ''' <summary>A list's own buttons, placed before Obriši / Zatvori / Odaberi in pan2 and in the tab order.</summary>
    Protected Sub AddButtons(ByVal ParamArray aButtons() As Control)
        Dim lAll As New List(Of Control)(aButtons)
        lAll.AddRange(pan2.Controls.Cast(Of Control))
        pan2.Controls.Clear()
        For i As Integer = 0 To lAll.Count - 1
            lAll(i).TabIndex = i
            pan2.Controls.Add(lAll(i))
        Next
    End Sub

    ''' <summary>Scales the whole layout by the lists' designer values and sets the buttons (btnOK hidden, Zatvori);
    ''' each list calls it once its own controls are placed.</summary>
    Protected Sub FinishLayout()
        Me.SuspendLayout()
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ResumeLayout(False)
        btnOK.Visible = False
        btnCANCEL.Text = "Zatvori"
    End Sub

    ''' <summary>The columns a list shows (GridSettingsColumns).</summary>
    Protected Overridable Sub SetColumns()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            SetColumns()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
    End Sub

End Class

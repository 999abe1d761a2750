' Starts the program by reading a connection string and a folder path from the application
' settings and passing both to S_T_A_R_T_U__F_O_R_M, which is shown modally. Any exception from
' reading the settings or running that dialog is shown in a critical message box. Two shared
' helpers format band 0 of an Infragistics UltraGrid. GridSettingsColors hides and disables every
' column, so it must run before GridSettingsColumns, which unhides and styles one named column per
' call; calling them in the other order would hide the styled columns again.
Imports System.Reflection
Module MOD_MAIN

    ''' <summary>
    ''' Windows Forms dialogs need a single-threaded apartment, so the entry point is marked
    ''' STAThread.
    ''' </summary>
    <STAThread>
    Sub MAIN()


        Try
            Dim _ConnectionString As String = My.Settings.ConnString
            Dim FolderPath As String = My.Settings.FolderPath

            ' ShowDialog blocks until the form closes, and then Main returns.
            Dim oSTART As New S_T_A_R_T_U__F_O_R_M(_ConnectionString, FolderPath)
            oSTART.ShowDialog()
        Catch ex As Exception
            ' ToString gives the exception type, message and stack trace, not just the message.
            MsgBox(ex.ToString(), MsgBoxStyle.Critical)

        End Try


    End Sub
    ''' <summary>
    ''' Band 0 is the only band this method touches. If any line throws, the empty Catch ends the
    ''' method silently: assignments already made stay in place and the rest are skipped.
    ''' </summary>
    Public Sub GridSettingsColumns(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ColumnName As String, ColumsCaptation As String, _
                                     width As Integer, Visibleposition As Integer, H_align As Infragistics.Win.HAlign, FORMAT As String, isLinked As Boolean, Optional ByVal isVisible As Boolean = True)

        Try
            ' With the default isVisible = True, this unhides a column that GridSettingsColors had
            ' hidden.
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Hidden = Not isVisible
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Caption = ColumsCaptation
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Width = width
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.VisiblePosition = Visibleposition
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Format = FORMAT
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.TextHAlign = H_align
            ' Header and cell text share one alignment, so captions line up with their values.
            oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Header.Appearance.TextHAlign = H_align

            ' A linked column is drawn as a button with bold, underlined blue text. The Else
            ' branch resets all four properties, so calling again with False undoes earlier link
            ' styling.
            If isLinked = True Then
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button

                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.ForeColor = Drawing.Color.Blue
            Else
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.False
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.FontData.Bold() = Infragistics.Win.DefaultableBoolean.False
                oGrid.DisplayLayout.Bands(0).Columns(ColumnName).CellAppearance.ForeColor = Drawing.Color.Black
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub GridSettingsColors(ByRef oGrid As Infragistics.Win.UltraWinGrid.UltraGrid)
        Try

            oGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            ' OS themes are turned off so the explicit colours set below take effect.
            oGrid.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

            oGrid.DisplayLayout.Bands(0).HeaderVisible = False
            oGrid.DisplayLayout.Bands(0).ColHeadersVisible = True

            For Each ocol As Infragistics.Win.UltraWinGrid.UltraGridColumn In oGrid.DisplayLayout.Bands(0).Columns
                ' Cells are disabled as well as hidden, and GridSettingsColumns later unhides
                ' columns without re-enabling them.
                ocol.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                ocol.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                ocol.Hidden = True
            Next


            oGrid.DisplayLayout.Bands(0).ColHeaderLines = 1

            ' The selected and active rows get the same peach, bold look, so the highlight looks
            ' the same whichever state a row is in.
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackColor = Drawing.Color.FromArgb(252, 208, 166)
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = Drawing.Color.White
            oGrid.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Drawing.Color.Black
            oGrid.DisplayLayout.Override.SelectedRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            oGrid.DisplayLayout.Override.SelectedRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None


            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackColor = Drawing.Color.FromArgb(252, 208, 166)
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackColor2 = Drawing.Color.White
            oGrid.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Drawing.Color.Black
            oGrid.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            oGrid.DisplayLayout.Override.ActiveRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None


            oGrid.DisplayLayout.Override.RowAppearance.ForeColor = Drawing.Color.Black
            oGrid.DisplayLayout.Override.RowAppearance.BackColor2 = Drawing.Color.White
            ' The rectangular gradient fades to white, and the start colour is left at the grid
            ' default.
            oGrid.DisplayLayout.Override.RowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular

            oGrid.DisplayLayout.Override.RowSpacingAfter = 1
            oGrid.DisplayLayout.Override.RowSpacingBefore = 0
            ' Clicking any cell selects its whole row, and clicking a header sorts by that single
            ' column.
            oGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            oGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

            oGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False

            oGrid.Refresh()
        Catch ex As Exception

        End Try
    End Sub
End Module

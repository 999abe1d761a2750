' Event handlers for a POS printer admin form that choose a printer, open the application's print
' folder and read the printable width and left margin of the chosen printer driver. Measuring
' works by sending one page through a fresh PrintDocument; the PrintPage handler then copies the
' page's margin bounds into the width and left margin text boxes.
Imports Infragistics.Win.UltraWinTree
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Printing
Imports System.Drawing.Printing
Imports DRATATO

Partial Public Class frm_ADMIN_POS_PRINTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the PrintPage handler follow whichever document is assigned here, including
    ''' each new one created when the driver changes.
    ''' </summary>
    Private WithEvents _PD As PrintDocument

    Private Sub btnFontBold2_Click(sender As Object, e As EventArgs) Handles btnFontBold2.Click
        StartOption_SELECT_FONT(txt_font_bold_2)
    End Sub

    Private Sub btnListPrinters_Click(sender As Object, e As EventArgs) Handles btnListPrinters.Click
        Try
            Dim frmX = New frm_MP_TiskaciLista(True)
            Dim rez = frmX.ShowDialog
            If rez = Windows.Forms.DialogResult.OK Then
                ' Only a positive ID counts as a selection, so a dialog closed with OK but no row
                ' chosen leaves the current printer as it is.
                If frmX.CHOSED_ID > 0 Then
                    SelectedPrinterRow = frmX.CHOSED_ROW
                    Me.lblPisac_COM_LPT.Text = frmX.CHOSED_NAME
                    Me.lbl_printer_description.Text = CStr(GetValue(SelectedPrinterRow, "ts_description"))
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnMapaIspisa_Click(sender As Object, e As EventArgs) Handles btnMapaIspisa.Click
        Try
            Dim APP_PATH As String = G_ApplicationPath
            Dim myProcess As New Process()
            ' The application is started again with its own quoted path followed by /e as
            ' arguments.
            myProcess.StartInfo.Arguments = """" & APP_PATH & """ /e"
            myProcess.StartInfo.FileName = APP_PATH
            myProcess.Start()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cmbNnazivPrinteraDriver_ValueChanged(sender As Object, e As EventArgs) Handles cmbNnazivPrinteraDriver.ValueChanged
        Try
            ' In mode 2 the driver change is not measured, and the width and margin fields keep
            ' their values.
            If m_mode = 2 Then
                Exit Sub
            End If

            ' Each driver change builds a new document and dialog, so the previous ones are
            ' disposed first.
            If _PD IsNot Nothing Then _PD.Dispose()
            If PageSetupDialog1 IsNot Nothing Then PageSetupDialog1.Dispose()
            _PD = New PrintDocument 'Namespace decleared for C#/VB should be "System.Drawing.Printing"
            PageSetupDialog1 = New PageSetupDialog
            PageSetupDialog1.Document = _PD

            ' With all margins at zero, MarginBounds covers the whole page area the driver
            ' reports.
            _PD.DefaultPageSettings.Margins.Left = 0
            _PD.DefaultPageSettings.Margins.Right = 0
            _PD.DefaultPageSettings.Margins.Top = 0
            _PD.DefaultPageSettings.Margins.Bottom = 0

            ' StandardPrintController prints without showing a progress window.
            _PD.PrintController = New StandardPrintController

            PageSetupDialog1.PrinterSettings.PrinterName = cmbNnazivPrinteraDriver.Text
            ' Print raises PrintPage before it returns, so the text boxes hold the new values by
            ' the next line.
            _PD.Print()

        Catch ex As Exception
            ' The printer could not be measured, so 0 lets the driver's own width and left margin
            ' be used when printing instead of the previous printer's values.
            txtWidth.Text = "0"
            txtLeftMargin.Text = "0"
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _PD.PrintPage
        Try
            ' MarginBounds values are in hundredths of an inch.
            txtWidth.Text = e.MarginBounds.Width.ToString
            txtLeftMargin.Text = e.MarginBounds.Left.ToString
        Catch ex As Exception

        End Try
    End Sub
End Class

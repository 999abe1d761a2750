' Partial class of the service order form: declares its tab, grid, button and label controls, and
' handles three things. Articles picked in the article list form become new rows in grdStavke.
' ClearData empties the receipt date. Closing the form asks for confirmation unless m_mode is 2.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient
Imports System
Imports System.Windows
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports ELTAREN.NewDBTools
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

    Private WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Private WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Private WithEvents btnAddGUEST As Infragistics.Win.Misc.UltraButton
    Private WithEvents btnDeleteGUEST As Infragistics.Win.Misc.UltraButton
    Private WithEvents btnDetailGUEST As Infragistics.Win.Misc.UltraButton
    Private WithEvents grdStavke As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Private WithEvents btnRacuni As Infragistics.Win.Misc.UltraButton
    Private WithEvents lblSO As Infragistics.Win.Misc.UltraLabel


    ''' <summary>
    ''' Runs when the article list form raises ArticleChosed, with the article id and the chosen
    ''' quantity. If loading the article or adding the row throws, the error message is shown to the
    ''' user.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            Dim oArtical As New FIN_Artical(iID)


            ' Ends any cell edit in progress before a new row is added.
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            ' AddNew on band 0 creates a new top-level row and returns it, and SetRow fills that
            ' row from the loaded article and the chosen quantity.
            SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, oArtical, dCount)
            ' Marks the add-row as modified by the user.
            grdStavke.Rows.AddRowModifiedByUser = True
            ' Commits the grid's pending changes to its data source before focus returns to the
            ' grid.
            grdStavke.UpdateData()
            grdStavke.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub ClearData()
        Try
            ' Setting DBNull clears the date control, and any exception raised here is ignored.
            dtDatePrijem.Value = DBNull.Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim drOK As DialogResult

        ' With m_mode equal to 2 the form closes without a prompt. Otherwise choosing Cancel sets
        ' e.Cancel, which keeps the form open.
        If m_mode <> 2 Then
            ' The prompt text comes from mod_Language.SetControlStatic, which is given the default
            ' text and a message key.
            drOK = MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If drOK = System.Windows.Forms.DialogResult.OK Then

            Else
                e.Cancel = True

            End If
        End If

    End Sub

End Class

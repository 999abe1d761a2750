' Handles an article chosen in the article list: it loads the article, fills a new items grid row
' with it and the chosen count, commits the grid and recalculates the document.
Imports DRATATO.Data_Base
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region " Functions & Subs "

    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed

        Try

            Dim cArtical As New FIN_Artical(iID)

            ' An active row with ARTIKAL_ID above zero already holds an item, so a row is appended
            ' first.
            Dim stavkaID As Integer = CInt(GetValue(grdStavke.ActiveRow, "ARTIKAL_ID"))
            If stavkaID > 0 Then grdStavke.PerformAction(UltraGridAction.AppendRow)

            ' If adding is not fixed on top, it is switched on just long enough for AddNew, then
            ' set to No.
            If grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop Then
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, cArtical, False, False, False, False, False, False, dCount, False, False)
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, cArtical, False, False, False, False, False, False, dCount, False, False)
            End If


            grdStavke.Rows.AddRowModifiedByUser = True
            ' Committing the grid before Recalculate_Document_Data lets the totals include the new
            ' row.
            grdStavke.UpdateData()
            Recalculate_Document_Data()
            grdStavke.Focus()


        Catch ex As Exception
            ' Any failure, including loading the article, is shown in an error box titled with the
            ' form caption.
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try


    End Sub

#End Region

End Class

' Handles button clicks in the item grid grdStavke and sets up its layout. The DELETE button flags
' the row through DELETED instead of removing it, NAZIV shows article details, and IMAGE_DATA
' opens a picture editor whose result is written back into the cell. Any exception is shown as a
' message.
Imports INFRAGISTICS.Win.UltraWinGrid
Imports DRATATO
Partial Public Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form


    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate()
                grdStavke.Focus()

            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If grdStavke.ActiveRow IsNot Nothing Then
                    Dim id_artikla As Integer = CType(mod_Global.GetValue(grdStavke.ActiveRow, "ARTIKAL_ID"), Integer)
                    ' And does not short-circuit, so the detail view opens whatever m_mode is; the
                    ' supplier code is copied only in mode -3.
                    If mod_Functions.ShowArticalDetail(id_artikla, 0) And m_mode = -3 Then
                        ' Convert.ToString turns DBNull into an empty string, so null or empty
                        ' cells are filled and existing text is kept.
                        If Convert.ToString(e.Cell.Row.Cells("DESCRIPTION_ADDITIONAL").Value) = "" Then
                            Dim artikal As New FIN_Artical(id_artikla)
                            e.Cell.Row.Cells("DESCRIPTION_ADDITIONAL").Value = artikal.SIFRA_DOBAVLJACA
                        End If
                    End If
                End If

            ElseIf e.Cell.Column.Key = "IMAGE_DATA" Then
                If m_mode <> 2 Then

                    Dim mImage As Image = CType(mod_Global.GetValue(grdStavke.ActiveCell.Row, "IMAGE_DATA"), System.Drawing.Image)
                    Dim f As New frm_PictureEdit(mImage)

                    If f.ShowDialog() = DialogResult.OK Then
                        ' A cleared picture stores DBNull; otherwise the bitmap is stored and the
                        ' row grows to its height.
                        If f.m_IS_EMPTY Then
                            grdStavke.ActiveCell.Value = DBNull.Value
                        Else
                            grdStavke.ActiveCell.Value = f.M_BMP
                            grdStavke.ActiveCell.Row.Height = f.M_BMP.Height
                        End If
                    End If
                    f.Dispose()

                End If


            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try

            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

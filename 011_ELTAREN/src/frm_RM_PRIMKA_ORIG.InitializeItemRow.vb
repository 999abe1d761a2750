' Runs when the items grid initializes a row and decides whether that row's additional-data cell
' is editable, based on the row's flag, a database setting and the form mode.
Imports DRATATO.mod_Funkcije
Imports DRATATO.mod_Izuzeci
Imports DRATATO.mod_SQL
Imports DRATATO.WINDOWS7.WIN32.API
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    Private Sub grdStavke_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdStavke.InitializeRow
        Try
            ' Editing is allowed only when all three conditions hold, so in mode 2 the cell is
            ' locked even if the article asks for additional data.
            If e.Row.Cells("ART_ASK_ADDITIONAL_DATA_NUM").Value And G_Postavke_DB.RM_OBLIGATORY_FILD_INSERT And Not (m_mode = 2) Then
                e.Row.Cells("SDS_ADDITIONA_DATA").Activation = Activation.AllowEdit
                ' Makes the cell's own activation override any row or column activation.
                e.Row.Cells("SDS_ADDITIONA_DATA").IgnoreRowColActivation = True
            Else
                e.Row.Cells("SDS_ADDITIONA_DATA").Activation = Activation.NoEdit
                e.Row.Cells("SDS_ADDITIONA_DATA").IgnoreRowColActivation = True
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class

' Shows the service orders made for one seller-order line, using a table the caller passes to
' LoadData. LoadData binds the table and builds the title from its first row. OpenActive, used by
' both the Otvori button and double click, checks SN_ID before opening the service order. It sets
' ISChanged when the opened order reports a change.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Service side of one seller-order line (FIN_SELLERORDERARTICAL_GetByID_SN): the line with the service orders made
''' for it. A double click or Otvori opens the service order (ShowServisniNalogDetail); ISChanged tells the seller
''' order to reload when one was changed.
''' </summary>
Public Class frm_FIN_SellerOrder_StavkaNalogDetail

    ''' <summary>
    ''' Once set it stays True, even if later opens report no change.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private m_dtItems As DataTable

    Public Sub LoadData(ByVal dtItems As DataTable)
        m_dtItems = dtItems
        grdItems.DataSource = dtItems
        If dtItems IsNot Nothing AndAlso dtItems.Rows.Count > 0 AndAlso dtItems.Columns.Contains("ART_NAZIV") Then
            ' Name and quantity are taken from the first row only; the quantity part is added only
            ' when SOA_COUNT exists.
            lblTitle.Text = GetStringValue(dtItems.Rows(0), "ART_NAZIV") & If(dtItems.Columns.Contains("SOA_COUNT"), "  x " & DoubleToString(GetValue(dtItems.Rows(0), "SOA_COUNT")), "")
        End If
        ' The count is the number of rows, or 0 when no table was given.
        lblTitle.Text &= "   servisnih naloga: " & If(dtItems Is Nothing, 0, dtItems.Rows.Count)
    End Sub

    Private Sub frm_FIN_SellerOrder_StavkaNalogDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

    Private Sub OpenActive()
        ' Returns silently when there is no active row or the table has no SN_ID column.
        If grdItems.ActiveRow Is Nothing OrElse m_dtItems Is Nothing OrElse Not m_dtItems.Columns.Contains("SN_ID") Then Exit Sub
        Dim iSN As Integer = GetValue(grdItems.ActiveRow, "SN_ID")
        ' A zero or negative id means the line has no service order, so only an information box is
        ' shown.
        If iSN <= 0 Then
            MessageBox.Show("Stavka nema servisni nalog!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Only a True result from the detail form marks the seller order for reload.
        If ShowServisniNalogDetail(iSN) Then ISChanged = True
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            OpenActive()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            OpenActive()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

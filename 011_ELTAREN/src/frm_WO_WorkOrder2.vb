''' <summary>
''' Card of a production work order (WO_WorkOrder): name, partner, dates, status, description and its articles
''' (grid; QUANTITY and PRICE are edited there). LoadSellerOrderArticles starts a new order from a seller order
''' (partner, articles and the SO link); LoadData opens a present one. Snimi stores the header and the articles
''' (WO_WorkOrder.dtImput: rows with ID 0 are inserted, DELETED rows removed, the others updated).
''' </summary>
Public Class frm_WO_WorkOrder2

    ''' <summary>
    ''' Set True only after a successful save, so callers can tell a stored order from a closed
    ''' form.
    ''' </summary>
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' LoadData replaces this with the caller's object, while a new form keeps this fresh one for
    ''' Insert.
    ''' </summary>
    Public m_WorkOrder As New WO_WorkOrder
    ''' <summary>
    ''' Holds every article row, including those marked DELETED. The grid shows a filtered view of
    ''' it, and the save hands the whole table on.
    ''' </summary>
    Private m_dtStavke As DataTable

    Public Sub New()
        InitializeComponent()
        m_dtStavke = New DataTable
        ' Column types follow the name: QUANTITY and PRICE are Double, DELETED is Boolean, names
        ' ending in ID (ID, ARTIKAL_ID, NORMATIV_ID) are Integer and the rest are String.
        For Each sCol As String In {"ID", "ARTIKAL_ID", "NAZIV", "OPIS", "DESCRIPTION_ADDITIONAL", "QUANTITY", "PRICE", "JED_MJERE", "NORMATIV_ID", "DELETED"}
            m_dtStavke.Columns.Add(sCol, If(sCol = "QUANTITY" OrElse sCol = "PRICE", GetType(Double), If(sCol = "DELETED", GetType(Boolean), If(sCol.EndsWith("ID"), GetType(Integer), GetType(String)))))
        Next
        ' A new order is dated today and planned to finish seven days later.
        m_WorkOrder.DATE_DOCUMENT = Today
        m_WorkOrder.DATE_PLANED_FINISH = Today.AddDays(7)
        m_WorkOrder.IsActive = True
        ShowHeader()
    End Sub

    ''' <summary>
    ''' Adds the row straight to m_dtStavke and turns DBNull into empty text or 0, so the save's
    ''' CDbl calls start from numbers. An iID of 0 marks a row to be inserted.
    ''' </summary>
    Private Function AddRow(ByVal iID As Integer, ByVal iArtID As Integer, ByVal sNaziv As Object, ByVal sOpis As Object, ByVal dCount As Object, ByVal dPrice As Object, ByVal sMjera As Object, ByVal iNormID As Object) As DataRow
        Dim nRow As DataRow = m_dtStavke.Rows.Add()
        nRow("ID") = iID
        nRow("ARTIKAL_ID") = iArtID
        nRow("NAZIV") = If(IsDBNull(sNaziv), "", sNaziv)
        nRow("OPIS") = If(IsDBNull(sOpis), "", sOpis)
        nRow("DESCRIPTION_ADDITIONAL") = ""
        nRow("QUANTITY") = If(IsDBNull(dCount), 0, dCount)
        nRow("PRICE") = If(IsDBNull(dPrice), 0, dPrice)
        nRow("JED_MJERE") = If(IsDBNull(sMjera), "", sMjera)
        nRow("NORMATIV_ID") = If(IsDBNull(iNormID), 0, iNormID)
        ' New rows start visible, and only btnDeleteItem sets the flag.
        nRow("DELETED") = False
        Return nRow
    End Function

    Public Sub LoadData(ByVal oWorkOrder As WO_WorkOrder)
        m_WorkOrder = oWorkOrder
        ' Rows from an earlier load are dropped before the stored articles are copied in.
        m_dtStavke.Rows.Clear()
        If oWorkOrder.DT_ARTIKLI IsNot Nothing Then
            For Each oRow As DataRow In oWorkOrder.DT_ARTIKLI.Rows
                AddRow(GetValue(oRow, "WOA_ID"), GetValue(oRow, "WOA_ART_ID"), oRow("ART_NAZIV"), oRow("WOA_ART_OPIS"), oRow("WOA_COUNT"), oRow("WOA_PRICE"), oRow("WOA_MJERA"), oRow("WOA_NORM_ID"))
            Next
        End If
        ' Marks the loaded rows Unchanged, so the table's row states separate later edits from
        ' what was read.
        m_dtStavke.AcceptChanges()
        ShowHeader()
    End Sub

    Public Sub LoadSellerOrderArticles(ByVal oSellerOrder As FIN_SellerOrder)
        ' Copies the partner and the seller order link onto the current order and leaves its ID as
        ' it is.
        m_WorkOrder.SO_ID = oSellerOrder.ID
        m_WorkOrder.SO_LABEL = oSellerOrder.SO_LABELA
        m_WorkOrder.COMPANY_ID = oSellerOrder.COMPANY_ID
        m_WorkOrder.COMPANY_NAME = oSellerOrder.COMPANY_NAME
        m_WorkOrder.CONTACT_ID = oSellerOrder.CONTACT_ID
        m_WorkOrder.CONTACT_NAME = oSellerOrder.CONTACT_NAME
        m_WorkOrder.NAME = oSellerOrder.SO_LABELA
        m_WorkOrder.DESCRIPTION = oSellerOrder.DESCRIPTION
        ' Any rows already in the grid are replaced.
        m_dtStavke.Rows.Clear()
        If oSellerOrder.dtArticals IsNot Nothing Then
            For Each oRow As DataRow In oSellerOrder.dtArticals.Rows
                ' Every row gets ID 0 and norm 0, so all of them count as new on save, and with no
                ' AcceptChanges they stay in Added state.
                AddRow(0, GetValue(oRow, "SOA_ART_ID"), oRow("ART_NAZIV"), oRow("SOA_ART_OPIS"), oRow("SOA_COUNT"), GetValue(oRow, "SOA_PRICE"), oRow("SOA_MJERA"), 0)
            Next
        End If
        ShowHeader()
    End Sub

    Private Sub ShowHeader()
        With m_WorkOrder
            txtNaziv.Text = .NAME
            txtPartner.Text = .COMPANY_NAME
            txtPartner.ReadOnly = True
            ' An unset Date lies below the picker's minimum and would throw if assigned, so the
            ' picker keeps its current value instead.
            If .DATE_DOCUMENT > DateTimePicker.MinimumDateTime Then dtDatum.Value = .DATE_DOCUMENT
            If .DATE_PLANED_FINISH > DateTimePicker.MinimumDateTime Then dtRok.Value = .DATE_PLANED_FINISH
            txtStatus.Text = .STATUS
            txtOpis.Text = .DESCRIPTION
            ' A Nothing SO_LABEL compares equal to "" in VB, so an order without a seller order
            ' gets no bracketed suffix.
            Me.Text = If(.ID > 0, "Radni nalog " & .WO_LABELA, "Novi radni nalog") & If(.SO_LABEL <> "", " (" & .SO_LABEL & ")", "")
        End With
        Dim dv As New DataView(m_dtStavke)
        ' Rows marked DELETED drop out of the view at once but stay in m_dtStavke for the save.
        dv.RowFilter = "DELETED = False"
        grdStavke.DataSource = dv
    End Sub

    Private Sub btnListStatus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListStatus.Click
        Try
            Dim frm As New frm_WO_WorkOrderStatusLista(True)
            ' Only OK with a chosen ID changes the status, so cancelling keeps the old one.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                m_WorkOrder.STATUS_ID = frm.CHOSED_ID
                m_WorkOrder.STATUS = frm.CHOSED_NAME
                txtStatus.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddItem.Click
        Try
            Dim frm As New frm_FIN_ArticleList(True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                Dim oArticle As New FIN_Artical(frm.CHOSED_ID)
                ' A picked article starts with quantity 1 and the article's own price, unit and
                ' norm, and its ID 0 marks it for insert.
                AddRow(0, frm.CHOSED_ID, frm.CHOSED_NAME, "", 1, oArticle.PRICE, oArticle.MJERA, oArticle.NORMATIV_ID)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDeleteItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteItem.Click
        Try
            If grdStavke.ActiveRow Is Nothing Then Exit Sub
            Dim drv As DataRowView = TryCast(grdStavke.ActiveRow.ListObject, DataRowView)
            ' Deletion only sets DELETED and leaves the row in the table, so the save can still
            ' pass it on as removed. ListObject is the DataRowView because the grid is bound to a
            ' DataView.
            If drv IsNot Nothing Then drv.Row("DELETED") = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            If txtNaziv.Text.Trim = "" Then
                MessageBox.Show("Upišite naziv radnog naloga.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNaziv.Focus()
                Exit Sub
            End If
            ' Only rows not marked DELETED count, so an order whose articles were all deleted is
            ' refused.
            If m_dtStavke.Select("DELETED = False").Length = 0 Then
                MessageBox.Show("Radni nalog nema stavki.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            With m_WorkOrder
                .NAME = txtNaziv.Text.Trim
                .DATE_DOCUMENT = dtDatum.Value.Date
                .DATE_PLANED_FINISH = dtRok.Value.Date
                .DESCRIPTION = txtOpis.Text.Trim
                ' PRICE is rebuilt from the visible rows on every save, and PRICE_TOTAL takes the
                ' same sum. For example, 2 × 10 plus 1 × 5.5 gives 25.5.
                .PRICE = 0
                For Each oRow As DataRow In m_dtStavke.Select("DELETED = False")
                    .PRICE += CDbl(oRow("QUANTITY")) * CDbl(oRow("PRICE"))
                Next
                .PRICE_TOTAL = .PRICE
                ' The whole table goes along, DELETED rows included, so the store can remove them.
                .dtImput = m_dtStavke
                ' A positive ID means a stored order, and only a new order records the creating
                ' user, as text.
                If .ID > 0 Then
                    .Update()
                Else
                    .USER_CREATED = G_Korisnik_Logged.ID.ToString
                    .Insert()
                End If
            End With
            ' Reached only when Update or Insert did not throw; on an error the message is shown
            ' and the form stays open with its edits.
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

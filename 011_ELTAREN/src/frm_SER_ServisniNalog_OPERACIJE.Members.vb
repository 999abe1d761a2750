Partial Public Class frm_SER_ServisniNalog_OPERACIJE

    ''' <summary>Reads the order again by its ID and shows it (unsaved edits of m_Nalog are dropped).</summary>
    Public Sub RefreshData()
        Try
            LoadData(New SER_Nalog(m_Nalog.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Checks, copies the fields into m_Nalog (SetData), then inserts (mode 3) or updates it and shows it again.</summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If Not ValidateFields() Then Exit Sub
            If Not SetData() Then Exit Sub
            If m_mode = 3 Then
                m_Nalog.Insert()
            Else
                m_Nalog.Update()
            End If
            ISChanged = True
            LoadData(m_Nalog)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        SetMode(1)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then RefreshData() Else Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>Sums TOTAL_VPC of the rows not marked DELETED (rounded to 2 decimals) into the order's NALOG_VPI.</summary>
    Sub Recalculate_DOC()
        Try
            dTotal = 0
            For i As Integer = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then dTotal += GetValue(grdStavke.Rows(i), "TOTAL_VPC")
            Next
            dTotal = Math.Round(dTotal, 2)
            m_Nalog.NALOG_VPI = dTotal
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>F3: the article list to look up articles and their stock (nothing is taken into the order).</summary>
    Private Sub btnArticleList_Click(sender As Object, e As EventArgs)
        Try
            Dim frm As New frm_FIN_ArticleList(False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

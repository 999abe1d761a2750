''' <summary>
''' Maintenance: moves the bills of a period from one payment type to another of the same fiscal kind (e.g.
''' card payments booked under the wrong card). "Pregled" lists the bills of the period paid with the first
''' type (ADMIN_BILLS_GetByPayType), "Promijeni" moves them to the second (ADMIN_BILLS_ChangePayType).
''' Refused: no or equal types, or types of a different fiscal kind (the fiscalized payment would change).
''' </summary>
Public Class frm_ADMIN_KarticaVrstaPromjena
    Inherits frm_ADMIN_SettingsBase

    ''' <summary>
    ''' Source and target payment type IDs. They are 0 until SetPayType sets them, and every check
    ''' treats 0 or below as not chosen.
    ''' </summary>
    Public PAY_ID_FROM As Integer
    Public PAY_ID_TO As Integer
    Friend WithEvents lblFrom As Label
    Friend WithEvents lblTo As Label

    Public Sub New()
        MyBase.New("Promjena vrste kartice / načina plaćanja na računima")
        ' There is no Spremi on this screen: Promijeni writes straight to the database.
        btnSave.Visible = False
        AddDateRange()
        ' Both labels sit at the current m_Y, 30 pixels apart. m_Y then moves 60 down so the grid
        ' added next starts below them.
        lblFrom = New Label With {.Name = "lblFrom", .Text = "Iz načina plaćanja: -", .Location = New Point(10, m_Y + 3), .Size = New Size(600, 22)}
        lblTo = New Label With {.Name = "lblTo", .Text = "U način plaćanja: -", .Location = New Point(10, m_Y + 33), .Size = New Size(600, 22)}
        panFields.Controls.AddRange(New Control() {lblFrom, lblTo})
        m_Y += 60
        AddGrid()
        AddAction("Promijeni", AddressOf btnChange_Click)
        AddAction("Pregled", AddressOf btnFind_Click)
        AddAction("U način...", Sub(s, e) ChosePayType(False))
        AddAction("Iz načina...", Sub(s, e) ChosePayType(True))
        FinishLayout()
    End Sub

    Private Sub ChosePayType(ByVal bFrom As Boolean)
        Dim frm As New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_PT_ID > 0 Then
            SetPayType(bFrom, frm.CHOSED_PT_ID)
        End If
        frm.Dispose()
    End Sub

    ''' <summary>Sets the source (bFrom) or target payment type.</summary>
    Public Sub SetPayType(ByVal bFrom As Boolean, ByVal iPayID As Integer)
        ' The label shows both name and fiscal mark, so the user can see in advance whether the
        ' two types share the mark that ChangePayType compares.
        Dim sText As String = GetPaymentTypeNameByID(iPayID) & " (" & GetPaymentType_PTF_OZNAKA_ByID(iPayID) & ")"
        If bFrom Then
            PAY_ID_FROM = iPayID
            lblFrom.Text = "Iz načina plaćanja: " & sText
        Else
            PAY_ID_TO = iPayID
            lblTo.Text = "U način plaćanja: " & sText
        End If
    End Sub

    ''' <summary>
    ''' Both procedures get the date range and the source ID. For a change, the target ID is added
    ''' and the single value the procedure returns is passed back, which the caller reads as the
    ''' count of moved bills. Otherwise the rows are loaded into a DataTable. The connection is
    ''' opened only for ExecuteScalar, since SqlDataAdapter.Fill opens and closes a closed
    ''' connection itself.
    ''' </summary>
    Private Function RunProc(ByVal sProc As String, ByVal oFilter As BASE_FILTER, ByVal bChange As Boolean) As Object
        Using conn As New SqlClient.SqlConnection(G_ConString)
            Dim cmd As New SqlClient.SqlCommand(sProc, conn) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@DATE_START", oFilter.DateFrom)
            cmd.Parameters.AddWithValue("@DATE_END", oFilter.DateTo)
            cmd.Parameters.AddWithValue("@PAY_ID", PAY_ID_FROM)
            If bChange Then
                cmd.Parameters.AddWithValue("@PAY_ID_NEW", PAY_ID_TO)
                conn.Open()
                Return cmd.ExecuteScalar()
            End If
            Dim dt As New DataTable
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function

    Public Sub btnFind_Click(sender As Object, e As EventArgs)
        Try
            ' A preview needs only the source type; the target may still be unset.
            If PAY_ID_FROM <= 0 Then
                MessageBox.Show("Odaberite način plaćanja koji se mijenja!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim oFilter As BASE_FILTER = DateFilter()
            ' When DateFilter gives Nothing, no query is run.
            If oFilter Is Nothing Then Exit Sub
            ShowResult(CType(RunProc("ADMIN_BILLS_GetByPayType", oFilter, False), DataTable))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Moves the bills; returns how many were changed (-1 when refused).</summary>
    Public Function ChangePayType() As Integer
        ' Refusals come in this order, each returning -1 after a message: a type missing, both
        ' types the same, different fiscal marks (for example card to cash), and no date filter.
        ' Only after all these pass is the procedure run.
        If PAY_ID_FROM <= 0 Or PAY_ID_TO <= 0 Then
            MessageBox.Show("Odaberite oba načina plaćanja!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return -1
        End If
        If PAY_ID_FROM = PAY_ID_TO Then
            MessageBox.Show("Načini plaćanja su isti!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return -1
        End If
        If GetPaymentType_PTF_OZNAKA_ByID(PAY_ID_FROM) <> GetPaymentType_PTF_OZNAKA_ByID(PAY_ID_TO) Then
            MessageBox.Show("Načini plaćanja nisu iste fiskalne vrste (npr. kartica - gotovina); promjena nije dozvoljena!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End If
        Dim oFilter As BASE_FILTER = DateFilter()
        If oFilter Is Nothing Then Return -1
        Dim iCount As Integer
        Try
            ' A database error is shown as a warning and becomes -1, so btnChange_Click shows no
            ' count and leaves IsChanged unset.
            iCount = CInt(RunProc("ADMIN_BILLS_ChangePayType", oFilter, True))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try
        ' The preview query runs again with the same filter and source ID, so the grid reflects
        ' the source type's bills after the move.
        ShowResult(CType(RunProc("ADMIN_BILLS_GetByPayType", oFilter, False), DataTable))
        Return iCount
    End Function

    Private Sub btnChange_Click(sender As Object, e As EventArgs)
        Try
            If MessageBox.Show("Promijeniti način plaćanja na računima razdoblja?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim iCount As Integer = ChangePayType()
            ' -1 means refused or failed. A result of 0 is a run that matched no bills and still
            ' marks the screen as changed.
            If iCount >= 0 Then
                IsChanged = True
                MessageBox.Show("Promijenjeno računa: " & iCount, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class

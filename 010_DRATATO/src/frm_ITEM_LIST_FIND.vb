''' <summary>
''' A list filled on demand: the typed text is searched in the source of the list type, in the
''' database of sConnectionString (empty: this database; for 15 the collections database EXTERN_CASE_BLUE, where the
''' bill's case import reads the case's lines; for 29 the other PRODUX's database EXTERN_PRODUX, where the bill's offer
''' import reads the offer). 15 cases (predmeti), 29 and 57 offers,
''' 59 prescriptions. OK hands back the chosen row: CHOSED_ID its first column, CHOSED_NAME its second.
''' A search shorter than two characters is refused.
''' </summary>
Public Class frm_ITEM_LIST_FIND

    Public CHOSED_ID As Integer = 0
    Public CHOSED_NAME As String = ""
    Private m_ListaTip As Integer
    Private m_ConString As String
    Private m_dtResult As DataTable

    Public Sub New(ByVal IsChoseForm As Boolean, ByVal iListaTip As Integer, ByVal bShowAdministration As Boolean,
                   ByVal iWidth As Integer, ByVal iListaOptions As Integer, ByVal sConnectionString As String)
        InitializeComponent()
        m_ListaTip = iListaTip
        m_ConString = If(String.IsNullOrEmpty(sConnectionString), If(iListaTip = 15, G_Postavke_LOCAL.EXTERN_CASE_BLUE, If(iListaTip = 29, G_Postavke_LOCAL.EXTERN_PRODUX, G_ConString)), sConnectionString)
        btnChose.Visible = IsChoseForm
        Me.Width = Math.Max(iWidth, 450)
    End Sub

    ''' <summary>The procedure that searches the list type's source for @FIND_STRING.</summary>
    Private Function ProcedureName() As String
        Select Case m_ListaTip
            Case 15 : Return "EXPORT_TO_PRODUX_GET_PREDMETY_BY_FILTER"
            Case 29, 57 : Return "ITEM_LIST_FIND_OFFERS"
            Case 59 : Return "ITEM_LIST_FIND_RECEPTI"
        End Select
        Throw New Exception("Nepodržana lista: " & m_ListaTip.ToString)
    End Function

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        If txtFind.Text.Trim.Length < 2 Then
            MessageBox.Show("Upišite barem dva znaka za traženje!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ActiveControl = txtFind
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim oDB As New DAL_Common(m_ConString)
            oDB.Command = Nothing
            oDB.SQL = ProcedureName()
            oDB.InitializeCommand()
            oDB.AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, txtFind.Text.Trim)
            m_dtResult = New DataTable
            oDB.FillDataTable(m_dtResult)
            grdItems.DataSource = m_dtResult
            grdItems.Text = "Broj stavki u listi: " & m_dtResult.Rows.Count.ToString
            If m_dtResult.Rows.Count > 0 Then Me.ActiveControl = grdItems
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        If grdItems.ActiveRow Is Nothing OrElse m_dtResult Is Nothing OrElse m_dtResult.Columns.Count < 2 Then
            MessageBox.Show("Odaberite stavku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, m_dtResult.Columns(0).ColumnName))
        CHOSED_NAME = CStr(GetValue(grdItems.ActiveRow, m_dtResult.Columns(1).ColumnName))
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If btnChose.Visible Then btnChose_Click(Nothing, Nothing)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter AndAlso Me.ActiveControl Is txtFind Then
            btnFind_Click(Nothing, Nothing)
            e.Handled = True
        End If
    End Sub

End Class

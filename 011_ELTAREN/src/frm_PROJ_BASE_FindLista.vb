''' <summary>
''' A project list (frm_PROJ_BASE_Lista) with a text filter over the rows read (m_dvImput, the columns a
''' list names in FindFilter) and the totals of the rows shown (TotalText) beside it.
''' </summary>
Public Class frm_PROJ_BASE_FindLista

    Protected m_dvImput As DataView

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The DataView RowFilter that matches the (escaped) text sought.</summary>
    Protected Overridable Function FindFilter(ByVal sFind As String) As String
        Return ""
    End Function

    ''' <summary>The totals line of the rows shown.</summary>
    Protected Overridable Function TotalText() As String
        Return ""
    End Function

    Protected Sub SetView(ByVal dtData As DataTable)
        m_dvImput = New DataView(dtData)
        grdItems.DataSource = m_dvImput
        SetFilter()
    End Sub

    Protected Overridable Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dvImput.RowFilter = If(sFind = "", "", FindFilter(sFind))
        lblTotal.Text = TotalText()
    End Sub

    ''' <summary>The sum of a column over the rows shown (empty cells count 0).</summary>
    Protected Function SumOf(ByVal sColumn As String) As Double
        Dim dSum As Double
        For Each oRow As DataRowView In m_dvImput
            dSum += CDbl(If(IsDBNull(oRow(sColumn)), 0, oRow(sColumn)))
        Next
        Return dSum
    End Function

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

End Class

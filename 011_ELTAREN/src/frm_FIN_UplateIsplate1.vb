''' <summary>
''' Payments in and out (FIN_TRANSACTIONS_Get_By_Filter on the caller's filter plus period, search text and direction:
''' all / payments in / payments out) with the total; a double click opens the transaction (ShowTransactionDetail), or
''' in a choose form (bIsChoseForm) returns it in CHOSED_ID with OK. bLoadOnOpen runs the search when the window opens.
''' </summary>
Public Class frm_FIN_UplateIsplate1
    Inherits frm_FIN_LISTA_BASE

    Friend WithEvents cmbUplata As New System.Windows.Forms.ComboBox With {.Name = "cmbUplata", .Location = New System.Drawing.Point(690, 32), .Size = New System.Drawing.Size(90, 21), .DropDownStyle = ComboBoxStyle.DropDownList}

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bIsChoseForm As Boolean, ByVal bLoadOnOpen As Boolean)
        MyBase.New()
        Me.Text = "Uplate / isplate"
        btnPrint.Visible = False
        pan1.Controls.Add(cmbUplata)
        cmbUplata.Items.AddRange(New Object() {"Sve", "Uplate", "Isplate"})
        cmbUplata.SelectedIndex = If(oFilter.UPLATA_INDEX >= 0 And oFilter.UPLATA_INDEX <= 2, oFilter.UPLATA_INDEX, 0)
        SetFilter(oFilter, bIsChoseForm, bLoadOnOpen)
    End Sub

    Protected Overrides Function LoadList() As DataTable
        m_Filter.IS_UPLATA = True
        m_Filter.UPLATA_INDEX = cmbUplata.SelectedIndex
        Return New DAL_DB_FINANCE(G_ConString).TRANSACTIONS_Get_By_Filter(m_Filter)
    End Function

    Protected Overrides Function TotalText() As String
        Return "Transakcija: " & m_dtResult.Rows.Count & "   ukupno: " & DoubleToString(SumColumn("TR_IZNOS"))
    End Function

    Protected Overrides Function IdColumn() As String
        Return "TR_ID"
    End Function

    Protected Overrides Function OpenDetail(ByVal iID As Integer) As Boolean
        Return ShowTransactionDetail(iID)
    End Function

End Class

''' <summary>
''' Incoming bills list (FIN_ULAZNIRACUN_Get_By_Filter on the caller's filter plus period and search text): opens a bill
''' (ShowUlazniRacunDetail), makes a new one (frm_FIN_UlazniRacun), previews the list (FIN_ISPIS_UlazniRacuniLista).
''' As a choose form (bIsChoseForm) a double click returns the bill in CHOSED_ID with OK.
''' </summary>
Public Class frm_FIN_UlazniRacunAdministration
    Inherits frm_FIN_LISTA_BASE

    Friend WithEvents btnNew As New Infragistics.Win.Misc.UltraButton With {.Name = "btnNew", .Text = "Novi", .Location = New System.Drawing.Point(316, 8), .Size = New System.Drawing.Size(96, 28)}

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bIsChoseForm As Boolean)
        MyBase.New()
        Me.Text = "Ulazni računi"
        pan2.Controls.Add(btnNew)
        SetFilter(oFilter, bIsChoseForm, True)
    End Sub

    Protected Overrides Function LoadList() As DataTable
        Return New DAL_DB_FINANCE(G_ConString).ULAZNIRACUN_Get_By_Filter(m_Filter)
    End Function

    Protected Overrides Function TotalText() As String
        Return "Računa: " & m_dtResult.Rows.Count & "   ukupno: " & DoubleToString(SumColumn("UR_TOTAL_MPC"))
    End Function

    Protected Overrides Function IdColumn() As String
        Return "UR_ID"
    End Function

    Protected Overrides Function OpenDetail(ByVal iID As Integer) As Boolean
        Return ShowUlazniRacunDetail(iID)
    End Function

    Protected Overrides Function PrintList(ByVal frmRep As frm_Report) As Boolean
        Return frmRep.FIN_ISPIS_UlazniRacuniLista(frmRep.rptViewer.LocalReport, m_dtResult, lblFilter.Text)
    End Function

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            Dim F As New frm_FIN_UlazniRacun
            F.SetMode(3)
            F.ShowDialog()
            If F.ISChanged Then
                btnFind_Click(Nothing, Nothing)
                GridRowSelect(grdItems, F.m_Bill.ID, "UR_ID")
            End If
            F.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

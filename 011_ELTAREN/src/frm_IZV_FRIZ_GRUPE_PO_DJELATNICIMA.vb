''' <summary>
''' Salon (frizerski) recapitulation: sales by article group per employee for a period
''' (SRV_SERVISNI_NALOZI_ARTGROUP_BY_KORISNIK, filter ID 1), or by main article group with cbMainGroup ticked
''' (SRV_SERVISNI_NALOZI_ART_MAIN_GROUP_BY_KORISNIK, filter ID 0).
''' </summary>
Public Class frm_IZV_FRIZ_GRUPE_PO_DJELATNICIMA
    Inherits frm_IZV_BASE_REPORT

    Private cbMainGroup As New CheckBox With {.Name = "cbMainGroup", .Text = "Po glavnim grupama artikala", .Location = New Point(8, 68), .Size = New Size(300, 24)}

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        USE_POSLOVNI_PROSTOR = True
        lblTitle.Text = "Rekapitulacija grupa artikala po djelatnicima"
        pan1.Controls.Add(cbMainGroup)
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.ID = If(cbMainGroup.Checked, 0, 1)
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_SERVIS(G_ConString).SRV_SERVISNI_NALOZI_ARTGROUP_BY_KORISNIK(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"KOLICINA", "IZNOS"}
    End Function

End Class

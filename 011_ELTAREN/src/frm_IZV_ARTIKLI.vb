''' <summary>
''' Articles with their prices (price list); the text filter matches code, name or bar code
''' (procedure FIN_ARTIKLI_GetAll). Prints as the price list (FIN_ISPIS_Cjenik).
''' </summary>
Public Class frm_IZV_ARTIKLI
    Inherits frm_IZV_BASE_REPORT

    ''' <summary>
    ''' Price list report: no period filter, text search turned on.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        MyBase.New(oFilter, bSelectMode, bMultiSelect)
        lblTitle.Text = "Artikli - cjenik"
        USE_DATE = False
        USE_FIND = True
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            ' Reads the DAL directly instead of going through frm_BASE_DB_Get. On failure the
            ' message goes to sError and Nothing tells RunFind that the search failed.
            Return New DAL_DB_FINANCE(G_ConString).FIN_ARTIKLI_GetAll()
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function PrepareResult(ByVal dtResult As DataTable) As DataTable
        If m_Filter.FindString = "" Then Return dtResult
        ' Escapes the text for a DataView row filter: a quote is doubled, and [, * and % are put
        ' in brackets so they match literally. For example, 50% becomes 50[%].
        Dim sFind As String = m_Filter.FindString.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        ' Matches name, code or bar code anywhere in the text. The view is sorted by ART_NAZIV, so
        ' ToTable returns only the matching rows, in name order.
        Dim dv As New DataView(dtResult, "ART_NAZIV LIKE '%" & sFind & "%' OR ART_SIFRA LIKE '%" & sFind & "%' OR ART_BAR_KOD LIKE '%" & sFind & "%'", "ART_NAZIV", DataViewRowState.CurrentRows)
        Return dv.ToTable
    End Function

    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        ' Uses the price list layout instead of the plain list.
        Return frm.FIN_ISPIS_Cjenik(frm.rptViewer.LocalReport, m_dvResult)
    End Function

End Class

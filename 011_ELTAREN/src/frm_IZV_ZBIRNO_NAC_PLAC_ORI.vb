''' <summary>
''' Bills of the period summed per payment type, or per day and payment type
''' (procedures IZV_ZBIRNO_NACINIPLACANJA / IZV_ZBIRNO_NACINIPLACANJA_PO_DANIMA).
''' </summary>
Public Class frm_IZV_ZBIRNO_NAC_PLAC_ORI
    Inherits frm_IZV_BASE_REPORT

    ''' <summary>
    ''' Fixed in the constructor. It picks the title, the action index and the last argument of the
    ''' print call, so one class serves both the plain and the per-day variant.
    ''' </summary>
    Private m_GROUP_BY_DAY As Boolean

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal bGroupByDay As Boolean)
        MyBase.New(oFilter, bSelectMode)
        m_GROUP_BY_DAY = bGroupByDay
        ' True gives the title ending in "po danima", and False gives the shorter one.
        lblTitle.Text = If(bGroupByDay, "Računi po načinima plaćanja po danima", "Računi po načinima plaćanja")
        USE_POSLOVNI_PROSTOR = True
        USE_PAYMENT_TYPE = True
        USE_COMPANY = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        ' True selects the per-day constant, False the plain one.
        Return If(m_GROUP_BY_DAY, BW.IZV_ZBIRNO_NACINI_PLACANJA_PO_DANIMA, BW.IZV_ZBIRNO_NACINI_PLACANJA)
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"BROJ_RACUNA", "OSNOVICA", "PDV", "IZNOS"}
    End Function

    ''' <summary>
    ''' m_GROUP_BY_DAY is passed as the last argument. It is the same flag that chose the title and
    ''' the action index.
    ''' </summary>
    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Return frm.FIN_ISPIS_ZbirnoNacinPlacanja(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text, m_GROUP_BY_DAY)
    End Function

End Class

''' <summary>
''' Bills of the period summed per user who made them (procedure IZV_ZBIRNO_KORISNIK).
''' </summary>
Public Class frm_IZV_ZBIRNO_KORISNICI
    Inherits frm_IZV_BASE_REPORT

    ''' <summary>
    ''' The title and both flags are assigned only after MyBase.New returns, because the base
    ''' constructor runs first.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Računi zbirno po korisnicima"
        USE_POSLOVNI_PROSTOR = True
        USE_COMPANY = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        ' Returns the BW constant rather than a literal number.
        Return BW.IZV_ZBIRNO_KORISNICIMA
    End Function

    ''' <summary>
    ''' BROJ_RACUNA stands where the article-group form has KOLICINA. The other three keys are the
    ''' same.
    ''' </summary>
    Protected Overrides Function TotalColumns() As String()
        Return New String() {"BROJ_RACUNA", "OSNOVICA", "PDV", "IZNOS"}
    End Function

    ''' <summary>
    ''' The report gets m_dtResult and lblResult's current text, and its Boolean result is passed
    ''' straight back.
    ''' </summary>
    Protected Overrides Function FillReport(ByVal frm As frm_Report) As Boolean
        Return frm.FIN_ISPIS_ZbirnoKorisnik(frm.rptViewer.LocalReport, m_dtResult, lblResult.Text)
    End Function

End Class

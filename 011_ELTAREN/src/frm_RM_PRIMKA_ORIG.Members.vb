Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global

''' <summary>
''' Articles created from import rows that name an article the catalogue lacks (bwWORK's file formats),
''' in the style of CreateNewArticle_SAP: default tax, unit KOM unless the row gives one, active goods.
''' Each returns the new ArticleID (0 when the insert fails).
''' </summary>
Partial Public Class frm_RM_PRIMKA_ORIG

    ''' <summary>Format with named columns SIFRA, NAZIV, NAB_CIJENA, MPC (and JED_MJERA / BAR_KOD when present).</summary>
    Function CreateNewArticle(oROW As DataRow) As Integer
        Dim nArticle As New FIN_Artical
        Try
            nArticle.SIFRA = GetStringValue(oROW, "SIFRA")
            nArticle.NAZIV = GetStringValue(oROW, "NAZIV")
            nArticle.SIFRA_DOBAVLJACA = nArticle.SIFRA
            If oROW.Table.Columns.Contains("BAR_KOD") Then nArticle.BAR_KOD = GetStringValue(oROW, "BAR_KOD")
            nArticle.MJERA = If(oROW.Table.Columns.Contains("JED_MJERA") AndAlso GetStringValue(oROW, "JED_MJERA") <> "", GetStringValue(oROW, "JED_MJERA"), "KOM")
            nArticle.TAXES_ID = G_Postavke_DB.DEFAULT_TAX_ID
            nArticle.TAX_value = GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID)
            nArticle.PRICE_NABAVA = CDbl(GetValue(oROW, "NAB_CIJENA"))
            nArticle.MPC = CDbl(GetValue(oROW, "MPC"))
            ' Net price strips the default tax from the retail price.
            nArticle.PRICE = nArticle.MPC / (1 + nArticle.TAX_value / 100)
            nArticle.ART_PAKIRANJE = 1
            nArticle.IS_ROBA = True
            nArticle.ISACTIVE = True
            nArticle.Insert()
            Return nArticle.ArticleID
        Catch ex As Exception
            Return nArticle.ArticleID
        End Try
    End Function

    ''' <summary>
    ''' Format read by position (as bwWORK reads it): 9 name, 11 code, 25 line total with tax / 28 unit
    ''' price without tax. The retail price is left 0 for the user to set.
    ''' </summary>
    Function CreateNewArticle_4D_WAND(oROW As DataRow) As Integer
        Dim nArticle As New FIN_Artical
        Try
            nArticle.NAZIV = CStr(oROW(9)).Trim
            nArticle.SIFRA = CStr(oROW(11)).Trim
            nArticle.SIFRA_DOBAVLJACA = nArticle.SIFRA
            nArticle.MJERA = "KOM"
            nArticle.TAXES_ID = G_Postavke_DB.DEFAULT_TAX_ID
            nArticle.TAX_value = GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID)
            If oROW.Table.Columns.Count > 28 AndAlso CStr(oROW(28)).Trim <> "" Then
                nArticle.PRICE_NABAVA = Convert.ToDouble(Decimal.Parse(CStr(oROW(28)).Trim, nfi))
            End If
            nArticle.ART_PAKIRANJE = 1
            nArticle.IS_ROBA = True
            nArticle.ISACTIVE = True
            nArticle.Insert()
            Return nArticle.ArticleID
        Catch ex As Exception
            Return nArticle.ArticleID
        End Try
    End Function

End Class

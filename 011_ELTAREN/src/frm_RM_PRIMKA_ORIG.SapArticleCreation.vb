Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    Function CreateNewArticle_SAP(oROW As DataRow) As Integer
        Dim nArticle As New FIN_Artical
        Dim DB_FinanceDAL As New DAL_DB_FINANCE(G_ConString)
        Dim oBase As New DRATATO.DAL_DB_BASE_MODUL(G_ConString)
        Try

            nArticle.NAZIV = GetValue(oROW, "ARTICAL")
            If GetStringValue(oROW, "SIZE").Trim() = "" Then
                nArticle.SIFRA = GetValue(oROW, "CODE")
            Else
                ' The trimmed size becomes part of the stock code, e.g. CODE "A1" with SIZE "XL"
                ' gives "A1-XL", the code the import looks the article up by.
                nArticle.SIFRA = GetValue(oROW, "CODE") + "-" + GetStringValue(oROW, "SIZE").Trim()
            End If
            ' The supplier code keeps the bare CODE, without the size.
            nArticle.SIFRA_DOBAVLJACA = GetValue(oROW, "CODE")
            nArticle.BAR_KOD = GetValue(oROW, "EAN")
            nArticle.TAXES_ID = G_Postavke_DB.DEFAULT_TAX_ID
            nArticle.TAX_value = GetTaxValueByID(G_Postavke_DB.DEFAULT_TAX_ID)
            nArticle.MJERA = "KOM"
            If G_Postavke_DB.FIN_IS_IN_PDV Then
                nArticle.PRICE_NABAVA = CDec(Decimal.Parse(GetValue(oROW, "NC"), nfi))
            Else
                nArticle.PRICE_NABAVA = CDec(Decimal.Parse(GetValue(oROW, "NC"), nfi))
            End If
            If nArticle.ART_PAKIRANJE = 0 Then nArticle.ART_PAKIRANJE = 1
            nArticle.GROUP_ID = DB_FinanceDAL.ARTIKALGRUPE_GetByName(GetValue(oROW, "GRUPA"))
            nArticle.IS_ROBA = True
            nArticle.MPC = CDec(Decimal.Parse(GetValue(oROW, "MPC"), nfi))
            ' Net price strips the default tax from the retail price, e.g. MPC 125 at 25% tax
            ' gives 125 / 1.25 = 100.
            nArticle.PRICE = nArticle.MPC / (1 + nArticle.TAX_value / 100)

            nArticle.ISACTIVE = True
            nArticle.Insert()

            Return nArticle.ArticleID
        Catch ex As Exception
            ' Any failure, including a parse error, is passed on to the caller.
            Throw
        End Try
    End Function


End Class

' Adds articles to an offer as line items, either straight into the form's backing data table or
' through the items grid. AddArticleToGrid builds a complete row from a loaded FIN_Artical and
' works out retail price, discounted prices and line total itself. AddArticle runs when the
' article list form raises ArticleChosed. It adds a grid row, hands the filling to SetRow, then
' recalculates and commits the grid. On any failure, both paths remove the half-built row and show
' the exception message.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports BarcodeControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports IzracunKamata.Calculator
Imports DRATATO.Components

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOffer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListaSkladista As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSkladiste As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblServisniNalog As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblProdajniNalog As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRacun As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateValidity As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateOffer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRESERVED As Label
    Friend WithEvents dtOfferValidity As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnPP2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panPP As Panel
    Friend WithEvents lblPP As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btnRUC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintPreviewEUR_ENG As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_DOC_MV_Type As Label
    Friend WithEvents lblStavka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListDescriptions As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblUpit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Label
    Friend WithEvents btnAutoImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnSNList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnProject As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListUpiti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtNapomena As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtNapomena_INTERNA As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnInfo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan6 As Panel
    Friend WithEvents pan5 As Panel
    Friend WithEvents btnListPrevoditelji As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

    ''' <summary>
    ''' Held WithEvents so that its ArticleChosed event reaches AddArticle with the chosen article
    ''' ID and quantity.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList


    ''' <summary>
    ''' sOpis, dVPC and dDISCOUNT override the article's own description, price and discount; their
    ''' defaults of empty and zero keep the article's values. The row is added to m_dtDataSource
    ''' before it is filled, so the catch block has to remove it on failure.
    ''' </summary>
    Public Sub AddArticleToGrid(ByVal iID As Integer,
                               ByVal dCount As Double,
                               Optional sOpis As String = "",
                               Optional dVPC As Double = 0,
                               Optional dDISCOUNT As Double = 0)
        Dim row As System.Data.DataRow = Nothing
        Try
            Dim oArticle As New FIN_Artical(iID)

            ' Overriding the wholesale price also rebuilds the retail price: VAT and PNP are
            ' applied as percentages, the return fee is added, and the result is rounded to 2
            ' places. For example, 100 with 25% VAT, 0% PNP and a 0.50 fee gives 100*1.25+0.50 =
            ' 125.50.
            If dVPC > 0 Then
                oArticle.PRICE = dVPC
                oArticle.MPC = CDbl(mod_Functions.RoundDecimal(dVPC * (1.0 + (oArticle.TAX_value / 100) + (oArticle.TAX_PNP_VALUE / 100)) + oArticle.POVRATNA_NAKNADA, 2))
            End If

            row = m_dtDataSource.Rows.Add()
            row("ID") = 0
            row("NAZIV") = oArticle.NAZIV
            ' Description precedence is explicit sOpis first, then the article's OPIS, then its
            ' name when OPIS is blank after trimming.
            If sOpis = "" Then
                If oArticle.OPIS.Trim = "" Then
                    row("OPIS") = oArticle.NAZIV
                Else
                    row("OPIS") = oArticle.OPIS
                End If
            Else
                row("OPIS") = sOpis
            End If
            row("ARTIKAL_ID") = oArticle.ArticleID
            row("CODE") = oArticle.SIFRA
            row("KPD") = oArticle.ART_SIFRA_KPD
            row("QUANTITY") = dCount
            row("RABAT") = dDISCOUNT
            row("JED_MJERE") = oArticle.MJERA
            row("PRICE") = oArticle.PRICE
            row("ART_PN") = oArticle.POVRATNA_NAKNADA
            row("PDV") = oArticle.TAX_value
            row("PNP") = oArticle.TAX_PNP_VALUE
            row("PDV_ID") = oArticle.TAXES_ID
            row("DESCRIPTION_ADDITIONAL") = ""
            row("DELETED") = False
            row("DELETE") = "BRIŠI"
            row("MPC") = oArticle.MPC
            ' RABAT is a percentage taken off both prices. For example, 10% turns an MPC of 125.50
            ' into 112.95 and a PRICE of 100 into 90.
            row("MPC_RABAT") = oArticle.MPC - ((oArticle.MPC * row("RABAT")) / 100)
            row("PRICE_RABAT") = oArticle.PRICE - ((oArticle.PRICE * row("RABAT")) / 100)
            ' The line total uses the discounted wholesale price, not the retail one, so 90 times
            ' a quantity of 3 gives 270.00.
            row("TOTAL") = mod_Functions.RoundDecimal(CDbl(row("PRICE_RABAT") * row("QUANTITY")), 2)
            row("IS_USLUGA") = oArticle.IS_USLUGA
            row("ART_BAR_KOD") = oArticle.BAR_KOD

            ' Only margin-taxed articles carry their purchase price into the row; all others get 0
            ' and HAVE_PP_MARZA False.
            If oArticle.TAX_IS_PP_MARZA Then
                row("PP_MARZA_NABAVNA_CIJENA") = oArticle.PRICE_NABAVA   ' EVIDENTIRANO U PRIMCI
                row("HAVE_PP_MARZA") = True
            Else
                row("PP_MARZA_NABAVNA_CIJENA") = 0
                row("HAVE_PP_MARZA") = False
            End If

            ' HAVE_PP is only ever set True here; for articles without a positive PP amount, the
            ' column keeps the value the new row started with.
            If oArticle.PP_IZNOS > 0 Then
                row("HAVE_PP") = True
            End If


        Catch ex As Exception
            ' A failed add removes the partly filled row, so no incomplete line stays in the
            ' table.
            If row IsNot Nothing Then m_dtDataSource.Rows.Remove(row)
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike AddArticleToGrid, this fills the row through SetRow and passes no description, price
    ''' or discount override.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Dim row As UltraGridRow = Nothing
        Try


            grdStavke.PerformAction(CType(20, UltraGridAction))

            Dim oArticle As New FIN_Artical(iID)
            ' The row is created in the grid's top-level band and must exist before SetRow fills
            ' it.
            row = grdStavke.DisplayLayout.Bands(0).AddNew()

            SetRow(row, oArticle, Nothing, dCount, False, False, False)

            grdStavke.Rows.AddRowModifiedByUser = True

            ' Runs after SetRow so that the recalculated figures include the new line.
            Me.Recalculate()


            grdStavke.Focus()

            ' Commits the grid's pending edits to its data source after the row is filled and
            ' totals are updated.
            grdStavke.UpdateData()
        Catch ex As Exception
            ' Delete(False) removes the new row without prompting the user, which undoes the
            ' partial add.
            If row IsNot Nothing Then row.Delete(False)
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

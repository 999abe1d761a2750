' Collects label rows into m_dt, one row per article, and prints them through frm_Report. Rows
' come either from LoadKalkulacija, which reads a document's items and skips deleted ones, or from
' the article picker. In both cases AddArticle fills a row from FIN_Artical. The grid is bound
' directly to m_dt, so additions and removals show at once, and btnPrint sends that same table to
' PrintRows. Formats and PrintRows are both overridable and linked by the combo index, so a
' subclass must keep their order in step.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Shelf labels of articles (dsEtikete.dtETIKETE rows) printed through frm_Report in the chosen layout. The
''' articles come from a goods receipt's calculation (LoadKalkulacija: all its items or the chosen ones) or are
''' added one by one. frm_MP_DEKLARACIJA prints the same rows as product declarations.
''' </summary>
Public Class frm_MP_ETIKETA

    ''' <summary>
    ''' Shared by the grid, AddArticle and printing; Protected so subclasses can read it.
    ''' </summary>
    Protected m_dt As New dsEtikete.dtETIKETEDataTable

    Public Sub New()
        InitializeComponent()
        cmbFormat.DropDownStyle = ComboBoxStyle.DropDownList
        ' Formats is a virtual call from the base constructor, so an override runs before the
        ' subclass constructor body and must not depend on subclass fields.
        cmbFormat.Items.AddRange(Formats())
        ' Assumes Formats returns at least one entry.
        cmbFormat.SelectedIndex = 0
        grdItems.DataSource = m_dt
    End Sub

    ''' <summary>The layouts offered, in the order PrintRows reads cmbFormat.SelectedIndex.</summary>
    Protected Overridable Function Formats() As Object()
        Return New Object() {"4 x 10", "4 x 10 (kalkulacija)", "5 x 13", "5 x 13 s barkodom", "Korisnički predložak"}
    End Function

    Protected Overridable Sub PrintRows(ByVal frm As frm_Report, ByVal dt As DataTable, ByVal iFormat As Integer)
        Select Case iFormat
            ' Index 1 passes True and index 0 False; in the next case index 2 passes True and
            ' index 3 False. Index 4 and anything higher use the user template.
            Case 0, 1 : frm.Print_ETIKETE_4_10(frm.rptViewer.LocalReport, dt, iFormat = 1)
            Case 2, 3 : frm.Print_ETIKETE_5_13(frm.rptViewer.LocalReport, dt, iFormat = 2)
            Case Else : frm.Print_ETIKETE_USER_TEMPLATE(frm.rptViewer.LocalReport, dt)
        End Select
    End Sub

    ''' <summary>Rows of a receipt's items: bSelected with dtSelected (chosen rows of its items), else all of them.</summary>
    Public Sub LoadKalkulacija(ByVal oDoc As RM_Document, ByVal bSelected As Boolean, ByVal dtSelected As DataTable)
        Try
            lblDoc.Text = oDoc.DOC_ZAGLAVLJE_LABEL
            ' dtSelected is used only when bSelected is set and it is not Nothing; otherwise every
            ' item of the document is read.
            Dim dt As DataTable = If(bSelected AndAlso dtSelected IsNot Nothing, dtSelected, oDoc.dtStavke)
            For Each r As DataRow In dt.Rows
                ' A missing DELETED column or a DBNull value counts as not deleted.
                If dt.Columns.Contains("DELETED") AndAlso Not IsDBNull(r("DELETED")) AndAlso CBool(r("DELETED")) Then Continue For
                ' -1 tells AddArticle to use the article's own MPC; a price read from the document
                ' is kept even when it is 0, since AddArticle tests >= 0.
                Dim dMPC As Double = -1
                If dt.Columns.Contains("SDS_PRICE_JED_PRODAJNI_MPC") Then dMPC = CDbl(GetValue(r, "SDS_PRICE_JED_PRODAJNI_MPC"))
                AddArticle(CInt(GetValue(r, "SDS_ART_ID")), dMPC, oDoc.DOC_ZAGLAVLJE_LABEL)
            Next
        Catch ex As Exception
            ' An exception ends the loop, but rows added before it stay in m_dt.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub AddArticle(ByVal iArtID As Integer, ByVal dMPC As Double, ByVal sDoc As String)
        ' Non-positive IDs are ignored without a message.
        If iArtID <= 0 Then Exit Sub
        ' There is no duplicate check: adding the same article twice gives two rows and so two
        ' labels.
        Dim a As New FIN_Artical(iArtID)
        Dim r As dsEtikete.dtETIKETERow = m_dt.NewdtETIKETERow
        r.ARTIKAL_ID = a.ArticleID.ToString
        r.ARTIKAL_NAZIV = a.NAZIV
        r.ARTIKAL_NAZIV_LONG = a.NAZIV
        r.ARTIKAL_SIFRA = a.SIFRA
        r.ARTIKAL_OPIS = a.OPIS
        r.ARTIKAL_JM = a.MJERA
        r.ARTIKAL_BARCODE = a.BAR_KOD
        r.BARCODE_TXT = a.BAR_KOD
        r.ARTIKAL_SIFRA_DOBAVLJACA = a.SIFRA_DOBAVLJACA
        r.ART_SASTAV = a.ART_SASTAV
        r.ART_TEH_DESC = a.ART_DESC
        r.PROIZVODJAC = a.PROIZVODJAC
        r.UVOZNIK = a.UVOZNIK
        r.ZEMLJA_PORIJEKLA = a.DRZAVA_PORJEKLA
        ' Prices are stored as text grouped with two decimals, for example 1234.5 becomes
        ' "1,234.50" under a comma-grouping culture.
        r.VPC = a.PRICE.ToString("#,##0.00")
        ' For example, dMPC 12.5 gives "12.50", while dMPC -1 falls back to a.MPC.
        r.MPC = If(dMPC >= 0, dMPC, a.MPC).ToString("#,##0.00")
        r.ART_FIRST_MPC = a.ART_FIRST_MPC.ToString("#,##0.00")
        r.ART_PAKIRANJE = a.ART_PAKIRANJE.ToString
        r.DOC = sDoc
        m_dt.AdddtETIKETERow(r)
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            For Each c As UltraGridColumn In e.Layout.Bands(0).Columns
                ' Every column is hidden first, so only the five configured below are shown.
                c.Hidden = True
            Next
            GridSettingsColumns(grdItems, "ARTIKAL_SIFRA", "Šifra", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ARTIKAL_NAZIV", "Naziv", 300, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ARTIKAL_JM", "JM", 50, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "MPC", "MPC", 80, 3, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "ARTIKAL_BARCODE", "Barkod", 120, 4, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnArtikl_Click(sender As Object, e As EventArgs) Handles btnArtikl.Click
        Try
            Dim frm As New frm_FIN_ArticleList(True)
            ' Articles added by hand carry no document price (-1) and an empty DOC.
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then AddArticle(frm.CHOSED_ID, -1, "")
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        ' False removes the active row without a confirmation prompt.
        If grdItems.ActiveRow IsNot Nothing Then grdItems.ActiveRow.Delete(False)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' Printing an empty table is refused before any report form is created.
            If m_dt.Rows.Count = 0 Then
                MessageBox.Show("Nema artikala za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_Report
            PrintRows(frm, m_dt, cmbFormat.SelectedIndex)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panTop.BackColor = Var_Color_PanelBackground
        panBottom.BackColor = Var_Color_PanelBackground
    End Sub

End Class

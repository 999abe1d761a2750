' Part of a bill editing form: it adds articles picked in a separate article list window to the
' item grid, confirms closing, and sets up the form's look and starting focus when it loads. When
' an article is chosen, the list window's ArticleChosed event runs AddArticle, which fills a new
' grid row, commits it and recalculates the bill. On load, m_mode decides whether closing asks for
' confirmation and whether the first focus goes to the company list button or into the grid's add
' row. Licence and settings flags decide which buttons are visible and what one button says.
Imports DRATATO

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents panFISK As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblBL_FISK2_ID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBL_FISK2_STATUS As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblZastitniKod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblJIR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtParagon As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPartnerNarudzbaBroj As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbPoslProc As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents stat_PoslovniProces As System.Windows.Forms.Label
    Friend WithEvents lblBL_FISK2_IS_EXEPTION As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtOtpremnica As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtPROJEKT As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtUGOVOR As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btnListPoslovnice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtGLN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label33 As System.Windows.Forms.Label

    ''' <summary>
    ''' Declared WithEvents so that while this field references a list window, that window's
    ''' ArticleChosed event is routed to AddArticle.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

    ''' <summary>
    ''' Builds a FIN_Artical from the chosen id and adds it as a new grid row holding dCount, then
    ''' refreshes the bill totals. Any exception is reported through SHOW_EXCEPTION_MESSAGE, so the
    ''' list window does not receive it.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try

            ' Leaving edit mode first commits any cell the user is still typing in, so that edit
            ' is not lost or mixed into the row added next.
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            Dim ART As New FIN_Artical(iID)
            ' AddNew on band 0 creates the row, and SetRow fills its cells from the article with
            ' the requested count.
            SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, ART, Nothing, dCount, False)
            grdStavke.Rows.AddRowModifiedByUser = True

            ' The new row has to be pushed to the data source before Recalculate_Bill runs, or the
            ' totals would leave it out.
            Call grdStavke.UpdateData()
            Call Recalculate_Bill()
            grdStavke.Focus()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' When m_mode is 2 the form closes without asking. In every other mode, any answer other than
    ''' OK cancels the close, including dismissing the dialog.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode <> 2 Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the form's Load event despite its name: it sets texts, colours and label styles,
    ''' then chooses the starting focus and button visibility.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            LoadStaticStrings()

            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            pan3.BackColor = Var_Color_PanelBackground
            pan4.BackColor = Var_Color_PanelBackground
            pan5.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground

            lbl_RACUN_INFO.Appearance.BackColor = Var_Color_TitleBackground

            lblNetto.BackColor = Var_Color_Mode_ReadOnly
            lblPDV.BackColor = Var_Color_Mode_ReadOnly
            lblTotal.BackColor = Var_Color_Mode_ReadOnly

            SET_GUI_TITLE_MAIN(lblTitle)
            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_TITLE_SMALL(lblTitle4)

            SET_GUI_LABEL_VALUE(lblBL_FISK2_ID, False)
            SET_GUI_LABEL_VALUE(lblBL_FISK2_STATUS, False)
            panFISK.BackColor = Var_Color_PanelBackground

            SET_GUI_LABEL_VALUE(lblZastitniKod, False)
            SET_GUI_LABEL_VALUE(lblJIR, False)

            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_LINK(lblUserFactured, False)
            SET_GUI_LABEL_LINK(lblContact, False)
            SET_GUI_LABEL_LINK(lblRezervacija, False)
            SET_GUI_LABEL_LINK(lblServisniNalog, False)
            SET_GUI_LABEL_LINK(lblSellerOrder, False)
            SET_GUI_LABEL_LINK(lblPonuda, False)
            SET_GUI_LABEL_VALUE(lblProfitniCentar, False)
            SET_GUI_LABEL_LINK(lblOtpremnica, False)
            SET_GUI_LABEL_VALUE(lblPaymentType, False)
            SET_GUI_LABEL_VALUE(lblBROJ_RACUNA, False)
            SET_GUI_LABEL_VALUE(lblBilSpec, False)

            ' Only modes 1 and 3 get a starting focus. A local setting picks either the company
            ' list button or the grid's add row.
            If m_mode = 1 Or m_mode = 3 Then

                If G_Postavke_LOCAL.FIN_FOCUS_ON_COMPANY_LIST Then
                    Me.ActiveControl = btnListComp
                    btnListComp.Focus()
                Else
                    ' BeginInvoke postpones entering edit mode until the Load handler has finished
                    ' and the form can actually be shown. Called directly from Load, the grid
                    ' could not yet take focus.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            End If

            If G_Postavke_LOCAL.FIN_MAXIMIZE_BILL_FORM Then Me.WindowState = FormWindowState.Maximized

            ' Without this registration flag, the two document buttons stay hidden.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                btnSkladisniDokumenti.Visible = False
                btnDostavljenoFacturirano.Visible = False
            End If

            btnPP.Visible = G_Postavke_LOCAL.USE_PP_OPTION
            btnPP2.Visible = G_Postavke_LOCAL.USE_PP_OPTION

            btnPrintPreviewEUR_ENG.Enabled = G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA
            ' The caption follows the base currency. With "HRK" the button reads as an EUR
            ' preview; with any other ISO code it reads as an ENG preview.
            If G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                btnPrintPreviewEUR_ENG.Text = "Pregled dok. - EUR"
            Else
                btnPrintPreviewEUR_ENG.Text = "Pregled dok. - ENG"
            End If

            UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
            UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Puts the cursor into the grid's template add row, in the column the search setting prefers,
    ''' so the user can start typing an item at once.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            grdStavke.Focus()

            ' The configuration is created on first use, because its search index is read just
            ' below.
            If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija()

            ' The bar code column may be absent from the layout, and indexing a missing cell key
            ' would throw. Its presence is therefore checked before that column can be chosen.
            Dim bARt_BAR_KOD_VALID As Boolean = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

            ' Example: with search index 2 and bar codes shown but no ART_BAR_KOD column, both
            ' branches fail and NAZIV is chosen. With index 1 and Show_SIFRA off, NAZIV is chosen
            ' as well.
            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD And bARt_BAR_KOD_VALID Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            ' The chosen cell is activated first, because EnterEditMode works on the active cell.
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ActivateCell, False, False)

            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the tooltip texts, which include the keyboard shortcuts shown to the user, and the A4
    ''' print caption. Failures are reported through SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Sub LoadStaticStrings()
        Try

            ttInfo.SetToolTip(Me.btnArticleList, "Lista artikala (F3)")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(Me.btnEdit, "Izmjena računa (F6)")
            ttInfo.SetToolTip(Me.btnSave, "Spremanje računa (F9 / F5)")
            ttInfo.SetToolTip(Me.btnClose, "Zatvaranje računa (Esc)")
            ttInfo.SetToolTip(Me.btnCancel, "Odustajanje od izmjena (Esc)")
            ttInfo.SetToolTip(Me.btnPP2, "Posebni porez na mot. vozila")
            ttInfo.SetToolTip(Me.btnDiscount, "Popust na sve stavke")

            Me.btnPrint.Text = "Ispis - A4"

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

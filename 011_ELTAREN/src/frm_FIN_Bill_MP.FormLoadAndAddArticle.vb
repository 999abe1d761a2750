' Handles loading, closing and article entry for the bill form's item grid grdStavke. On Load the
' form applies colours, label styles, tooltips and settings-driven button states. In the two
' insert modes it also queues EnterEditModeOnAddRow, which focuses a cell of the grid's template
' add row. AddArticle handles ArticleChosed from the article list form, fills a new row through
' SetRow and recalculates the bill. Closing asks for confirmation unless the form is read-only.
Imports DRATATO
Partial Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so AddArticle handles ArticleChosed only from the instance assigned to
    ''' this field.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

    ''' <summary>
    ''' dMPC defaults to -1, which marks "no value given"; any other value is passed to SetRow along
    ''' with a True flag.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double, Optional ByVal dMPC As Double = -1) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            ' Ends any cell edit still open in the grid before AddNew adds the new row.
            Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)

            Dim m_newARTICAL As FIN_Artical
            ' When this setting is on, the ID of G_MP_SKLADISTE is passed as a second argument;
            ' otherwise only the article ID is passed.
            If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                m_newARTICAL = New FIN_Artical(iID, G_MP_SKLADISTE.ID)
            Else
                m_newARTICAL = New FIN_Artical(iID)
            End If

            ' Example: AddArticle(7, 2) leaves dMPC at -1, so SetRow gets False and -1;
            ' AddArticle(7, 2, 15.5) gives True and 15.5. A caller passing -1 explicitly also
            ' takes the first path.
            If dMPC = -1 Then
                SetRow(Me.grdStavke.DisplayLayout.Bands(0).AddNew(), m_newARTICAL, False, dCount, False, False, -1)
            Else
                SetRow(Me.grdStavke.DisplayLayout.Bands(0).AddNew(), m_newARTICAL, False, dCount, True, False, dMPC)
            End If

            Me.grdStavke.Rows.AddRowModifiedByUser = True
            ' Runs after the row is filled, so the totals include it; an exception above skips it
            ' and goes to SHOW_EXCEPTION_MESSAGE.
            Recalculate_Bill()
            Me.grdStavke.Focus()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' In read-only mode the form closes without asking; otherwise any answer but OK sets
        ' e.Cancel and keeps the form open.
        If m_mode <> DisplayMode.Mode_ReadOnly Then
            If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", _
                                                    MessageBoxButtons.OKCancel, _
                                                    MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If

        End If

    End Sub

    Private Sub uctrlAccount_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        Try

            LoadStaticStrings()

            Me.pan1.BackColor = mod_Global.Var_Color_PanelBackground
            Me.pan2.BackColor = mod_Global.Var_Color_PanelBackground
            Me.pan3.BackColor = mod_Global.Var_Color_PanelBackground
            Me.pan4.BackColor = mod_Global.Var_Color_PanelBackground
            Me.pan5.BackColor = mod_Global.Var_Color_PanelBackground
            Me.BackColor = mod_Global.Var_Color_FormBackground

            Me.lbl_RACUN_INFO.Appearance.BackColor = mod_Global.Var_Color_TitleBackground
            Me.lblBillType.BackColor = mod_Global.Var_Color_TitleBackground
            Me.lblStavka.Appearance.BackColor = mod_Global.Var_Color_TitleBackground

            Me.lblPDV.BackColor = mod_Global.Var_Color_Mode_ReadOnly
            Me.lblTotal.BackColor = mod_Global.Var_Color_Mode_ReadOnly
            Me.lblPP.BackColor = mod_Global.Var_Color_Mode_ReadOnly

            mod_GUI.SET_GUI_TITLE_MAIN(Me.lblTitle)
            mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle1)
            mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle4)

            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblBL_FISK2_ID, False)
            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblBL_FISK2_STATUS, False)

            Me.panFISK.BackColor = mod_Global.Var_Color_PanelBackground

            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblZastitniKod, False)
            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblJIR, False)


            mod_GUI.SET_GUI_LABEL_LINK(Me.lblCompany, False)
            mod_GUI.SET_GUI_LABEL_LINK(Me.lblUserFactured, False)
            mod_GUI.SET_GUI_LABEL_LINK(Me.lblContact, False)
            mod_GUI.SET_GUI_LABEL_LINK(Me.lblMembershipCard, False)
            mod_GUI.SET_GUI_LABEL_LINK(Me.lblServisniNalog, False)
            mod_GUI.SET_GUI_LABEL_LINK(Me.lblSellerOrder, False)
            mod_GUI.SET_GUI_LABEL_LINK(Me.lblPonuda, False)

            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblBROJ_RACUNA, False)
            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblSkladiste, False)
            mod_GUI.SET_GUI_LABEL_LINK(Me.lblRezervacija, False)
            mod_GUI.SET_GUI_LABEL_LINK(Me.lblProfitniCentar, False)


            If G_Postavke_LOCAL.FIN_MAXIMIZE_BILL_FORM = True Then
                Me.WindowState = FormWindowState.Maximized
            End If


            ' BeginInvoke queues the call on the UI message loop, so it runs after Load returns
            ' and the grid can take focus.
            If m_mode = DisplayMode.Mode_Insert Or m_mode = DisplayMode.Mode_Insert_Copy_As_Storno_And_Insert Then
                grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
            End If

            Me.btnPP.Visible = G_Postavke_LOCAL.USE_PP_OPTION
            Me.btnPP2.Visible = G_Postavke_LOCAL.USE_PP_OPTION


            Me.UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
            Me.UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

            Me.btnPrintPreviewEUR.Enabled = G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA
            ' The EUR preview stays enabled only when the database flag is set and the base
            ' currency is HRK; any other currency disables it even if the flag is on.
            If G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                Me.btnPrintPreviewEUR.Text = "Pregled dok. - EUR"
            Else
                Me.btnPrintPreviewEUR.Enabled = False
            End If

            Me.btnAutoImport.Visible = True

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub EnterEditModeOnAddRow()
        Try

            grdStavke.Focus()

            ' Loaded on first use because MP_ARTIKAL_SEARCH_INDEX is read from it below.
            If varConfig_FISKALIZACIJA Is Nothing Then
                Init_Config_Fiskalizacija()
            End If

            Dim bBAR_KOD_EXISTS As Boolean
            ' Computed up front so ART_BAR_KOD is chosen only when the template row has that
            ' column.
            bBAR_KOD_EXISTS = Me.grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

            ' Index 1 with Show_SIFRA starts entry in CODE, and index 2 with SHOW_BAR_KOD and the
            ' column present starts in ART_BAR_KOD. Every other combination falls back to NAZIV;
            ' for example, index 2 without the bar code column gives NAZIV.
            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                Me.grdStavke.ActiveCell = Me.grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD And bBAR_KOD_EXISTS Then
                Me.grdStavke.ActiveCell = Me.grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                Me.grdStavke.ActiveCell = Me.grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell, False, False)

        Catch ex As Exception
        End Try
    End Sub

    Sub LoadStaticStrings()
        Try

            ' These tooltip texts are fixed strings and are not passed through mod_Language.
            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3)")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(btnEdit, "Izmjena računa (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje računa (F9 / F5)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje računa (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
            ttInfo.SetToolTip(btnPP2, "Posebni porez na mot. vozila")
            ttInfo.SetToolTip(btnDiscount, "Popust na sve stavke")
            Me.btnPrint_A4.Text = "Ispis - A4"


        Catch ex As Exception
            ' A failure here is shown to the user.
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class

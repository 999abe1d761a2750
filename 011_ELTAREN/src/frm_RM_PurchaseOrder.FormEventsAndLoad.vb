' Runs the purchase-order form's lifecycle. On load it styles the panels and labels and sets the
' button tooltips. For new orders it also queues a step that places the cursor on the grid's add
' row. Articles chosen in the article-list form arrive through its ArticleChosed event, become new
' item rows, and the totals are recalculated. Closing asks for confirmation unless the form is in
' read mode. Exceptions are shown to the user, except in the add-row step, which ignores them.
Imports Infragistics.Win
Imports DRATATO

Partial Public Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form

#Region " form "

    ''' <summary>
    ''' Declared WithEvents so that whatever article-list instance is assigned here raises
    ''' ArticleChosed into AddArticle.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList


    ''' <summary>
    ''' Loads the article by its id and fills a fresh row from band 0 with the chosen count. The
    ''' three False flags go to SetRow unchanged. The grid is then marked as user-modified and
    ''' recalculated.
    ''' </summary>
    Public Sub AddArticle(iID As Integer, dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try

            Dim artical As FIN_Artical = New FIN_Artical(iID)
            SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, artical, dCount, False, False, False)
            ' Flags the add row as changed by the user, the same state the grid has after the user
            ' types into it.
            grdStavke.Rows.AddRowModifiedByUser = True
            Recalculate()
            grdStavke.Focus()
            ' Pushes the grid edits to the bound data. Any exception in this method is shown to
            ' the user.
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub MyFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any mode other than READ may hold unsaved edits, so only read mode closes without
        ' asking.
        If Not m_mode = FORM_MODE.READ Then
            ' The prompt text comes from SetControlStatic, given a default text and a key. Any
            ' answer other than OK cancels the close, so the form stays open.
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            LoadStaticStrings()

            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            pan3.BackColor = Var_Color_PanelBackground
            pan4.BackColor = Var_Color_PanelBackground
            pan5.BackColor = Var_Color_PanelBackground
            UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
            UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground
            BackColor = Var_Color_FormBackground
            lbl_DOC_MV_Type.BackColor = Var_Color_TitleBackground

            SET_GUI_TITLE_MAIN(lblTitle)
            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_TITLE_SMALL(lblTitle2)
            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_LINK(lblContact, False)
            SET_GUI_LABEL_VALUE(lblDateCreated, False)
            SET_GUI_LABEL_LINK(lblPonuda, False)
            SET_GUI_LABEL_LINK(lblWO, False)
            SET_GUI_LABEL_VALUE(lblSO_LABELA, False)
            SET_GUI_LABEL_VALUE(lblStatus, False)
            SET_GUI_LABEL_LINK(lblUserCreated, False)
            SET_GUI_LABEL_LINK(lblUserResponsable, False)
            SET_GUI_LABEL_LINK(lblSN, False)
            ' BeginInvoke defers the call until Load has finished and the grid can take focus.
            ' Without it, setting ActiveCell during Load might not take effect.
            If m_mode = FORM_MODE.ADD_NEW Or m_mode = FORM_MODE.ADD_NEW_BASED_ON Then
                grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
            End If

            If Not G_LicenceStruct.IS_Robno_Registered Then btnSkladisniDokumenti.Enabled = False

            ' Reached only when every styling step succeeded; an exception above leaves
            ' m_FORM_LOADED unset.
            m_FORM_LOADED = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub EnterEditModeOnAddRow()
        Try
            Me.grdStavke.Focus()

            ' Builds the fiscal configuration on first use, because the search index below is read
            ' from it.
            If varConfig_FISKALIZACIJA Is Nothing Then Call Init_Config_Fiskalizacija()
            ' The bar-code column may be missing from the grid layout, so its existence is checked
            ' before the cell is selected by name.
            Dim bIsSetBarKod As Boolean = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

            ' Index 1 with codes shown selects CODE, and index 2 with bar codes shown and the
            ' column present selects ART_BAR_KOD. For example, index 2 without an ART_BAR_KOD
            ' column falls through to NAZIV.
            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA = True Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD = True And bIsSetBarKod = True Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If


            ' Entering and then leaving edit mode activates the chosen add-row cell without
            ' leaving an editor open.
            grdStavke.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            grdStavke.PerformAction(UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
        Catch ex As Exception

        End Try
    End Sub

#End Region


#Region " functions "


    ''' <summary>
    ''' Each tooltip names the keyboard shortcut of its button.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnArticleList, "Lista artikala  (F3)")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje naloga (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje naloga (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class

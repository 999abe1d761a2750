' Adds articles to the document's item grid and sets up the form when it opens and closes.
' Articles picked in either article-list window, or read from another document's rows, all go
' through AddArticle. AddArticle appends a filled row to grdStavke through SetRow and then
' recalculates the document totals. On load the form styles its panels and labels. In modes 1 and
' 3 it puts the grid's add-row into edit mode once loading is done. Closing asks for confirmation
' unless the mode is 2.
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.ClassGlobal_Functions
Imports DRATATO.mod_DataBase
Imports DRATATO.mod_Language
Imports DRATATO.mod_MultiLanguage
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.my_CONTROLS
Imports ELTAREN.mod_Functions
Imports ELTAREN.mod_PrintPreview
Imports DRATATO.Mod_Main
Imports ELTAREN.mod_FIN_Main_functions
Imports DRATATO.CLS_ValidateManager
Imports DRATATO.mod_Validation
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

#Region "LIST ARTICALS"


    ''' <summary>
    ''' Both list windows raise ArticleChosed, which the Handles clause on AddArticle binds to
    ''' whichever instance is assigned to these fields.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Private WithEvents m_FRM_LIST_ARTICALS_TOUCH As frm_FIN_ArticleList_TOUCH

    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed, m_FRM_LIST_ARTICALS_TOUCH.ArticleChosed
        Try

            ' Ends any open cell edit first, so its value is committed before a new row is added.
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)
            ' The article is loaded for the document's current warehouse, the one last set by
            ' SetSkladiste.
            Dim ART As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)

            ' AddNew needs the grid to allow new rows. When that is switched off, adding is
            ' enabled just for this row and then set to No, not back to the earlier value.
            If grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.TemplateOnBottom Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, ART, False, False, dCount)
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, ART, False, False, dCount)
            End If

            ' Marks the new row as changed by the user and pushes it to the data source before
            ' totals are recalculated.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()
            Recalculate_Document_Data()
            grdStavke.Focus()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadArticalsFromOtherRM_Document(dtImput As DataTable)
        Try

            ' Each input row becomes one AddArticle call, so each row triggers its own grid update
            ' and recalculation. An empty table adds nothing.
            For i = 0 To dtImput.Rows.Count - 1

                Dim IDDD As Integer = DRATATO.mod_Global.GetValue(dtImput.Rows(i), "SDS_ART_ID")
                Dim COUNT As Double = DRATATO.mod_Global.GetValue(dtImput.Rows(i), "SDS_COUNT")
                AddArticle(IDDD, COUNT)
            Next

        Catch ex As Exception
            ' AddArticle catches its own errors, so an exception here stops the loop and leaves
            ' the rows already added in the grid.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub MyFormClosing(ByVal sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Mode 2 closes without asking. Other modes close only when the user answers OK; otherwise
        ' the close is cancelled.
        If m_mode <> 2 Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Else
                e.Cancel = True
            End If

        End If
    End Sub

    Private Sub uctrlAccount_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        pan5.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle4)

        SET_GUI_LABEL_LINK(lblUserCreated, False)

        SET_GUI_LABEL_VALUE(lblMjestoTroska, False)

        SET_GUI_LABEL_VALUE(lblDateCreated, False)
        SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        SET_GUI_LABEL_VALUE(lblDocLabel, False)
        SET_GUI_LABEL_VALUE(lblStroj, False)

        SET_GUI_LABEL_LINK(lblStornedDocument, False)
        SET_GUI_LABEL_LINK(lblStornedByDocument, False)

        SET_GUI_LABEL_LINK(lblSO, False)
        SET_GUI_LABEL_LINK(lblWO, False)
        SET_GUI_LABEL_LINK(lblBill, False)
        SET_GUI_LABEL_LINK(lblSN, False)
        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        If G_Postavke_LOCAL.EXTERN_SWING = "" Then btnIzvozSwing.Visible = False

        ' BeginInvoke queues the call to run after Load returns, when the grid can take focus and
        ' enter edit mode.
        If m_mode = 1 Or m_mode = 3 Then grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))

        If G_Postavke_LOCAL.T_O_U_C_H__M_O_D_E And m_mode = 3 Then
            ' The handler is called with Nothing for sender and arguments, so it must not rely on
            ' them.
            btnArticleList_TOUCH_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub EnterEditModeOnAddRow()
        Try

            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then Exit Sub
            grdStavke.Focus()
            ' The barcode column may be missing from the layout, so its presence is checked before
            ' it is picked.
            Dim bP_ART As Boolean = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

            ' Search index 1 starts in CODE and index 2 in ART_BAR_KOD, each only when that column
            ' is shown. Everything else falls back to NAZIV; for example, index 2 with the barcode
            ' hidden lands on NAZIV.
            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD And bP_ART Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If
            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
            grdStavke.PerformAction(UltraGridAction.AppendRow, False, False)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub SetSkladiste(ByVal iID As Integer)
        Try
            ' The warehouse ID stored here is the one used by later AddArticle calls to load
            ' articles.
            m_DODUMENT.SKLADISTE_ID = iID
            m_DODUMENT.SKLADISTE_NAME = GetSkladisteName_BySklad_ID(iID)
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME

        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try

            ttInfo.SetToolTip(btnRecalculate_PRICES, "Rekalkulacija nabavnih cijena")
            ttInfo.SetToolTip(btnAutoImport, "Uvoz artikala")
            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3)")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

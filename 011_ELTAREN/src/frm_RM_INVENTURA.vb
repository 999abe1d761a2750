' Builds and fills the editable item grid of an inventory-count document. LoadProductsValueList
' creates a fresh item table from CreateIventuraStavke_DataSource, binds it to the grid through a
' view that hides rows flagged DELETED, and attaches sorted article-name and article-code
' dropdowns. LoadasakladisteData appends to that same table, so the table must already be in place
' before it runs. On load, edit and add-new modes move the grid into editing its add row, and
' closing outside view mode asks for confirmation. Most errors are shown as messages, but the load
' and edit-mode steps swallow them silently.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports System.Math
Imports DRATATO

Partial Public Class frm_RM_INVENTURA
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblParcial As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbParcial As System.Windows.Forms.CheckBox
    Friend WithEvents bwImportIventuraOld As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRecalculate_PRICES As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ddIZVOZ As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents bwImportExcel As System.ComponentModel.BackgroundWorker

    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Private WithEvents m_FRM_FIND As frm_RM_INVENTURA_FIND_ARTICAL

    ''' <summary>
    ''' Defines the item-line schema. QUANTITY_KNJIGOVOTSTVO holds the recorded stock,
    ''' QUANTITY_STVARNO the counted quantity and RAZLIKA their difference. DELETED marks
    ''' soft-deleted lines, which the grid's view filter hides. The grid setup and loaders refer to
    ''' these column names directly, so renaming one breaks them.
    ''' </summary>
    Public Function CreateIventuraStavke_DataSource() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("CODE", GetType(String))
        dt.Columns.Add("ARTIKAL_ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("ART_BAR_KOD", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("JED_MJERE", GetType(String))
        dt.Columns.Add("QUANTITY_KNJIGOVOTSTVO", GetType(Double))
        dt.Columns.Add("QUANTITY_STVARNO", GetType(Double))
        dt.Columns.Add("RAZLIKA", GetType(Double))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns.Add("AG_NAME", GetType(String))
        dt.Columns.Add("AGM_NAME", GetType(String))
        dt.Columns.Add("PRICE_MPC", GetType(Double))
        dt.Columns.Add("PRICE_VPC", GetType(Double))
        dt.Columns.Add("TAX_ID", GetType(Integer))
        dt.Columns.Add("IZNOS_MPC", GetType(Double))
        dt.Columns.Add("IZNOS_VPC", GetType(Double))
        dt.Columns.Add("IZNOS_NC", GetType(Double))
        dt.Columns.Add("ART_PN", GetType(Double))
        dt.Columns.Add("ART_NC", GetType(Double))
        dt.Columns.Add("TAX_NAME", GetType(String))
        Return dt
    End Function

    ''' <summary>
    ''' Only view mode closes without asking. In other modes any answer except OK sets e.Cancel, so
    ''' the form stays open with its edits intact.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs)
        If Not m_mode = DISP_MODE.DISP_VIEW Then
            If Not MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Applies colours, title styles and label styles. The empty Catch means any styling failure is
    ''' ignored and the rest of the load steps are skipped without notice.
    ''' </summary>
    Private Sub uctrlAccount_Load(sender As System.Object, e As System.EventArgs)

        Try
            LoadStaticStrings()
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            pan3.BackColor = Var_Color_PanelBackground
            pan4.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground

            mod_GUI.SET_GUI_TITLE_MAIN(Me.lblTitle)
            mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)
            mod_GUI.SET_GUI_TITLE_SMALL(lblTitle2)
            mod_GUI.SET_GUI_TITLE_SMALL(lblTitle3)
            mod_GUI.SET_GUI_TITLE_SMALL(lblTitle4)
            mod_GUI.SET_GUI_LABEL_LINK(lblUserCreated, False)
            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblDateCreated, False)
            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblParcial, False)
            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblSKLADISTE, False)
            mod_GUI.SET_GUI_LABEL_VALUE(Me.lblDocLabel, False)
            mod_GUI.SET_GUI_LABEL_LINK(lblInvManjak, False)
            mod_GUI.SET_GUI_LABEL_LINK(lblInvVisak, False)
            If (m_mode = DISP_MODE.DISP_EDIT) Or (m_mode = DISP_MODE.DISP_ADDNEW) Then

                ' BeginInvoke queues the add-row edit step on the message loop, so it runs after
                ' the load handler has returned rather than during it.
                Me.grdItems.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))

            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub EnterEditModeOnAddRow()
        Try
            ' Acts only when the grid allows new rows. BelowCell moves the active cell down, then
            ' EnterEditMode opens the editor there so typing can start at once. Failures are
            ' ignored.
            If Not Me.grdItems.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then


                Me.grdItems.Focus()

                Me.grdItems.PerformAction(UltraGridAction.BelowCell, False, False)
                Me.grdItems.PerformAction(UltraGridAction.EnterEditMode, False, False)

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets fixed tooltip texts. The key names in them are text only; no key handling happens here.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try

            Me.ttInfo.SetToolTip(Me.btnArticleList, "Lista artikala (F3)")
            Me.ttInfo.SetToolTip(Me.btnFIND, "Pretraga i unošenje količina u listu")
            Me.ttInfo.SetToolTip(Me.btnEdit, "Izmjena dokumenta (F6)")
            Me.ttInfo.SetToolTip(Me.btnSave, "Spremanje dokumenta (F9)")
            Me.ttInfo.SetToolTip(Me.btnClose, "Zatvaranje dokumenta (Esc)")
            Me.ttInfo.SetToolTip(Me.btnCancel, "Odustajanje od izmjena (Esc)")
            Me.ttInfo.SetToolTip(Me.btnFilter, "Filtriranje liste")
            Me.ttInfo.SetToolTip(Me.btnImport, "Uvoz artikala")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns quietly when the input is Nothing. Otherwise it first copies the warehouse name and
    ''' id from the filter into the label and the document. m_ds_Stavke must already exist, or every
    ''' Rows.Add fails.
    ''' </summary>
    Public Sub LoadasakladisteData(ByVal dtImput As DataTable, ByVal _filter As BASE_FILTER, _STATE_ZERO_NO_LOAD As Boolean)
        Try
            If dtImput Is Nothing Then Exit Sub
            Me.lblSKLADISTE.Text = _filter.SKLADISTE
            m_DODUMENT.SKLADISTE_ID = _filter.SKLADISTE_ID

            Dim dr As DataRow
            For i = 0 To dtImput.Rows.Count - 1
                Try
                    ' Skips a row only when its stock is zero and the flag is set. For example,
                    ' stock 0 with the flag True is skipped, while stock 0 with the flag False is
                    ' loaded with a difference of 0.
                    If Not ((dtImput.Rows(i)("STANJE") = 0) And _STATE_ZERO_NO_LOAD) Then
                        ' The row is added before its fields are filled, so an exception further
                        ' down leaves a partly filled line in the table. The inner Catch then
                        ' shows the message and moves on to the next input row.
                        dr = m_ds_Stavke.Rows.Add()
                        dr("NAZIV") = dtImput.Rows(i)("ART_NAZIV")
                        dr("ARTIKAL_ID") = dtImput.Rows(i)("ART_ID")
                        dr("CODE") = dtImput.Rows(i)("ART_SIFRA")
                        dr("JED_MJERE") = dtImput.Rows(i)("ART_MJERA")
                        dr("ART_PN") = dtImput.Rows(i)("ART_POVRATNA_NAKNADA")
                        dr("OPIS") = ""
                        dr("QUANTITY_KNJIGOVOTSTVO") = dtImput.Rows(i)("STANJE")
                        ' The count starts at zero, so RAZLIKA is the negated stock. A stock of 12
                        ' gives -12, a full shortage, until a real quantity is entered.
                        dr("QUANTITY_STVARNO") = 0
                        dr("RAZLIKA") = -dtImput.Rows(i)("STANJE")
                        dr("DELETED") = False
                        dr("DELETE") = "BRIŠI"
                        dr("ART_BAR_KOD") = dtImput.Rows(i)("ART_BAR_KOD")
                        dr("AG_NAME") = dtImput.Rows(i)("AG_NAME")
                        dr("AG_NAME") = GetValue(dtImput.Rows(i), "AG_NAME")
                        dr("AGM_NAME") = GetValue(dtImput.Rows(i), "AGM_NAME")
                        dr("PRICE_MPC") = GetValue(dtImput.Rows(i), "ART_MPC")
                        dr("PRICE_VPC") = GetValue(dtImput.Rows(i), "ART_PRICE")
                        dr("TAX_ID") = GetValue(dtImput.Rows(i), "ART_TAXES_ID")
                        ' Both amounts are multiplied by the counted quantity, which was just set
                        ' to 0. A price of 5 therefore gives an amount of 0 at load time.
                        dr("IZNOS_MPC") = GetValue(dtImput.Rows(i), "SIS_MPC") * dr("QUANTITY_STVARNO")
                        dr("IZNOS_VPC") = GetValue(dtImput.Rows(i), "SIS_VPC") * dr("QUANTITY_STVARNO")
                    End If

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Totals and grid appearance are refreshed once, after all rows have been added,
            ' instead of once per row.
            Recalculate_Document_Data()
            SetDataGridAppearence_STAVKE()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds two parallel dropdown lists from the same article rows. Each item's data value is a
    ''' BASE_IMPUT made from ART_ID; one list displays names and the other displays codes.
    ''' </summary>
    Public Sub CreateArticalValueList()
        Try
            Dim dbDal As DAL_DB_FINANCE

            ' G_Articles is loaded from the database only when it is Nothing. Later calls reuse
            ' the loaded table, so changes made in the database afterwards are not picked up here.
            If G_Articles Is Nothing Then
                dbDal = New DAL_DB_FINANCE(G_ConString)
                G_Articles = dbDal.FIN_ARTIKLI_GetAll()
            End If

            Dim i As Integer
            m_Articals = New ValueList
            m_Sifra = New ValueList

            For i = 0 To G_Articles.Rows.Count - 1

                ' Only active articles that are not services are offered. Both lists receive the
                ' same articles in the same order before sorting.
                If G_Articles.Rows(i)("ART_ACTIVE") And Not G_Articles.Rows(i)("ART_IS_USLUGA") Then
                    m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_NAZIV"))
                    m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_SIFRA"))
                End If
            Next

            ' Both lists are sorted ascending by their display text.
            m_Sifra.SortStyle = ValueListSortStyle.Ascending
            m_Articals.SortStyle = ValueListSortStyle.Ascending

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadProductsValueList(ByVal isArticleupdated As Boolean)
        Try
            ' Every call replaces m_ds_Stavke with a new empty table, so any lines loaded earlier
            ' are dropped from the grid.
            m_ds_Stavke = CreateIventuraStavke_DataSource()
            ' Removes value lists registered on the layout under these keys, if any exist, before
            ' new lists are built.
            If Me.grdItems.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                Me.grdItems.DisplayLayout.ValueLists.Remove("ARTIKLI")
            End If
            If Me.grdItems.DisplayLayout.ValueLists.Exists("SIFRE") Then
                Me.grdItems.DisplayLayout.ValueLists.Remove("SIFRE")
            End If

            If Me.grdItems.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateIventuraStavke_DataSource()
            End If


            ' The grid is bound to the view, not to the table. Lines flagged DELETED=True
            ' disappear from the grid but remain in m_ds_Stavke.
            m_dv = New DataView(m_ds_Stavke)
            m_dv.RowFilter = "DELETED=FALSE"
            Me.grdItems.DataSource = m_dv

            ' Must run before the column setup below, because that setup assigns m_Articals and
            ' m_Sifra, which are created here.
            CreateArticalValueList()

            ' DropDownValidate limits NAZIV and CODE cells to the items of their lists. Band 0 has
            ' these columns because the view above is bound to a table built from the schema.
            Me.grdItems.DisplayLayout.Bands(0).Columns("NAZIV").Style = ColumnStyle.DropDownValidate
            Me.grdItems.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals
            Me.grdItems.DisplayLayout.Bands(0).Columns("CODE").Style = ColumnStyle.DropDownValidate
            Me.grdItems.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

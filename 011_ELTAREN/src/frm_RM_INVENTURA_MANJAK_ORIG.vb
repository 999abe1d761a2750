' Windows Forms screen for one inventory-shortage stock document, whose item rows are edited in an
' Infragistics grid bound to a DataView over the m_ds_Stavke table. A document reaches the form in
' one of three ways: LoadData shows a stored document read-only (mode 2); LoadInventura_Articles
' builds a new one (mode 3) from stock-take rows whose booked count exceeds the counted one;
' StornDocument builds a new one that negates an existing document's rows. SetMode switches the
' mode, reapplies the grid layout and recomputes totals. Grid edit events route through SetRow,
' which recomputes a row's prices and total. Saving runs SetData, ValidateFields and then Insert
' or Update, and reloads the stored document in view mode.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_PDV
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The form holds a single RM_Document in m_DODUMENT at a time. The m_mode field decides how
''' closing, the Tab key, the buttons and the column layout behave, so it must be set before any of
''' those run.
''' </summary>
Public Class frm_RM_INVENTURA_MANJAK_ORIG

    'Modes: 
    '1: Edit
    '2: View
    '3: New
    Private m_mode As Integer
    ''' <summary>
    ''' Set by SetRow while it writes cells, so that AfterCellUpdate and AfterCellListCloseUp ignore
    ''' those writes instead of re-entering SetRow. It is cleared after the Try block, so an
    ''' exception inside SetRow still leaves it False.
    ''' </summary>
    Private IsBussy As Boolean
    ''' <summary>
    ''' Set to True only after a successful insert or update in btnSave_Click. Nothing in the class
    ''' reads it, so code that opens this form can check it after the form closes to learn whether
    ''' stored data changed.
    ''' </summary>
    Public ISChanged As Boolean = False

    Private TotalAccount As Double
    Private nfi As System.Globalization.NumberFormatInfo

    'Document object
    Private m_DODUMENT As RM_Document

    ''' <summary>
    ''' Row table behind the grid, with one row per document item. It is created by
    ''' CreateStavke_DataSource and bound to the grid, either directly or through a view filtered on
    ''' DELETED=FALSE. On save it is handed to the document as dtImputStavke.
    ''' </summary>
    Private m_ds_Stavke As DataTable
    ''' <summary>
    ''' Cost rows with ID, NAZIV, OPIS, PRICE and DELETED columns. The sum of PRICE over rows not
    ''' flagged DELETED is what RedistributeZvisniTrosak spreads across the item rows. On save the
    ''' table goes to the document as dtImputZavisniTroskovi.
    ''' </summary>
    Private m_ds_ZavisniTroskovi As DataTable
    ''' <summary>
    ''' Document total and tax, both rounded to two decimals by Recalculate_Document_Data. LoadData
    ''' declares a local dPDV for each row's tax rate; that local does not touch this field.
    ''' </summary>
    Private dTotal As Double
    Private dPDV As Double

    Private iDeleteResult As Integer

    ''' <summary>
    ''' These two lists are built together by CreateArticalValueList and run in parallel. Each item
    ''' carries a BASE_IMPUT holding the article ID as its data value; one list shows the name and
    ''' the other the code. Picking from either NAZIV or CODE therefore resolves to the same article
    ''' ID.
    ''' </summary>
    Private m_Articals As ValueList
    Private m_Sifra As ValueList

    ''' <summary>
    ''' Recomputed on every layout pass from the document's SKLADISTE_ID. Its negation is passed
    ''' into the column settings of the wholesale price, retail price and retail total columns.
    ''' </summary>
    Private _IS_MATERIJALNO As Boolean

    Private Sub MyFormClosing(ByVal sender As Object, _
         ByVal e As System.Windows.Forms.FormClosingEventArgs) _
         Handles Me.FormClosing
        ' Closing in any mode other than view asks for confirmation, and any answer other than OK
        ' cancels the close. Because btnSave_Click reloads the document in mode 2, a just-saved
        ' document closes without the question.
        If Not m_mode = 2 Then
            If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub uctrlAccount_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        LoadStaticStrings()

        Me.pan1.BackColor = mod_Global.Var_Color_PanelBackground
        Me.pan2.BackColor = mod_Global.Var_Color_PanelBackground
        Me.pan3.BackColor = mod_Global.Var_Color_PanelBackground
        Me.pan4.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground

        mod_GUI.SET_GUI_TITLE_MAIN(Me.lblTitle)
        mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle1)
        mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle2)
        mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle3)
        mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle4)

        mod_GUI.SET_GUI_LABEL_LINK(Me.lblUserCreated, False)
        mod_GUI.SET_GUI_LABEL_VALUE(Me.lblDateCreated, False)
        mod_GUI.SET_GUI_LABEL_VALUE(Me.lblSKLADISTA, False)
        mod_GUI.SET_GUI_LABEL_VALUE(Me.lblDocLabel, False)
        mod_GUI.SET_GUI_LABEL_LINK(Me.lblStornedDocument, False)
        mod_GUI.SET_GUI_LABEL_LINK(Me.lblStornedByDocument, False)
        Me.lblInventura.BackColor = mod_Global.Var_Color_Mode_ReadOnly
        mod_GUI.SET_GUI_LABEL_LINK(Me.lblInventura, False)

        ' BeginInvoke queues the focus move on the message loop, so it runs only after this Load
        ' handler has returned and the grid exists on screen. LoadInventura_Articles and
        ' StornDocument set mode 3 before the form is shown, which is when this path applies.
        If Me.m_mode = 1 Or Me.m_mode = 3 Then
            Me.grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))

        End If

    End Sub

    ' Explicit Edit Mode for Controls.
    Private Sub EnterEditModeOnAddRow()
        Try
            ' The focus move only happens while the layout allows new rows;
            ' SetDataGridAppearence_STAVKE turns that on only in mode 3. In that case the NAZIV
            ' cell of the template add row is activated and opened for typing. Any exception is
            ' swallowed.
            If Me.grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                Me.grdStavke.Focus()
                Me.grdStavke.ActiveCell = Me.grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                Me.grdStavke.PerformAction(UltraGridAction.ActivateCell, False, False)
                Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a stored document in view mode. SetMode(2) runs before the rows are copied, so on a
    ''' fresh grid the row table and its filtered view already exist. Each row of dtStavke is then
    ''' mapped onto the grid's columns by name.
    ''' </summary>
    Public Sub LoadData(ByVal myDoc As RM_Document)
        Try
            ClearControls()

            'set document object
            Me.m_DODUMENT = myDoc

            ' SetMode(2) also calls Recalculate_Document_Data, but at that point the table is
            ' still empty or holds old rows. The real totals come from the call after the loop.
            SetMode(2)

            Dim myRow As DataRow
            Me.m_ds_Stavke.Rows.Clear()

            Me.lblTitle.Text = "Inventurni manjak broj:" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString

            Me.dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            Me.lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            Me.lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            Me.lblStornedDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL
            Me.lblInventura.Text = m_DODUMENT.INVENTURA_LABEL

            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION
            Me.lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' An empty label shows "-" so that the field never looks blank in view mode.
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                Me.lblDocLabel.Text = "-"
            Else
                Me.lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If

            Me.lblUserCreated.Text = m_DODUMENT.USER_CREATED
            Me.lblDateCreated.Text = Mod_Main.DateToString(m_DODUMENT.DATE_CREATED, False)

            'create Grid datasource
            If m_DODUMENT.dtStavke Is Nothing = False Then

                Dim i As Integer
                For i = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                    ' Each row is copied inside its own Try. A bad source row shows a message and
                    ' is left partly filled, while the remaining rows still load.
                    Try
                        myRow = Me.m_ds_Stavke.Rows.Add()

                        myRow("ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ID")
                        myRow("NAZIV") = m_DODUMENT.dtStavke.Rows(i).Item("ART_NAZIV")
                        myRow("OPIS") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                        myRow("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ART_ID")
                        myRow("CODE") = m_DODUMENT.dtStavke.Rows(i).Item("ART_SIFRA")
                        myRow("QUANTITY") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_COUNT")
                        myRow("RABAT") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                        myRow("JED_MJERE") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_MJERA")
                        myRow("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI")
                        myRow("PRICE_JED_PRODAJNI_MPC") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI_MPC")
                        myRow("PRICE") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                        ' PRICE_RABAT is PRICE reduced by the RABAT percent. For example, PRICE 10
                        ' with RABAT 20 gives 10 × (1 − 0.2) = 8.
                        myRow("PRICE_RABAT") = myRow("PRICE") * (1 - (myRow("RABAT") / 100))
                        myRow("PRICE_ZAV") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                        ' PRICE_TOT takes the stored SDS_PRICE_JED unit price, the same as PRICE,
                        ' and not the discounted figure. Document totals built from PRICE_TOT ×
                        ' QUANTITY therefore use the stored price.
                        myRow("PRICE_TOT") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                        myRow("TOTAL") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_STAVKA_TOTAL")
                        ' Both per-row totals are a unit price times the stored count. For
                        ' example, PRICE_ZAV 0.50 × count 4 gives TOTAL_ZAV 2.00, and MPC 3.00 × 4
                        ' gives TOTAL_MPC 12.00.
                        myRow("TOTAL_ZAV") = myRow("PRICE_ZAV") * mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")
                        myRow("TOTAL_MPC") = myRow("PRICE_JED_PRODAJNI_MPC") * mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")
                        Dim dPN As Double = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PN")
                        myRow("PN") = dPN
                        ' This local dPDV holds only this row's tax rate from TAX_VALUE, while
                        ' PDV_ID keeps the tax record's ID.
                        Dim dPDV As Double = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "TAX_VALUE")
                        Dim iPDVID As Integer = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_TAX_ID")
                        myRow("PDV") = dPDV
                        myRow("PDV_ID") = iPDVID

                        myRow("DELETED") = False
                        ' DELETE holds the caption text shown on the row's delete button. DELETED
                        ' False keeps the row visible through the filtered view.
                        myRow("DELETE") = "BRIŠI"

                        ' AcceptChanges moves the row from the Added state to Unchanged, so the
                        ' loaded rows do not appear as new rows in the table's change tracking.
                        myRow.AcceptChanges()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next

                ' Totals are recomputed once after all rows are in. UpdateData then pushes any
                ' pending grid state before display.
                Recalculate_Document_Data()

                Me.grdStavke.UpdateData()
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Builds a new shortage document from a stock-take. SetMode(3) must run first: it replaces
    ''' m_DODUMENT with a fresh RM_Document and prepares the row table, so the SKLADISTE_ID and
    ''' INVENTURA_ID set below land on the new document. ClearControls runs afterwards, resetting
    ''' the header before it is filled.
    ''' </summary>
    Public Sub LoadInventura_Articles(ByVal oInventura As RM_Inventura)
        Try

            'set mode for new document
            SetMode(3)

            ClearControls()

            Me.m_ds_Stavke.Rows.Clear()

            'set document data
            Me.dtDateDocument.Value = Now
            Me.lblSKLADISTA.Text = oInventura.SKLADISTE_NAME
            Me.m_DODUMENT.SKLADISTE_ID = oInventura.SKLADISTE_ID

            Me.lblInventura.Text = oInventura.DOC_ZAGLAVLJE_LABEL
            Me.m_DODUMENT.INVENTURA_ID = oInventura.DOC_ZAGLAVLJE_ID

            ' m_DODUMENT was just created by SetMode(3), so this shows whatever DESCRIPTION a new
            ' RM_Document starts with.
            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION

            Dim i As Integer
            For i = 0 To oInventura.dtStavke.Rows.Count - 1
                Try

                    ' Only rows whose booked count exceeds the actual count become lines. For
                    ' example, 10 booked and 7 counted gives quantity 3, while 7 booked and 10
                    ' counted, or equal counts, add nothing.
                    Dim quantityKnjigovodstveno As Double = oInventura.dtStavke.Rows(i).Item("SIS_COUNT_KNJIGOVOTSTVO")
                    Dim quantityStvarno As Double = oInventura.dtStavke.Rows(i).Item("SIS_COUNT_STVARNO")

                    If quantityKnjigovodstveno - quantityStvarno > 0 Then

                        Dim Artical_id As Integer = mod_Global.GetValue(oInventura.dtStavke.Rows(i), "SIS_ART_ID")
                        ' A FIN_Artical is loaded for each qualifying row, one lookup per row.
                        ' Articles with IS_USLUGA True are skipped, matching the value lists,
                        ' which also exclude them.
                        Dim oArtikal As New FIN_Artical(Artical_id)

                        If oArtikal.IS_USLUGA = False Then
                            Dim myRow As DataRow = Me.m_ds_Stavke.Rows.Add()
                            myRow("ID") = 0
                            myRow("NAZIV") = oInventura.dtStavke.Rows(i).Item("ART_NAZIV")
                            myRow("ARTIKAL_ID") = oInventura.dtStavke.Rows(i).Item("SIS_ART_ID")
                            myRow("CODE") = oInventura.dtStavke.Rows(i).Item("ART_SIFRA")
                            ' The difference is already known to be positive here, so Math.Abs
                            ' leaves it unchanged. For example, 10 − 7 stays 3.
                            myRow("QUANTITY") = Math.Abs(quantityKnjigovodstveno - quantityStvarno)
                            ' Shortage lines are valued at the purchase price the stock-take read, with no
                            ' discount.
                            myRow("PRICE") = mod_Global.GetValue(oInventura.dtStavke.Rows(i), "SIS_PRICE_NABAVA")
                            ' PRICE_TOT equals PRICE, so TOTAL here matches the PRICE_TOT ×
                            ' QUANTITY sum that SetDocumentTotalPrice uses. For example, 4.50 × 3
                            ' gives 13.50.
                            myRow("PRICE_TOT") = myRow("PRICE")
                            myRow("TOTAL") = myRow("PRICE") * myRow("QUANTITY")
                            myRow("JED_MJERE") = oArtikal.MJERA
                            myRow("PRICE_JED_PRODAJNI") = oArtikal.PRICE
                            myRow("PRICE_JED_PRODAJNI_MPC") = oArtikal.MPC
                            myRow("RABAT") = 0
                            myRow("PDV") = oArtikal.TAX_value
                            myRow("PDV_ID") = oArtikal.TAXES_ID
                            ' When the article's description is blank, OPIS falls back to its
                            ' name. This keeps generated rows from failing ValidateFields, which
                            ' rejects an empty OPIS.
                            If oArtikal.OPIS.Trim = "" Then
                                myRow("OPIS") = oArtikal.NAZIV
                            Else
                                myRow("OPIS") = oArtikal.OPIS
                            End If
                            ' These rows are not passed to AcceptChanges, so unlike the rows from
                            ' LoadData they stay in the Added state.
                            myRow("DELETED") = False
                            myRow("DELETE") = "BRIŠI"
                        End If
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next


            Recalculate_Document_Data()

            Me.grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the shared G_Materials cache on first use, then rebuilds two lists of active materials
    ''' keyed by MAT_ID, one showing the name and one the code. Inactive materials are left out of
    ''' both lists.
    ''' </summary>
    Public Sub CreateMaterialValueList()
        Try

            ' The database is read only while the cache is Nothing. Later calls reuse the table
            ' already loaded, even if rows have changed since.
            If mod_Global.G_Materials Is Nothing Then
                Dim dal As New DAL_DB_MATERIAL(mod_Global.G_ConString)
                mod_Global.G_Materials = dal.MAT_MATERIAL_GetAll
            End If

            ' Both lists are rebuilt from scratch on every call, so repeated calls do not add
            ' duplicate items.
            Materials = New ValueList
            MaterialCodes = New ValueList

            Dim i As Integer
            For i = 0 To G_Materials.Rows.Count - 1
                If CBool(G_Materials.Rows(i).Item("MAT_ACTIVE")) = True Then
                    Materials.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Materials.Rows(i), "MAT_ID"))), G_Materials.Rows(i).Item("MAT_NAME"))
                    MaterialCodes.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Materials.Rows(i), "MAT_ID"))), G_Materials.Rows(i).Item("MAT_SIFRA"))
                End If
            Next

            MaterialCodes.SortStyle = ValueListSortStyle.Ascending
            Materials.SortStyle = ValueListSortStyle.Ascending


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub CreateArticalValueList()
        Try

            ' G_Articles is a shared cache that is read from the database only while it is
            ' Nothing. Later calls, from this or any other form using the cache, reuse the loaded
            ' table.
            If G_Articles Is Nothing Then
                Dim dal As New DAL_DB_FINANCE(G_ConString)
                G_Articles = dal.FIN_ARTIKLI_GetAll
            End If

            m_Articals = New ValueList
            m_Sifra = New ValueList


            Dim i As Integer
            For i = 0 To G_Articles.Rows.Count - 1
                ' Only active articles that are not services enter the lists. NAZIV and CODE
                ' therefore cannot select a service article, just as LoadInventura_Articles skips
                ' them.
                If G_Articles.Rows(i).Item("ART_ACTIVE") And Not G_Articles.Rows(i).Item("ART_IS_USLUGA") Then
                    Me.m_Articals.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), G_Articles.Rows(i).Item("ART_NAZIV"))
                    Me.m_Sifra.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), G_Articles.Rows(i).Item("ART_SIFRA"))
                End If
            Next

            ' Sorting is set after filling, so each list shows its items in ascending order of
            ' display text, by code for m_Sifra and by name for m_Articals.
            m_Sifra.SortStyle = ValueListSortStyle.Ascending
            Me.m_Articals.SortStyle = ValueListSortStyle.Ascending

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the article lists and attaches them to NAZIV and CODE as validating drop-downs. It
    ''' also creates the row table and binds the filtered view the first time the grid has no
    ''' columns.
    ''' </summary>
    Public Sub LoadProductsValueList(ByVal isArticleupdated As Boolean)
        Try

            Me.CreateArticalValueList()
            Me.CreateZavisniTrosak_DataSource()

            ' Any ARTIKLI or SIFRE entries in the layout's ValueLists collection are removed. The
            ' lists used below are attached directly to the columns instead.
            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            End If

            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
            End If


            ' A band with no columns means the grid has never been bound. Only then is the row
            ' table created, so rows already in m_ds_Stavke survive later calls.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                Me.m_ds_Stavke = CreateStavke_DataSource()
            End If

            ' The grid always shows a view that hides rows with DELETED True. Marking a row
            ' deleted therefore removes it from sight while the row stays in m_ds_Stavke and is
            ' still saved.
            Dim myView As New DataView(Me.m_ds_Stavke)
            myView.RowFilter = "DELETED=FALSE"

            grdStavke.DataSource = myView

            ' DropDownValidate limits the cell to values from its list, so NAZIV and CODE always
            ' resolve to a known article.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = Me.m_Articals

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = Me.m_Sifra

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Spreads the PRICE sum of non-deleted cost rows over the item rows, in proportion to each
    ''' row's discounted wholesale value PRICE_JED_PRODAJNI × (1 − RABAT/100) × QUANTITY. Each row
    ''' gets a TOTAL_ZAV share and a PRICE_ZAV per unit. Any exception is swallowed.
    ''' </summary>
    Public Sub RedistributeZvisniTrosak()

        Try

            Dim zavisniTrosak As Double = 0
            Dim totalArtikal As Double = 0
            Dim sumArtikal As Double = 0
            Dim sumZavisni As Double = 0
            Dim Zavisni As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not mod_Global.GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        zavisniTrosak = zavisniTrosak + mod_Global.GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If

            ' The first pass sums the unrounded value of every row shown in the grid. This sum is
            ' the denominator of every share.
            For i = 0 To grdStavke.Rows.Count - 1
                If Not mod_Global.GetValue(grdStavke.Rows(i), "DELETED") Then
                    totalArtikal = totalArtikal + grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - grdStavke.Rows(i).Cells("RABAT").Value / 100) * grdStavke.Rows(i).Cells("QUANTITY").Value
                End If
            Next

            For i = 0 To grdStavke.Rows.Count - 1
                If Not mod_Global.GetValue(grdStavke.Rows(i), "DELETED") Then
                    ' Every row except the last grid row gets its rounded share. The last row
                    ' takes the remainder, so rounding never makes the shares differ from the cost
                    ' sum. For example, costs of 10 over values 60 and 40 give 6 to the first row
                    ' and 10 − 6 = 4 to the last.
                    If i <> grdStavke.Rows.Count - 1 Then
                        Dim total As Double = 0
                        total = Math.Round(grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - grdStavke.Rows(i).Cells("RABAT").Value / 100) * grdStavke.Rows(i).Cells("QUANTITY").Value, 2)
                        total = Math.Round(total / totalArtikal * zavisniTrosak, 2)
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = total
                        sumZavisni = sumZavisni + total
                        ' PRICE_ZAV is the row's share divided by its quantity and rounded to
                        ' cents. For example, 6 over 4 pieces gives 1.50. Re-multiplying can then
                        ' differ slightly from TOTAL_ZAV.
                        total = Math.Round(total / grdStavke.Rows(i).Cells("QUANTITY").Value, 2)
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = total
                    Else
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = zavisniTrosak - sumZavisni
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = Math.Round((zavisniTrosak - sumZavisni) / grdStavke.Rows(i).Cells("QUANTITY").Value, 2)
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the item rows carry exactly the cost sum, with PRICE_ZAV × QUANTITY summed
    ''' and compared at two decimals. For example, costs of 10 and rows of 1.50 × 4 and 2 × 2 match.
    ''' Any exception returns False.
    ''' </summary>
    Public Function IS_ZvisniTrosak_Redistributed() As Boolean
        Try
            Dim zavisniTrosak As Double = 0
            Dim sumZavisni As Double = 0
            Dim totalArtikal As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not mod_Global.GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        zavisniTrosak = zavisniTrosak + mod_Global.GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If

            For i = 0 To grdStavke.Rows.Count - 1
                If Not mod_Global.GetValue(grdStavke.Rows(i), "DELETED") Then
                    sumZavisni = sumZavisni + mod_Global.GetValue(grdStavke.Rows(i), "PRICE_ZAV") * mod_Global.GetValue(grdStavke.Rows(i), "QUANTITY")
                    totalArtikal = totalArtikal + grdStavke.Rows(i).Cells("PRICE_TOT").Value * grdStavke.Rows(i).Cells("QUANTITY").Value
                End If
            Next

            ' As a side effect, the document's PRICE is set to Σ PRICE_TOT × QUANTITY, the same
            ' figure SetDocumentTotalPrice computes.
            m_DODUMENT.PRICE = totalArtikal

            If Math.Round(sumZavisni, 2) = Math.Round(zavisniTrosak, 2) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the form's state onto m_DODUMENT before it is stored. USR_ID_CREATED and DATE_CREATED
    ''' are set to the current user and time on every call, for updates as well as inserts.
    ''' </summary>
    Public Sub SetData()
        Try

            m_DODUMENT.USR_ID_CREATED = mod_Global.G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = Me.dtDateDocument.Value

            m_DODUMENT.DESCRIPTION = Me.txtDescription.Text

            ' The document receives the tables themselves, including rows flagged DELETED, so the
            ' flag travels with the rows to Insert or Update.
            Me.m_DODUMENT.dtImputStavke = Me.m_ds_Stavke
            Me.m_DODUMENT.dtImputZavisniTroskovi = Me.m_ds_ZavisniTroskovi

            'sumirana ukupna cijena dokumenta
            SetDocumentTotalPrice()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the document's PRICE to Σ PRICE_TOT × QUANTITY over the grid rows not flagged DELETED.
    ''' For example, 2 × 5.00 + 1 × 3.25 gives 13.25. It reads the grid cells, not m_ds_Stavke.
    ''' </summary>
    Public Sub SetDocumentTotalPrice()
        Try
            Dim SumTotal As Double

            Dim i As Integer

            SumTotal = 0

            For i = 0 To Me.grdStavke.Rows.Count - 1
                If Not mod_Global.GetValue(Me.grdStavke.Rows(i), "DELETED") Then
                    SumTotal = SumTotal + (mod_Global.GetValue(Me.grdStavke.Rows(i), "PRICE_TOT") * mod_Global.GetValue(Me.grdStavke.Rows(i), "QUANTITY"))
                End If
            Next

            m_DODUMENT.PRICE = SumTotal

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: document lock, at least one grid row, date present, warehouse
    ''' chosen, then each visible row's OPIS. The first failure sets the focus and stops the checks,
    ''' and only failures that set sMsg show a message.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try

            Dim bResult As Boolean = True
            Dim sMsg$ = ""
            ' A locked document fails without a message from this method, because sMsg stays empty
            ' for this branch.
            If mod_Functions.IsDodumentLocked(m_DODUMENT) Then
                Me.dtDateDocument.Focus()
                bResult = False

            ElseIf Me.grdStavke.Rows.Count = 0 Then
                sMsg = "Izdatnica treba imati barem jednu stavku!"
                Me.grdStavke.Focus()
                bResult = False

            ElseIf Mod_Main.Check_DBNULL(Me.dtDateDocument.Value) Is Nothing Then
                sMsg = "Unesite datum izdatnice!"
                Me.dtDateDocument.Focus()
                bResult = False

            ElseIf m_DODUMENT.SKLADISTE_ID = Nothing Then
                sMsg = "Unesite skladište!"
                btnListaSkladista.Focus()
                bResult = False

            Else
                'provjera stavki
                Dim i As Integer
                For i = 0 To Me.grdStavke.Rows.Count - 1
                    ' Rows flagged DELETED and the row currently being added are skipped. The OPIS
                    ' limit is 1000 characters, and text that trims to nothing is rejected.
                    If Not mod_Global.GetValue(Me.grdStavke.Rows(i), "DELETED") And Not Me.grdStavke.Rows(i).IsAddRow Then

                        'opis
                        If Me.grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                            sMsg = "Opis stavke prešao maksimalni broj karaktera!"
                            sMsg = sMsg & vbNewLine & Me.grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                            Me.grdStavke.Rows(i).Cells("OPIS").Selected = True
                            bResult = False
                            Exit For
                        ElseIf Me.grdStavke.Rows(i).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                            sMsg = "Obavezan upis polja polja 'Opis'!"
                            Me.grdStavke.Rows(i).Cells("OPIS").Selected = True
                            bResult = False
                            Exit For
                        End If

                    End If
                Next

            End If


            If bResult = False And sMsg <> "" Then
                MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After the message box closes, an Enter keystroke is sent to whichever control
                ' then has focus.
                SendKeys.Send("{ENTER}")
            End If

            Return bResult

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets only the header text and the date. Grid rows and the lblInventura and storno labels
    ''' are untouched, so callers clear m_ds_Stavke themselves.
    ''' </summary>
    Public Sub ClearControls()

        Me.txtDescription.Text = ""

        Me.lblDocLabel.Text = ""
        Me.lblUserCreated.Text = ""
        Me.lblSKLADISTA.Text = ""
        Me.lblDateCreated.Text = ""

        Me.dtDateDocument.Value = Now()

    End Sub


    ''' <summary>
    ''' m_mode is set before anything else because SetGUI_EditMode and SetDataGridAppearence_STAVKE,
    ''' both called below, read it to decide what to show.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)

        'set module variable
        m_mode = mode

        Try
            If mode = 3 Then
                ' LoadProductsValueList runs first. On a fresh grid it creates m_ds_Stavke and
                ' binds the filtered view, so the Is Nothing branch below then finds the table
                ' already present.
                LoadProductsValueList(True)
                ClearControls()
                ' Mode 3 always replaces m_DODUMENT with a new RM_Document whose DOCUMENT_ID is 8.
                ' Callers therefore set document fields only after calling SetMode(3).
                m_DODUMENT = New RM_Document
                m_DODUMENT.DOCUMENT_ID = 8


                If Me.m_ds_Stavke Is Nothing Then

                    'Stavke DataSource
                    Me.m_ds_Stavke = CreateStavke_DataSource()

                    Me.grdStavke.DataSource = Me.m_ds_Stavke

                End If

                ' The cost table is created once and kept across later mode switches.
                ' StornDocument clears its rows explicitly.
                If m_ds_ZavisniTroskovi Is Nothing Then
                    m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                End If

                Me.lblTitle.Text = "Unos inventurnog manjka"
                ' Clearing the rows here means a new document always starts with an empty grid,
                ' whatever was loaded before.
                Me.m_ds_Stavke.Rows.Clear()

                SetGUI_EditMode()

            ElseIf mode = 1 Then
                SetGUI_EditMode()

            ElseIf mode = 2 Then

                ' In view mode on a never-bound grid, the row table and filtered view are created
                ' here. On an already-bound grid the existing binding is kept.
                If Me.grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then

                    Me.m_ds_Stavke = CreateStavke_DataSource()

                    Dim myView As New DataView(Me.m_ds_Stavke)
                    myView.RowFilter = "DELETED=FALSE"
                    Me.grdStavke.DataSource = myView
                End If

                SetGUI_ReadOnlyMode()

            End If

            ' Every mode ends by reapplying the grid layout, which depends on m_mode, and by
            ' recomputing the totals.
            SetDataGridAppearence_STAVKE()
            Recalculate_Document_Data()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetGUI_ReadOnlyMode()

        Me.CancelToolStripMenuItem.Enabled = False

        ' In view mode SplitContainer1 is narrowed by pan4's width plus a 5-pixel gap, so pan4 can
        ' show beside it.
        Me.SplitContainer1.Size = New System.Drawing.Size(Me.panMain.Width - Me.pan4.Width - 5, Me.panMain.Height)
        Me.pan4.Visible = True

        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True

        Me.btnListaSkladista.Visible = False
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, False)
        mod_GUI.SET_GUI_TEXTBOX(Me.txtDescription, False, False, False)


        ' The warehouse label regains full width because the list button is hidden.
        Me.lblSKLADISTA.Width = Me.lblDocLabel.Width
        Me.lblInventura.Width = Me.lblDocLabel.Width

    End Sub

    Public Sub SetGUI_EditMode()

        ' Any pending edit on the active row is cancelled first, so values half-typed before the
        ' switch are reverted rather than kept.
        Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.CancelRowEdit)

        Me.CancelToolStripMenuItem.Enabled = True

        ' In edit and new mode the grid area fills the whole panel and pan4 is hidden, the reverse
        ' of SetGUI_ReadOnlyMode.
        Me.SplitContainer1.Size = Me.panMain.Size
        Me.pan4.Visible = False

        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False

        ' Only a new document lets the warehouse be picked. The label is shortened by the button's
        ' width plus 5 pixels so the button fits beside it.
        If Me.m_mode = 3 Then
            Me.btnListaSkladista.Visible = True
            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, True)
            mod_GUI.SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)

            Me.lblSKLADISTA.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5
        Else
            Me.btnListaSkladista.Visible = False
            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, True)
            mod_GUI.SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)

            Me.lblSKLADISTA.Width = Me.lblDocLabel.Width
            Me.lblInventura.Width = Me.lblDocLabel.Width

        End If

    End Sub

    Public Sub Recalculate_Document_Data()
        Try
            ' UpdateData first commits pending grid edits into m_ds_Stavke, because the sums below
            ' read the table and not the grid.
            Me.grdStavke.UpdateData()

            dTotal = 0
            dPDV = 0

            Dim i As Integer

            For i = 0 To Me.m_ds_Stavke.Rows.Count - 1
                ' The table holds deleted rows too, so the DELETED check is what keeps them out of
                ' the totals. For example, TOTAL 100 at PDV 25 adds 100 to dTotal and 25 to dPDV.
                If Not mod_Global.GetValue(Me.m_ds_Stavke.Rows(i), "DELETED") Then
                    dTotal += mod_Global.GetValue(Me.m_ds_Stavke.Rows(i), "TOTAL")
                    dPDV += mod_Global.GetValue(Me.m_ds_Stavke.Rows(i), "TOTAL") * mod_Global.GetValue(Me.m_ds_Stavke.Rows(i), "PDV") / 100
                End If
            Next

            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)

            ' The caption counts the rows the grid shows after filtering, so rows flagged DELETED
            ' are not included.
            Me.grdStavke.Text = "Broj stavki u listi: " & Me.grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes one grid row. With an article, the row is first refilled from it with quantity 1
    ''' and no discount; with Nothing, the row's own values are kept. Blank RABAT, MARZA, PRICE and
    ''' PRICE_ZAV become 0 and a blank QUANTITY becomes 1. Then PRICE_RABAT = PRICE_JED_PRODAJNI ×
    ''' (1 − RABAT/100), PRICE_TOT = PRICE_RABAT + PRICE_ZAV and TOTAL = PRICE_TOT × QUANTITY. For
    ''' example, 20 at 10 %, PRICE_ZAV 1 and 3 pieces give 18 + 1 = 19 per unit, total 57.
    ''' </summary>
    Public Sub SetRow(ByVal myRow As UltraGridRow, ByVal oArtikal As FIN_Artical, ByVal bMarza As Boolean, ByVal bProdajna As Boolean)
        Try

            ' The flag is raised before any cell is written, so the AfterCellUpdate events fired
            ' by these writes return immediately.
            Me.IsBussy = True

            If Not oArtikal Is Nothing Then
                myRow.Cells("ARTIKAL_ID").Value = oArtikal.ArticleID
                myRow.Cells("JED_MJERE").Value = oArtikal.MJERA
                myRow.Cells("CODE").Value = oArtikal.SIFRA
                myRow.Cells("NAZIV").Value = oArtikal.NAZIV
                ' PRICE and PRICE_JED_PRODAJNI both take the article's PRICE, so a newly picked
                ' row's unit cost starts at that price.
                myRow.Cells("PRICE").Value = oArtikal.PRICE
                myRow.Cells("PRICE_JED_PRODAJNI").Value = oArtikal.PRICE
                myRow.Cells("QUANTITY").Value = 1
                myRow.Cells("RABAT").Value = 0
                myRow.Cells("PDV").Value = oArtikal.TAX_value
                myRow.Cells("PDV_ID").Value = oArtikal.TAXES_ID
                myRow.Cells("PN").Value = oArtikal.POVRATNA_NAKNADA
                If oArtikal.OPIS.Trim = "" Then
                    myRow.Cells("OPIS").Value = oArtikal.NAZIV
                Else
                    myRow.Cells("OPIS").Value = oArtikal.OPIS
                End If

                myRow.Cells("DELETED").Value = False
                myRow.Cells("DELETE").Value = "BRIŠI"
            End If

            If myRow.Cells("RABAT").Text = "" Then
                myRow.Cells("RABAT").Value = 0
            End If

            If myRow.Cells("MARZA").Text = "" Then
                myRow.Cells("MARZA").Value = 0
            End If

            If myRow.Cells("QUANTITY").Text = "" Then
                myRow.Cells("QUANTITY").Value = 1
            End If

            If myRow.Cells("PRICE").Text = "" Then
                myRow.Cells("PRICE").Value = 0
            End If

            If myRow.Cells("PRICE_ZAV").Text = "" Then
                myRow.Cells("PRICE_ZAV").Value = 0
            End If

            'cijene
            myRow.Cells("PRICE_RABAT").Value = myRow.Cells("PRICE_JED_PRODAJNI").Value * (1 - (myRow.Cells("RABAT").Value / 100))

            myRow.Cells("PRICE_TOT").Value = myRow.Cells("PRICE_RABAT").Value + myRow.Cells("PRICE_ZAV").Value

            ' With bMarza, the selling price is rebuilt from PRICE_TOT plus the MARZA percent. For
            ' example, 19 at MARZA 20 gives 22.80. The row's TOTAL still uses PRICE_TOT.
            If bMarza = True Then
                myRow.Cells("PRICE_JED_PRODAJNI").Value = myRow.Cells("PRICE_TOT").Value * (1 + (myRow.Cells("MARZA").Value / 100))
            End If

            'redni broj
            If myRow.Cells("RED").Text = "" Then
                myRow.Cells("RED").Value = Me.grdStavke.Rows.Count
            End If

            'total
            myRow.Cells("TOTAL").Value = myRow.Cells("PRICE_TOT").Value * myRow.Cells("QUANTITY").Value


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        ' Cleared outside the Try block, so an exception inside SetRow cannot leave the grid's
        ' edit handlers disabled.
        Me.IsBussy = False

    End Sub

    Public Function CreateZavisniTrosak_DataSource() As System.Data.DataTable
        Dim dt As New System.Data.DataTable

        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))

        ' DELETED defaults to False, so rows added without setting the flag still pass the Not
        ' DELETED checks in the cost sums.
        dt.Columns("DELETED").DefaultValue = False

        Return dt

    End Function

    ''' <summary>
    ''' When a NAZIV or CODE list closes on an item, the BASE_IMPUT matching the cell text gives the
    ''' article ID, and SetRow refills the row from that article. If nothing is selected, OPIS is
    ''' set to its own display text and the handler stops.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp

        If Me.IsBussy = True Then Exit Sub

        Dim myRow As UltraGridRow = e.Cell.Row
        Dim Artical_id As Integer
        Dim oArtikal As FIN_Artical = Nothing

        Dim imput As BASE_IMPUT
        Dim index As Integer

        Dim myValueList As IValueList = e.Cell.Column.ValueList

        If myValueList.SelectedItemIndex > -1 Then
            imput = myValueList.GetValue(e.Cell.Text, index)
            If imput Is Nothing Then
                Exit Sub
            End If

            Artical_id = imput.ID

            'create article object
            If Not Artical_id = Nothing Then
                oArtikal = New FIN_Artical(Artical_id)
            End If
        Else
            If myValueList.SelectedItemIndex = -1 Then
                myRow.Cells("OPIS").Value = myRow.Cells("OPIS").Text
                Exit Sub
            End If
        End If

        myValueList = Nothing

        SetRow(myRow, oArtikal, False, False)

        'ponovo izračunaj ukupne cijene
        Me.Recalculate_Document_Data()
        Me.grdStavke.Focus()

    End Sub

    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If Me.IsBussy = True Then Exit Sub

            ' After a numeric edit in these columns, the row is recomputed only if it already has
            ' an article. A cleared cell is set to 0 and the row is recomputed either way. Totals
            ' follow in both cases.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, False, False)
                    End If

                    Recalculate_Document_Data()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, False, False)

                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "MARZA" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, True, False)
                    End If

                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, False, True)
                    End If

                    Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Then

                Dim myRow As UltraGridRow = e.Cell.Row
                Dim ID_Value As Integer
                Dim oArtikal As FIN_Artical = Nothing

                Dim imput As BASE_IMPUT

                Dim myValueList As IValueList = e.Cell.Column.ValueList

                If myValueList.SelectedItemIndex > -1 Then

                    imput = CType(e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex), BASE_IMPUT)

                    ID_Value = imput.ID

                    'create artical object
                    If Not ID_Value = Nothing Then
                        oArtikal = New FIN_Artical(ID_Value)
                    End If

                ElseIf myValueList.SelectedItemIndex = -1 Then
                    Exit Sub
                End If

                myValueList = Nothing

                SetRow(myRow, oArtikal, False, False)

                'ponovo izračunaj ukupne cijene
                Me.Recalculate_Document_Data()

                ' The row is auto-sized because the new article's OPIS may span several lines.
                e.Cell.Row.PerformAutoSize()


            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' A change in ORDER moves the row to its new place in the grid's current sort.
                e.Cell.Row.RefreshSortPosition()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try

            ' When the typed text cannot be stored in the cell's type, the cell stays in edit mode
            ' so the user can correct it in place.
            e.StayInEditMode = True

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            ' DELETE only flags the row. The filtered view then hides it, the totals are
            ' recomputed without it, and it is still saved with the flag set.
            If e.Cell.Column.Key = "DELETE" Then

                e.Cell.Row.Cells("DELETED").Value = True

                Me.Recalculate_Document_Data()
                Me.grdStavke.UpdateData()

            ElseIf e.Cell.Column.Key = "NAZIV" Then
                ' The NAZIV cell button opens details for the active row's article, shown for the
                ' document's warehouse.
                If Not Me.grdStavke.ActiveRow Is Nothing Then
                    Dim myArtikal_id As Integer = mod_Global.GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    mod_Functions.ShowArticalDetail(myArtikal_id, m_DODUMENT.SKLADISTE_ID)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' The grid raises this event when a data source is bound, so the layout from
            ' SetDataGridAppearence_STAVKE is reapplied after every rebind.
            SetDataGridAppearence_STAVKE()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetDataGridAppearence_STAVKE()
        Try

            mod_GUI.GridSettingsColors(Me.grdStavke, True)

            Me.grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = UIElementBorderStyle.Inset
            Me.grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.CellSelect

            ' Summaries are cleared before they are added, because both SetMode and
            ' InitializeLayout call this method. Without the clear, each call would stack another
            ' pair of sum rows.
            Me.grdStavke.DisplayLayout.Bands(0).Summaries.Clear()

            Dim Summary1 As Infragistics.Win.UltraWinGrid.SummarySettings
            Summary1 = Me.grdStavke.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, Me.grdStavke.DisplayLayout.Bands(0).Columns("TOTAL"))
            Summary1.DisplayFormat = "{0: #,##0.00}"
            Summary1.Appearance.FontData.Bold = DefaultableBoolean.True
            Summary1.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            Summary1.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            Summary1.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            Summary1.Appearance.TextVAlign = Infragistics.Win.VAlign.Default

            Summary1 = Me.grdStavke.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, Me.grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_MPC"))
            Summary1.DisplayFormat = "{0: #,##0.00}"
            Summary1.Appearance.FontData.Bold = DefaultableBoolean.True
            Summary1.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            Summary1.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            Summary1.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            Summary1.Appearance.TextVAlign = Infragistics.Win.VAlign.Default

            Dim bEdit As Boolean
            ' bEdit is True only in view mode (2) and is passed as a column flag for NAZIV,
            ' PRICE_TOT, TOTAL and TOTAL_MPC below.
            If m_mode = 2 Then bEdit = True Else bEdit = False

            ' The warehouse check runs on every layout pass, so changing SKLADISTE_ID takes effect
            ' the next time the layout is applied.
            _IS_MATERIJALNO = mod_Functions.IsSkladisteMaterijalno_BySklad_ID(m_DODUMENT.SKLADISTE_ID)

            'headers 
            mod_GUI.GridSettingsColumns(Me.grdStavke, "CODE", "Šifra", 100, 0, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "NAZIV", "Artikal", 200, 1, Infragistics.Win.HAlign.Left, Nothing, bEdit, True, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "JED_MJERE", "Jed.", 40, 2, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "PRICE_TOT", "Jed. nabavna" & vbNewLine & "cijena ", 80, 3, Infragistics.Win.HAlign.Right, "#,##0.00", False, bEdit, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" & vbNewLine & "cijena", 80, 4, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbNewLine & "cijena", 80, 5, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "QUANTITY_SKL", "Kol." & vbNewLine & "na skladištu", 30, 8, Infragistics.Win.HAlign.Right, "#,##0.00#", False, m_mode = 3, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "QUANTITY", "Kol.", 30, 9, Infragistics.Win.HAlign.Right, "#,##0.00#")
            mod_GUI.GridSettingsColumns(Me.grdStavke, "TOTAL", "Iznos" + vbNewLine + "nabave", 80, 13, Infragistics.Win.HAlign.Right, "#,##0.00", False, bEdit, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "TOTAL_MPC", "Maloprodajni" & vbNewLine & "iznos", 80, 15, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO And bEdit, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "DELETE", " ", 40, 15, Infragistics.Win.HAlign.Center, Nothing)

            ' View mode hides DELETE. Mode 3, or mode 1 with RM_ALLOW_EDIT, opens the code, name,
            ' quantity, discount, price and description columns for editing. Mode 1 without the
            ' setting leaves only OPIS editable and hides DELETE.
            If m_mode = 2 Then
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

            ElseIf m_mode = 3 Or m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True Then
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit

                Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit

                Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 And My.Settings.RM_ALLOW_EDIT = False Then
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit

                Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.Disabled

                Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

            End If

            ' Only mode 3 gets the fixed add row at the top, and EnterEditModeOnAddRow depends on
            ' that setting.
            If m_mode = 3 Then
                Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
            Else
                Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            End If

            Me.grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = ColumnStyle.Button
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line and grow the row's height as text is
            ' typed. PerformAutoSize in the update handler relies on these settings.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' Typing any part of a name or code filters the suggestions, not only the leading
            ' characters.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            'layout
            Me.grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            Me.grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            Me.grdStavke.UseOsThemes = DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub lblUserCreated_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' Opens the details of the user stored in USR_ID_CREATED.
            DRATATO.mod_Functions.ShowUserDetail(Me.m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which still passes through the unsaved-changes question outside
        ' view mode. Every other key goes to ShowPrecaci.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            mod_Functions.ShowPrecaci(e)
        End If

    End Sub

    ''' <summary>
    ''' Arrow keys, Enter and Tab move between cells and immediately reopen edit mode, so typing can
    ''' continue from cell to cell.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown

        If Not Me.grdStavke.ActiveRow Is Nothing Then

            If Me.grdStavke.ActiveCell Is Nothing Then
                Exit Sub
            End If

            ' Inside OPIS, every key except Tab is left to the editor, so Enter and the arrows
            ' work within multi-line text.
            If Me.grdStavke.ActiveCell.Column.Key = "OPIS" Then
                If e.KeyCode <> Keys.Tab Then
                    e.Handled = False
                    Exit Sub
                End If
            End If

            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            ElseIf e.KeyCode = Keys.Down Then

                ' Up and Down in NAZIV or CODE are left to the grid, so the keys reach the
                ' drop-down editor instead of moving to another row.
                If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                Else
                    e.Handled = True
                    Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                    Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                End If

            ElseIf e.KeyCode = Keys.Up Then

                If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                Else
                    e.Handled = True
                    Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                End If

            ElseIf e.KeyCode = Keys.Right Then
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            ElseIf e.KeyCode = Keys.Left Then
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
                Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            ElseIf e.KeyCode = Keys.Tab Then
                ' In view mode Tab keeps the grid's default behaviour.
                If m_mode = 2 Then
                    Exit Sub
                End If

                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

                ' After Tab, movement continues while the new cell cannot enter edit mode. It
                ' stops at the first editing cell, or when NextCellByTab returns False at the end
                ' of the grid.
                Dim myActiveCell As Infragistics.Win.UltraWinGrid.UltraGridCell = Me.grdStavke.ActiveCell
                While Not myActiveCell Is Nothing
                    If myActiveCell.IsInEditMode = True Then
                        Exit While
                    Else
                        If Not Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then
                            Exit While
                        End If

                        Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    End If

                    myActiveCell = Me.grdStavke.ActiveCell
                End While
            End If
        End If

    End Sub


    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        Try

            ' SetData runs before IsStavkeOK so that the quantity-sign check sees the current
            ' rows. When the check fails, the message is shown and the save stops.
            SetData()

            If mod_Functions.IsStavkeOK(m_DODUMENT) = False Then

                If MessageBox.Show("Stavke za ovaj tip dokumenta nemaju valjan predznak za količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) Then
                    Exit Sub
                End If
            End If

            If ValidateFields() Then

                'setdata firts for new arrangment of stavke objects
                SetData()

                ' Mode 3 inserts a new document; mode 1 updates the stored one.
                If m_mode = 3 Then
                    m_DODUMENT.Insert()
                Else
                    m_DODUMENT.Update()
                End If

                ISChanged = True

                ' Reloading the same object calls SetMode(2), which switches to view mode. Closing
                ' afterwards then skips the unsaved-changes question.
                LoadData(m_DODUMENT)

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        ' Editing starts only if CanEdit_RM_Document allows it for this document.
        If mod_Functions.CanEdit_RM_Document(m_DODUMENT, True) = False Then Exit Sub
        Me.SetMode(1)
    End Sub
    Private Sub btnCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

        ' Cancelling in edit mode reloads the stored document by ID and discards the edits. In new
        ' mode the form closes, and that close still asks for confirmation.
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub

    Public Sub RefreshData()
        Try
            ' A new RM_Document is read from the database by DOC_ZAGLAVLJE_ID, so unsaved changes
            ' held in the current object are discarded.
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If Not m_mode = 2 Then
            Dim item As System.Windows.Forms.ToolStripMenuItem = sender
            Dim menu As System.Windows.Forms.ContextMenuStrip = item.Owner

            ' The warehouse is cleared only when the menu was opened on lblSKLADISTA, and never in
            ' view mode. The cleared ID then fails ValidateFields until another warehouse is
            ' picked.
            If menu.SourceControl.Equals(Me.lblSKLADISTA) Then
                m_DODUMENT.SKLADISTE_ID = Nothing
                Me.lblSKLADISTA.Text = ""
            End If

        End If
    End Sub

    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs)
        Try
            If Me.m_mode = 2 Then
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub btnListaSkladista_Click(sender As System.Object, e As System.EventArgs) Handles btnListaSkladista.Click

        Try
            Dim frmLista As New frm_RM_SkladisteLista(True, 3)
            Dim myResult As DialogResult = frmLista.ShowDialog()

            ' Only OK with an active row copies the chosen name and ID. Any other result leaves
            ' the current warehouse unchanged.
            If myResult = Windows.Forms.DialogResult.OK Then

                If Not frmLista.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SKLADISTE_NAME = frmLista.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = frmLista.CHOSED_ID
                    Me.lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub KopirajToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim item As System.Windows.Forms.ToolStripMenuItem = sender
            Dim menu As System.Windows.Forms.ContextMenuStrip = item.Owner
            ' The text of the control the menu was opened on is copied. With False as the second
            ' argument, the clipboard data is not kept after the application exits.
            Clipboard.SetDataObject( _
                menu.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub grdZavisni_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            ' The cost row is only flagged, just as DELETED works for item rows. The cost sums
            ' skip it from then on.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnRedistribute_Click(sender As Object, e As EventArgs)
        RedistributeZvisniTrosak()
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Printing works only in view mode. The report is prepared for the stored document,
            ' and only if that succeeds is it shown modally and a new BackgroundWorker assigned to
            ' bwFileSave and started.
            If Me.m_mode = 2 Then
                Dim frm As New frm_Report

                If frm.RM_ISPIS_VISAK_MANJAK(frm.rptViewer.LocalReport, m_DODUMENT) Then
                    frm.ShowDialog()

                    'create background worker
                    Me.bwFileSave = New System.ComponentModel.BackgroundWorker
                    Me.bwFileSave.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnStorn_Click(sender As System.Object, e As System.EventArgs) Handles btnStorn.Click
        Try

            ' The checks below run only if CanEdit_RM_Document allows this document; it is called
            ' without the message flag used by btnEdit_Click.
            If mod_Functions.CanEdit_RM_Document(m_DODUMENT, False) = False Then Exit Sub

            ' A document that has already been reversed offers to open the reversing document. A
            ' document that is itself a reversal offers to open the one it reversed. Only a
            ' document that is neither gets reversed.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbNewLine & _
                                    "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Exit Sub
                Else
                    mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                If MessageBox.Show("Dokument je sam storno dokumenta!" & vbNewLine & _
                                    "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Exit Sub
                Else
                    mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                StornDocument(m_DODUMENT)
            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the form into a new document that mirrors oDocument with negated quantities, totals
    ''' and cost prices. The warehouse and other links are copied, and DOC_ZAGLAVLJE_STORNED_ID
    ''' points back to the source document.
    ''' </summary>
    Public Sub StornDocument(ByVal oDocument As RM_Document)
        Try
            ClearControls()
            ' SetMode(3) replaces m_DODUMENT. Because oDocument is a separate reference, it still
            ' points to the source document here, even when btnStorn_Click passed in m_DODUMENT.
            SetMode(3)

            Me.m_ds_Stavke.Rows.Clear()
            Me.m_ds_ZavisniTroskovi.Rows.Clear()

            Me.dtDateDocument.Value = Now
            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL

            Me.lblSKLADISTA.Text = oDocument.SKLADISTE_NAME
            Me.txtDescription.Text = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_LABEL

            Me.lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID

            Dim i As Integer
            For i = 0 To oDocument.dtStavke.Rows.Count - 1
                Try
                    Dim Artikal_id As Integer = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    Dim oArtikal As New FIN_Artical(Artikal_id)
                    Dim myRow As DataRow = Me.m_ds_Stavke.Rows.Add()
                    myRow("NAZIV") = oDocument.dtStavke.Rows(i).Item("ART_NAZIV")
                    myRow("OPIS") = oDocument.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                    myRow("ARTIKAL_ID") = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    myRow("CODE") = oDocument.dtStavke.Rows(i).Item("ART_SIFRA")
                    ' Quantity and both totals are negated. For example, a count of 4 with
                    ' PRICE_TOT 2.50 gives QUANTITY −4 and TOTAL −(2.50 × 4) = −10.
                    myRow("QUANTITY") = -oDocument.dtStavke.Rows(i).Item("SDS_COUNT")
                    myRow("RABAT") = oDocument.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                    myRow("JED_MJERE") = oDocument.dtStavke.Rows(i).Item("SDS_MJERA")
                    myRow("PRICE") = mod_Global.GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED")
                    ' PRICE_RABAT and the selling prices come from the article's current data, not
                    ' from the stored row, while PRICE, PRICE_ZAV and PRICE_TOT are copied as
                    ' stored.
                    myRow("PRICE_RABAT") = oArtikal.PRICE - ((oArtikal.PRICE * myRow("RABAT")) / 100)
                    myRow("PRICE_ZAV") = mod_Global.GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    myRow("PRICE_TOT") = mod_Global.GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                    myRow("TOTAL") = -myRow("PRICE_TOT") * mod_Global.GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")
                    myRow("TOTAL_ZAV") = -myRow("PRICE_ZAV") * mod_Global.GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")
                    myRow("PRICE_JED_PRODAJNI") = oArtikal.PRICE
                    myRow("PRICE_JED_PRODAJNI_MPC") = oArtikal.MPC
                    myRow("PDV") = oArtikal.TAX_value
                    myRow("PDV_ID") = oArtikal.TAXES_ID
                    myRow("PN") = oArtikal.POVRATNA_NAKNADA
                    myRow("PAKIRANJE") = oArtikal.ART_PAKIRANJE
                    myRow("DELETED") = False
                    myRow("DELETE") = "BRIŠI"
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            ' Cost rows are copied with negated SDZ_PRICE, so the reversal's cost sum is the
            ' negative of the original's. Totals are recomputed only when the source has a cost
            ' table.
            If Not oDocument.dtZavisniTroskovi Is Nothing Then
                For i = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        Dim myRow As DataRow = Me.m_ds_ZavisniTroskovi.Rows.Add()

                        myRow("OPIS") = mod_Global.GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        myRow("PRICE") = -mod_Global.GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                        myRow("DELETED") = False
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next

                Recalculate_Document_Data()
                Me.grdStavke.UpdateData()
            End If
            Me.grdStavke.UpdateData()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblContact_Click(sender As Object, e As System.EventArgs)
        Try
            ' The contact is opened only when CONTACT_ID differs from Nothing, the default value
            ' of its type.
            If m_DODUMENT.CONTACT_ID.Equals(Nothing) = False Then
                DRATATO.mod_Functions.ShowContactDetail(m_DODUMENT.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As System.EventArgs)
        Try
            ' Only a positive COMPANY_ID opens company details.
            If m_DODUMENT.COMPANY_ID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedDocument_Click(sender As Object, e As EventArgs) Handles lblStornedDocument.Click
        Try
            ' Only a positive STORNED_ID opens the document that this one reversed.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedByDocument_Click(sender As Object, e As EventArgs) Handles lblStornedByDocument.Click
        Try
            ' Only a positive STORNED_BY_ID opens the document that reversed this one.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblBill_Click(sender As Object, e As EventArgs)
        ' Opens the details for the document's BILL_ID.
        mod_Functions.ShowBillDetail(m_DODUMENT.BILL_ID)
    End Sub

    Private Sub lblSO_Click(sender As Object, e As EventArgs) Handles lblInventura.Click
        ' Opens the stock-take document this shortage was built from, through INVENTURA_ID.
        mod_Functions.ShowInventuraDetail(m_DODUMENT.INVENTURA_ID)
    End Sub

    Private Sub btnRecalculate_PRICES_Click(sender As Object, e As EventArgs) Handles btnRecalculate_PRICES.Click
        Try

            ' The recalculation runs only in view mode, and only for a document that
            ' CanEdit_RM_Document allows.
            If Not m_mode = 2 Then Exit Sub

            If mod_Functions.CanEdit_RM_Document(m_DODUMENT, True) = False Then Exit Sub

            Dim oFilter As New BASE_FILTER
            oFilter.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID

            Dim dal As New DAL_DB_SKLADISTA(mod_Global.G_ConString)
            ' RM_SKL_RECALC_NC_BY_ID is given the document's DOC_ZAGLAVLJE_ID in a BASE_FILTER.
            ' RefreshData then reloads the document so the grid shows the values now stored.
            dal.RM_SKL_RECALC_NC_BY_ID(oFilter)

            RefreshData()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub pan1_Paint(sender As Object, e As PaintEventArgs) Handles pan1.Paint

    End Sub
End Class

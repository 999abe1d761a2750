' A Windows form for viewing and editing one price-change document: a header with date, warehouse,
' description and label, plus a grid of article rows holding old and new price, tax, stock
' quantity and value difference. LoadData copies the document's dtStavke into the form-owned table
' m_ds_Stavke, which the grid shows through a DataView that hides rows flagged DELETED. Rows
' change through the frm_MP_ZPC_ITEM dialog (add, detail) or a soft-delete flag, and stay in
' m_ds_Stavke until save. Saving runs SetData, ValidateFields, then Insert or Update by m_mode,
' and reloads the document read-only. m_mode, set by SetMode, drives which buttons show, which
' fields are editable, which shortcut keys act and whether closing asks for confirmation.
Imports DRATATO.mod_Language
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports System.IO
Imports Infragistics.Win.UltraWinGrid

Imports DRATATO

Public Class frm_MP_ZPC

    ''' <summary>
    ''' Current Base_Enumerators.Enum_Edit_Mode value, written first thing in SetMode and read by
    ''' the GUI setup, the grid column settings, the shortcut handlers, printing and FormClosing.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' True while SetRow is writing cells, so code watching cell changes can tell its own writes
    ''' from user edits; SetRow clears it after its Try block, so it is reset even when an error was
    ''' caught.
    ''' </summary>
    Dim IsBussy As Boolean
    ''' <summary>
    ''' Set to True after every successful Insert or Update in btnSave_Click, so the code that
    ''' opened this form can see that the document was written.
    ''' </summary>
    Public ISChanged As Boolean = False
    Dim TotalAccount As Double
    Dim nfi As System.Globalization.NumberFormatInfo

    ''' <summary>
    ''' The document being shown or edited; replaced by LoadData and by SetMode(Create), and its
    ''' SKL_ID is required by ValidateFields.
    ''' </summary>
    Private m_DODUMENT As MP_ZPC
    ''' <summary>
    ''' Item rows as edited on screen; created once and then cleared and refilled, so the grid's
    ''' DataView binding stays valid across reloads. On save it is handed to the document as
    ''' dtImput, soft-deleted rows included.
    ''' </summary>
    Private m_ds_Stavke As DataTable
    ''' <summary>
    ''' Active non-service articles keyed by ART_ID with the name as display text; m_Sifra below
    ''' holds the same keys with the code as display text. Both are rebuilt by
    ''' CreateArticalValueList.
    ''' </summary>
    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList
    ''' <summary>
    ''' Toggled by btnFilter_Click; True while the grid's filter row is switched on.
    ''' </summary>
    Private FILTER_ACTIVE As Boolean = False

    ''' <summary>
    ''' Asks for confirmation before closing in Create and Update mode; answering anything but OK
    ''' sets e.Cancel so the form stays open with its edits. Read-only mode closes without asking,
    ''' and since a successful save reloads in read-only, closing after a save does not prompt.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the shared colour and label styles to panels and titles. lblSKL_DOC always gets the
    ''' read-only colour and link style, because it only opens the linked document and is never
    ''' edited here.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadStaticStrings()
        'setovanje boje dokumenta
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle3)
        SET_GUI_TITLE_SMALL(lblTitle4)
        SET_GUI_LABEL_LINK(lblUserCreated, False)
        SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        SET_GUI_LABEL_VALUE(lblDocLabel, False)
        lblSKL_DOC.BackColor = Var_Color_Mode_ReadOnly
        SET_GUI_LABEL_LINK(lblSKL_DOC, False)

    End Sub
#Region "Public m_functions"
    ''' <summary>
    ''' Tooltips name the same keys handled in frm_KeyDown (F5/Insert, F6, F9, Esc), so the two must
    ''' be changed together.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnAdd, "Dodavanje stavke (F5 ili Insert)")
            ttInfo.SetToolTip(btnDetail, "Detalji stavke")
            ttInfo.SetToolTip(btnDelete, "Brisanje stavke")
            ttInfo.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje naloga (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje naloga (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows a document in read-only mode: clears the controls, switches the GUI to read-only, then
    ''' copies header fields and every item row into m_ds_Stavke. It is also the last step of a save
    ''' and of cancelling an edit, so all of those end read-only.
    ''' </summary>
    Public Sub LoadData(ByVal myDoc As MP_ZPC)
        Try
            ClearControls()
            SetMode(Base_Enumerators.Enum_Edit_Mode.ReadOnly)
            m_DODUMENT = myDoc
            lblTitle.Text = "Zapisnik o promjeni cijena broj:" & m_DODUMENT.LABEL
            Me.Text = "ID: " & m_DODUMENT.ID.ToString
            dtDateDocument.Value = m_DODUMENT.DATUM_DOKUMENTA
            lblSKLADISTA.Text = m_DODUMENT.SKL_NAME
            lblSKL_DOC.Text = m_DODUMENT.SDZ_LABEL
            txtDescription.Text = m_DODUMENT.DESCRIPTION
            lblDocLabel.Text = m_DODUMENT.LABEL
            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            'popunjavanje stavki
            If m_ds_Stavke Is Nothing Then
                m_ds_Stavke = CreateZPC_DataSource()
                Dim myView As New DataView(m_ds_Stavke)
                myView.RowFilter = "DELETED=FALSE"
                grdItems.DataSource = myView
            End If
            ' Emptying before the copy keeps rows of a previously shown document or discarded
            ' edits from surviving a reload.
            m_ds_Stavke.Clear()
            Dim index As Integer
            Dim mRow As DataRow
            ' Each source row becomes one new row; DELETED is left to its column default of False,
            ' so every loaded row is visible.
            For index = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                mRow = m_ds_Stavke.Rows.Add()
                mRow("PCS_PCZ_ID") = m_DODUMENT.dtStavke.Rows(index)("PCS_PCZ_ID")
                mRow("PCS_SDS_ID") = m_DODUMENT.dtStavke.Rows(index)("PCS_SDS_ID")
                mRow("PCS_ID") = m_DODUMENT.dtStavke.Rows(index)("PCS_ID")
                mRow("PCS_ART_ID") = m_DODUMENT.dtStavke.Rows(index)("PCS_ART_ID")
                ' Price and stock columns go through GetValue, while ID, tax and text columns are
                ' copied directly from the source row.
                mRow("PCS_CIJENA_OLD") = GetValue(m_DODUMENT.dtStavke.Rows(index), "PCS_CIJENA_OLD")
                mRow("PCS_CIJENA_NEW") = GetValue(m_DODUMENT.dtStavke.Rows(index), "PCS_CIJENA_NEW")
                mRow("PCS_TAX_ID") = m_DODUMENT.dtStavke.Rows(index)("PCS_TAX_ID")
                mRow("PCS_STANJE_NA_ZALIHI") = GetValue(m_DODUMENT.dtStavke.Rows(index), "PCS_STANJE_NA_ZALIHI")
                mRow("PCS_TAX_ID_NEW") = m_DODUMENT.dtStavke.Rows(index)("PCS_TAX_ID_NEW")
                ' Loaded rows start with CHANGE_PRICE False; only the item dialog in btnAdd_Click
                ' or btnDetail_Click sets it from UPDATE_PRICE.
                mRow("CHANGE_PRICE") = False
                mRow("ART_NAZIV") = m_DODUMENT.dtStavke.Rows(index)("ART_NAZIV")
                mRow("ART_SIFRA") = m_DODUMENT.dtStavke.Rows(index)("ART_SIFRA")
                mRow("ART_MJERA") = m_DODUMENT.dtStavke.Rows(index)("ART_MJERA")
                mRow("PDV_NEW") = m_DODUMENT.dtStavke.Rows(index)("PDV_NEW")
                mRow("PDV_OLD") = m_DODUMENT.dtStavke.Rows(index)("PDV_OLD")
                mRow("RAZLIKA_PDV") = m_DODUMENT.dtStavke.Rows(index)("RAZLIKA_PDV")
                mRow("RAZLIKA_MPC") = m_DODUMENT.dtStavke.Rows(index)("RAZLIKA_MPC")
                mRow("TAX_NAME_OLD") = m_DODUMENT.dtStavke.Rows(index)("TAX_NAME_OLD")
                mRow("TAX_NAME_NEW") = m_DODUMENT.dtStavke.Rows(index)("TAX_NAME_NEW")
            Next
            ' Commits any pending grid edit to the bound table after the refill.
            grdItems.UpdateData()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the Materials and MaterialCodes lists from G_Materials, loading G_Materials from the
    ''' database only when it is still Nothing, so later calls reuse the cached table. Rows with
    ''' MAT_ACTIVE False are skipped; every kept material goes into both lists under the same MAT_ID
    ''' key, once by name and once by code.
    ''' </summary>
    Public Sub CreateMaterialValueList()
        Try
            If G_Materials Is Nothing Then
                Dim da As New DAL_DB_MATERIAL(G_ConString)
                G_Materials = da.MAT_MATERIAL_GetAll()
            End If
            Materials = New Infragistics.Win.ValueList
            MaterialCodes = New Infragistics.Win.ValueList
            For index As Integer = 0 To G_Materials.Rows.Count - 1
                If CBool(G_Materials.Rows(index)("MAT_ACTIVE")) Then
                    Materials.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Materials.Rows(index), "MAT_ID"))), CStr(G_Materials.Rows(index)("MAT_NAME")))
                    MaterialCodes.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Materials.Rows(index), "MAT_ID"))), CStr(G_Materials.Rows(index)("MAT_SIFRA")))
                End If
            Next
            MaterialCodes.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            Materials.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for articles: G_Articles is fetched once and cached, and only rows with
    ''' ART_ACTIVE True and ART_IS_USLUGA False enter m_Articals (by ART_NAZIV) and m_Sifra (by
    ''' ART_SIFRA), both keyed by ART_ID and sorted ascending.
    ''' </summary>
    Public Sub CreateArticalValueList()
        Try
            If G_Articles Is Nothing Then
                Dim db_obj As New DAL_DB_FINANCE(G_ConString)
                G_Articles = db_obj.FIN_ARTIKLI_GetAll
            End If
            m_Articals = New Infragistics.Win.ValueList
            m_Sifra = New Infragistics.Win.ValueList
            For index As Integer = 0 To G_Articles.Rows.Count - 1
                If G_Articles.Rows(index)("ART_ACTIVE") And Not G_Articles.Rows(index)("ART_IS_USLUGA") Then
                    m_Articals.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(index), "ART_ID"))), CStr(G_Articles.Rows(index)("ART_NAZIV")))
                    m_Sifra.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(index), "ART_ID"))), CStr(G_Articles.Rows(index)("ART_SIFRA")))
                End If
            Next
            m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the article lists through CreateArticalValueList; the cached G_Articles is not
    ''' refetched.
    ''' </summary>
    Public Sub LoadProductsValueList(ByVal isArticleupdated As Boolean)
        Try
            CreateArticalValueList()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Spreads the amount Total over the non-deleted grid rows in proportion to each row's
    ''' discounted value (PRICE_JED_PRODAJNI × (1 − RABAT/100) × QUANTITY). The first pass sums
    ''' those values into SumaAviona; the second gives each row its rounded share in TOTAL_ZAV and
    ''' the per-unit share in PRICE_ZAV.
    ''' </summary>
    Public Sub RedistributeZvisniTrosak()
        Try

            Dim index As Integer
            Dim Total As Double = 0
            Dim SumaAviona As Double = 0
            Dim TotalZavAvio As Double = 0
            Dim SumZav As Double = 0
            Dim BVal As Double = 0
            For index = 0 To grdItems.Rows.Count - 1
                If Not GetValue(grdItems.Rows(index), "DELETED") Then SumaAviona = SumaAviona + (grdItems.Rows(index).Cells("PRICE_JED_PRODAJNI").Value * (1 - grdItems.Rows(index).Cells("RABAT").Value / 100) * grdItems.Rows(index).Cells("QUANTITY").Value)
            Next
            For index = 0 To grdItems.Rows.Count - 1
                If Not GetValue(grdItems.Rows(index), "DELETED") Then
                    ' The last grid row gets Total minus the sum of the rounded shares already
                    ' given, so rounding differences land on it and the shares add up exactly to
                    ' Total.
                    If Not index = grdItems.Rows.Count - 1 Then
                        BVal = Math.Round(grdItems.Rows(index).Cells("PRICE_JED_PRODAJNI").Value * (1 - grdItems.Rows(index).Cells("RABAT").Value / 100) * grdItems.Rows(index).Cells("QUANTITY").Value, 2)
                        BVal = Math.Round(BVal / SumaAviona * Total, 2)
                        grdItems.Rows(index).Cells("TOTAL_ZAV").Value = BVal
                        SumZav += BVal
                        ' Per-unit share is the row's rounded total share divided by its QUANTITY,
                        ' rounded again to two decimals.
                        BVal = Math.Round(BVal / grdItems.Rows(index).Cells("QUANTITY").Value, 2)
                        grdItems.Rows(index).Cells("PRICE_ZAV").Value = BVal
                    Else
                        grdItems.Rows(index).Cells("TOTAL_ZAV").Value = Total - SumZav
                        grdItems.Rows(index).Cells("PRICE_ZAV").Value = Math.Round((Total - SumZav) / grdItems.Rows(index).Cells("QUANTITY").Value, 2)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the editable header fields and the item table into m_DODUMENT and stamps the
    ''' logged-in user's ID, ready for Insert or Update.
    ''' </summary>
    Public Sub SetData()
        Try

            m_DODUMENT.USER_ID = G_Korisnik_Logged.ID
            m_DODUMENT.DATUM_DOKUMENTA = dtDateDocument.Value
            m_DODUMENT.DESCRIPTION = txtDescription.Text
            m_DODUMENT.dtImput = m_ds_Stavke
            SetDocumentTotalPrice()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub SetDocumentTotalPrice()

    End Sub
    ''' <summary>
    ''' Checks only the first failing rule, in order: a warehouse must be chosen (SKL_ID not 0),
    ''' then a document date must be present. Focus moves to the control that needs input and a
    ''' single info message is shown; an exception also returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bOK As Boolean = True
            Dim msgError As String = ""

            If m_DODUMENT.SKL_ID = 0 Then
                msgError = "Unesite skladište!"
                btnListaSkladista.Focus()
                bOK = False
            ElseIf Mod_Main.Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                msgError = "Unesite datum zapisnika o promjeni cijena!"
                dtDateDocument.Focus()
                bOK = False
            End If
            'info poruke
            If Not bOK And msgError <> "" Then
                MessageBox.Show(msgError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return bOK

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Resets header controls only; the item table is left alone, and the date goes to the current
    ''' time rather than being emptied.
    ''' </summary>
    Public Sub ClearControls()
        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblUserCreated.Text = ""
        lblSKLADISTA.Text = ""
        dtDateDocument.Value = Now
    End Sub
    ''' <summary>
    ''' m_mode is stored before any GUI work because SetGUI_EditMode and the grid column settings
    ''' read it. Create starts a fresh MP_ZPC on the default warehouse G_MP_SKLADISTE with an empty
    ''' item table; Update only changes the GUI; ReadOnly hides the edit controls.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            If mode = Base_Enumerators.Enum_Edit_Mode.Create Then
                'novi dokument
                ClearControls()
                m_DODUMENT = New MP_ZPC()
                m_DODUMENT.SKL_ID = G_MP_SKLADISTE.ID
                lblSKLADISTA.Text = G_MP_SKLADISTE.NAZIV
                ' In Create mode the table may not exist yet when no document was loaded before,
                ' so it and the filtered binding are built here the same way as in LoadData.
                If m_ds_Stavke Is Nothing Then
                    m_ds_Stavke = CreateZPC_DataSource()
                    Dim myView As New DataView(m_ds_Stavke)
                    myView.RowFilter = "DELETED=FALSE"
                    grdItems.DataSource = myView
                End If
                lblTitle.Text = "Unos zapisnika o promjeni cijena"
                m_ds_Stavke.Rows.Clear()
                SetGUI_EditMode()
            ElseIf mode = Base_Enumerators.Enum_Edit_Mode.Update Then
                SetGUI_EditMode()
            ElseIf mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly Then
                SetGUI_ReadOnlyMode()
            End If
            ' Re-run on every mode change because some column settings take m_mode as an argument.
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Hides the side panel pan4 and lets the split container take the full panel size, shows Edit
    ''' and Close, and makes date and description read-only.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False

        SplitContainer1.Size = panMain.Size
        pan4.Visible = False
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnListaSkladista.Visible = False
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)

        lblSKLADISTA.Width = lblDocLabel.Width
        lblSKL_DOC.Width = lblDocLabel.Width

    End Sub
    ''' <summary>
    ''' Shows pan4 beside the grid by narrowing the split container to the panel width minus pan4
    ''' and a 5-pixel gap, and swaps Edit/Close for Save/Cancel.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Me.ActiveControl = grdItems

        CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        'dokument u sebi ima neke podatke koji se ne mogu mijenjati
        If My.Settings.RM_ALLOW_EDIT Or m_mode = Base_Enumerators.Enum_Edit_Mode.Create Then
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
            lblSKL_DOC.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
            lblSKL_DOC.Width = lblDocLabel.Width
        End If
        ' The warehouse picker appears only while creating; the warehouse label is narrowed by the
        ' button's width plus 5 pixels to make room for it.
        If m_mode = Base_Enumerators.Enum_Edit_Mode.Create Then
            btnListaSkladista.Visible = True
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListaSkladista.Visible = False
            lblSKLADISTA.Width = lblDocLabel.Width
        End If

    End Sub
    ''' <summary>
    ''' Fills a grid row from an article when one is given, fills empty RABAT, MARZA, QUANTITY,
    ''' PRICE and PRICE_ZAV with defaults, then recomputes the price chain. For example
    ''' PRICE_JED_PRODAJNI 100 and RABAT 10 give PRICE_RABAT 90; with PRICE_ZAV 5, PRICE_TOT is 95;
    ''' with bMarza and MARZA 20, PRICE_JED_PRODAJNI becomes 114; QUANTITY 2 makes TOTAL 190.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical, ByVal bMarza As Boolean, ByVal bProdajna As Boolean)
        Try
            IsBussy = True
            If Not oArticle Is Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID

                oRow.Cells("JED_MJERE").Value = oArticle.MJERA

                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("QUANTITY").Value = 1
                oRow.Cells("RABAT").Value = 0

                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                ' An article with a blank description takes its name as OPIS.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                oRow.Cells("DELETED").Value = False

            End If
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 - oRow.Cells("RABAT").Value / 100)
            oRow.Cells("PRICE_TOT").Value = oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value
            If bProdajna Then

            End If
            If bMarza Then
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oRow.Cells("PRICE_TOT").Value * (1 + oRow.Cells("MARZA").Value / 100)
            Else

            End If
            ' A row with no RED value is numbered with the current grid row count.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdItems.Rows.Count
            oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub
    ''' <summary>
    ''' Defines the column layout used for m_ds_Stavke; the names match those read from dtStavke in
    ''' LoadData and the keys set up in SetDataGridAppearence_STAVKE.
    ''' </summary>
    Public Function CreateZPC_DataSource() As DataTable
        Dim oDT As DataTable
        oDT = New DataTable
        oDT.Columns.Add("PCS_ID", GetType(Integer))
        oDT.Columns.Add("ART_NAZIV", GetType(String))
        oDT.Columns.Add("ART_SIFRA", GetType(String))
        oDT.Columns.Add("ART_MJERA", GetType(String))
        oDT.Columns.Add("PCS_PCZ_ID", GetType(Integer))
        oDT.Columns.Add("PCS_ART_ID", GetType(Integer))
        oDT.Columns.Add("PCS_CIJENA_OLD", GetType(Double))
        oDT.Columns.Add("PCS_CIJENA_NEW", GetType(Double))
        oDT.Columns.Add("PCS_TAX_ID", GetType(Integer))
        oDT.Columns.Add("PCS_STANJE_NA_ZALIHI", GetType(Double))
        oDT.Columns.Add("PCS_TAX_ID_NEW", GetType(Integer))
        oDT.Columns.Add("PCS_SDS_ID", GetType(Integer))
        oDT.Columns.Add("CHANGE_PRICE", GetType(Boolean))
        oDT.Columns.Add("DELETED", GetType(Boolean))
        oDT.Columns.Add("PDV_NEW", GetType(Double))
        oDT.Columns.Add("PDV_OLD", GetType(Double))
        oDT.Columns.Add("RAZLIKA_PDV", GetType(Double))
        oDT.Columns.Add("RAZLIKA_MPC", GetType(Double))
        oDT.Columns.Add("TAX_NAME_OLD", GetType(String))
        oDT.Columns.Add("TAX_NAME_NEW", GetType(String))

        ' Default False lets rows made by Rows.Add() in LoadData and btnAdd_Click pass the view's
        ' DELETED=FALSE filter without setting the flag.
        oDT.Columns("DELETED").DefaultValue = False

        Return oDT
    End Function
#End Region
#Region "Ostalo"
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdItems.CellDataError
        Try
            ' Keeps the cell in edit mode after invalid input, so the user can correct the value.
            e.StayInEditMode = True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            ' The ART_NAZIV cell button opens the article detail for the active row's article in
            ' this document's warehouse; errors here are dropped without a message.
            If e.Cell.Column.Key = "ART_NAZIV" Then
                Dim mArtID As Integer = CInt(GetValue(grdItems.ActiveRow, "PCS_ART_ID"))
                ShowArticalDetail(mArtID, m_DODUMENT.SKL_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub grdData_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub
    ''' <summary>
    ''' Captions the grid with the number of rows left visible by the current filter, group-by rows
    ''' excluded.
    ''' </summary>
    Public Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Called from InitializeLayout and from SetMode. The Exists checks keep repeated calls from
    ''' adding a second footer sum, and add a sum only once its column is bound.
    ''' </summary>
    Public Sub SetDataGridAppearence_STAVKE()
        Try
            Dim ColumnKey As String
            GridSettingsColors(Me.grdItems, True)
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            ' Sums are shown fixed at the bottom of the grid with no caption, formatted to two
            ' decimals.
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            ColumnKey = "RAZLIKA_PDV"
            If (Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(ColumnKey)) And _
                grdItems.DisplayLayout.Bands(0).Columns.Exists(ColumnKey) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(ColumnKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(ColumnKey), Infragistics.Win.UltraWinGrid.SummaryPosition.Right)
                grdItems.DisplayLayout.Bands(0).Summaries(ColumnKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(ColumnKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(ColumnKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            ColumnKey = "RAZLIKA_MPC"
            If (Not grdItems.DisplayLayout.Bands(0).Summaries.Exists(ColumnKey)) And _
                grdItems.DisplayLayout.Bands(0).Columns.Exists(ColumnKey) Then

                grdItems.DisplayLayout.Bands(0).Summaries.Add(ColumnKey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdItems.DisplayLayout.Bands(0).Columns(ColumnKey), Infragistics.Win.UltraWinGrid.SummaryPosition.Right)
                grdItems.DisplayLayout.Bands(0).Summaries(ColumnKey).DisplayFormat = "{0:#,##0.00}"
                grdItems.DisplayLayout.Bands(0).Summaries(ColumnKey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Summaries(ColumnKey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            GridSettingsColumns(Me.grdItems, "ART_SIFRA", "Šifra" & vbCrLf & "artikla", 80, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "ART_NAZIV", "Naziv" & vbCrLf & "artikla", 150, 1, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "ART_MJERA", "Mjera", 50, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "PCS_STANJE_NA_ZALIHI", "Količina", 50, 3, Infragistics.Win.HAlign.Right, "#,##0.00#")
            GridSettingsColumns(Me.grdItems, "PCS_CIJENA_OLD", "Stara cijena", 90, 4, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "PDV_OLD", "PDV stari", 90, 5, Infragistics.Win.HAlign.Right, "#,##0.00", False, m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "TAX_NAME_OLD", "Tarifa" & vbCrLf & "stara", 50, 6, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "PCS_CIJENA_NEW", "Nova cijena", 90, 7, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(Me.grdItems, "PDV_NEW", "PDV novi", 90, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "TAX_NAME_NEW", "Tarifa" & vbCrLf & "nova", 50, 9, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(Me.grdItems, "RAZLIKA_PDV", "Razlika ukupno PDV -a", 90, 10, Infragistics.Win.HAlign.Right, "#,##0.00", False, m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly, 0, False, False, False, False)
            GridSettingsColumns(Me.grdItems, "RAZLIKA_MPC", "Razlika ukupno", 90, 11, Infragistics.Win.HAlign.Right, "#,##0.00")

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserCreated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserCreated.Click
        Try
            ShowUserDetail(m_DODUMENT.USER_ID)

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#Region "Shortcuts"

    ''' <summary>
    ''' Esc closes and so passes through the FormClosing prompt. F5/Insert and F9 act only in Create
    ''' or Update, F6 only in read-only; any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
            If m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly Then Return
            btnAdd_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If Not m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly Then Return
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            If m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly Then Return
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' Enter on a grid row opens its detail dialog, but only while editing.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If grdItems.ActiveRow Is Nothing Then Return
        If e.KeyCode = Keys.Enter Then
            If Not m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly Then
                If e.KeyCode = Keys.Enter Then btnDetail_Click(Nothing, Nothing)
            End If
        End If
    End Sub
#End Region
#Region "Private functions"
    ''' <summary>
    ''' Save path: SetData so m_DODUMENT holds the current inputs, ValidateFields, SetData again,
    ''' then Insert when creating or Update otherwise. LoadData then reloads the saved document and
    ''' switches back to read-only; a failed check or an exception leaves the form in its current
    ''' mode.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            SetData()
            If ValidateFields() = False Then Return
            'snimanje, ponovno ucitavanje dokumenta
            SetData()
            If m_mode = Base_Enumerators.Enum_Edit_Mode.Create Then
                m_DODUMENT.Insert()
            Else
                'update dokumenta u bazi
                m_DODUMENT.Update()
            End If
            ISChanged = True
            LoadData(m_DODUMENT)

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Editing is refused while the year is marked closed in G_Postavke_DB.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If G_Postavke_DB.SYS_YEAR_CLOSED Then
            MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        SetMode(Base_Enumerators.Enum_Edit_Mode.Update)
    End Sub
    ''' <summary>
    ''' In Update, discards edits by rebuilding the document from its ID and reloading it read-only;
    ''' in Create, closes the form, which raises the exit confirmation.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If m_mode = Base_Enumerators.Enum_Edit_Mode.Update Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub
    Public Sub RefreshData()
        Try
            LoadData(New MP_ZPC(m_DODUMENT.ID))
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only tests the mode and does nothing else; no Handles clause is attached.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly Then
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#Region "Context menu"
    ''' <summary>
    ''' Serves both copy menu items: takes the context menu that owns the clicked item and copies
    ''' the Text of the control it was opened on to the clipboard. Errors are dropped without a
    ''' message.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim c As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(c.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text)
        Catch ex As Exception

        End Try
    End Sub
#End Region
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Sets the soft-delete flag on the row whose DELETE cell button was clicked; no Handles clause
    ''' is attached.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnRedistribute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RedistributeZvisniTrosak()
    End Sub
    ''' <summary>
    ''' Printing works only in read-only mode, from the document's stored dtStavke rather than
    ''' unsaved grid edits; the report window opens only when MP_ISPIS_ZPC returns True.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If m_mode = Base_Enumerators.Enum_Edit_Mode.ReadOnly Then
                Dim frm As New frm_Report
                If frm.MP_ISPIS_ZPC(frm.rptViewer.LocalReport, m_DODUMENT.dtStavke, m_DODUMENT) Then frm.ShowDialog()

            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the detail of the document linked through CALC_ID.
    ''' </summary>
    Private Sub lblSKL_DOC_Click(sender As Object, e As EventArgs) Handles lblSKL_DOC.Click
        Try
            Show_RM_DocumentDetail(m_DODUMENT.CALC_ID)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Requires an admin or a user with USR_CAN_ADMINISTRATE_PRIMKE. On OK in the item dialog a new
    ''' row is appended; it has no PCS_ID or PCS_PCZ_ID yet, and tax percentage and tax name columns
    ''' stay empty until the saved document is reloaded.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try

            If Not G_Korisnik_Logged.IsAdmin And Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PRIMKE Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK,
                                MessageBoxIcon.Information) : Exit Sub

            Dim frm As New frm_MP_ZPC_ITEM
            frm.SetMode(Base_Enumerators.Enum_Edit_Mode.Create)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim mRow As DataRow = m_ds_Stavke.Rows.Add()
                mRow("PCS_ART_ID") = frm.m_Imput.ART_ID
                mRow("PCS_CIJENA_OLD") = frm.m_Imput.CIJENA_OLD
                mRow("PCS_CIJENA_NEW") = frm.m_Imput.CIJENA_NEW
                mRow("PCS_TAX_ID") = frm.m_Imput.TAX_ID
                mRow("PCS_STANJE_NA_ZALIHI") = frm.m_Imput.STANJE_NA_ZALIHI
                mRow("PCS_TAX_ID_NEW") = frm.m_Imput.TAX_ID_NEW
                mRow("CHANGE_PRICE") = frm.m_Imput.UPDATE_PRICE
                mRow("ART_NAZIV") = frm.m_Imput.ART_NAZIV
                mRow("ART_SIFRA") = frm.m_Imput.ART_SIFRA
                mRow("ART_MJERA") = frm.m_Imput.ART_MJERA
                ' Value difference is (new − old price) × stock quantity; old 10.00, new 12.50 and
                ' stock 4 give 10.00.
                mRow("RAZLIKA_MPC") = (frm.m_Imput.CIJENA_NEW - frm.m_Imput.CIJENA_OLD) * frm.m_Imput.STANJE_NA_ZALIHI
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds an item from the active row and the document ID, opens it in Update mode, and on OK
    ''' writes the dialog's values back into the same row. RAZLIKA_MPC is recomputed the same way as
    ''' in btnAdd_Click: old 8, new 6 and stock 10 give −20.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            If Not G_Korisnik_Logged.IsAdmin And Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PRIMKE Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK,
                                MessageBoxIcon.Information) : Exit Sub
            Dim oItem As New MP_ZPC_Item(grdItems.ActiveRow, m_DODUMENT.ID)
            Dim frm As New frm_MP_ZPC_ITEM
            frm.LoadData(oItem)
            frm.SetMode(Base_Enumerators.Enum_Edit_Mode.Update)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                grdItems.ActiveRow.Cells("PCS_ART_ID").Value = frm.m_Imput.ART_ID
                grdItems.ActiveRow.Cells("ART_NAZIV").Value = frm.m_Imput.ART_NAZIV
                grdItems.ActiveRow.Cells("ART_SIFRA").Value = frm.m_Imput.ART_SIFRA
                grdItems.ActiveRow.Cells("ART_MJERA").Value = frm.m_Imput.ART_MJERA
                grdItems.ActiveRow.Cells("PCS_CIJENA_OLD").Value = frm.m_Imput.CIJENA_OLD
                grdItems.ActiveRow.Cells("PCS_CIJENA_NEW").Value = frm.m_Imput.CIJENA_NEW
                grdItems.ActiveRow.Cells("PCS_TAX_ID").Value = frm.m_Imput.TAX_ID
                grdItems.ActiveRow.Cells("PCS_STANJE_NA_ZALIHI").Value = frm.m_Imput.STANJE_NA_ZALIHI
                grdItems.ActiveRow.Cells("PCS_TAX_ID_NEW").Value = frm.m_Imput.TAX_ID_NEW
                grdItems.ActiveRow.Cells("CHANGE_PRICE").Value = frm.m_Imput.UPDATE_PRICE
                grdItems.ActiveRow.Cells("RAZLIKA_MPC").Value = (frm.m_Imput.CIJENA_NEW - frm.m_Imput.CIJENA_OLD) * frm.m_Imput.STANJE_NA_ZALIHI
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Soft delete: after the permission check and a Yes answer, the row's DELETED flag is set and
    ''' UpdateData commits it to the table, so the filtered view hides the row. The row stays in
    ''' m_ds_Stavke and reaches the save with DELETED True.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            Try
                If Not grdItems.ActiveRow Is Nothing Then
                    If Not G_Korisnik_Logged.IsAdmin And Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PRIMKE Then MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK,
                                MessageBoxIcon.Information) : Exit Sub
                    If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                    Dim IndexActive As Integer = grdItems.ActiveRow.Index
                    grdItems.ActiveRow.Cells("DELETED").Value = True
                    grdItems.UpdateData()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the warehouse only when the picker returns OK with a row active; the ID and name go
    ''' into m_DODUMENT, where ValidateFields checks SKL_ID.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim cntrl As New frm_RM_SkladisteLista(True, 3)
            If cntrl.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not cntrl.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SKL_NAME = cntrl.CHOSED_NAME
                    m_DODUMENT.SKL_ID = cntrl.CHOSED_ID
                    lblSKLADISTA.Text = m_DODUMENT.SKL_NAME
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Switching the filter off disallows filtering and clears the column filters of every band, so
    ''' rows hidden by an earlier filter show again; the button image shows which state is active.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            FILTER_ACTIVE = Not FILTER_ACTIVE

            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.InitializeToNull
                grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.InitializeToNull
                grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                For Each oBand As UltraGridBand In grdItems.DisplayLayout.Bands
                    oBand.ColumnFilters.ClearAllFilters()
                Next

            End If
        Catch ex As Exception

        End Try
    End Sub
End Class

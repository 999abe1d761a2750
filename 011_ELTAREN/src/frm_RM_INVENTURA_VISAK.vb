' A Windows form that shows, creates, edits and reverses an RM_Document whose line items are
' edited in the grdStavke grid. Item rows live in the DataTable m_ds_Stavke. The grid shows them
' through a DataView that hides rows flagged DELETED, and each price, quantity or article edit
' passes through the grid event handlers into SetRow and then Recalculate_Document_Data. The form
' is filled by one of three methods: LoadData (preview of a saved document),
' LoadInventura_Articles (new document from an RM_Inventura) or StornDocument (new copy with
' negated amounts). Each of these calls SetMode, which prepares the grid source and, in add mode,
' creates a fresh m_DODUMENT. Saving copies the controls and tables into m_DODUMENT through
' SetData, validates it, inserts or updates it, and reloads the form in preview mode.
Imports DRATATO

Public Class frm_RM_INVENTURA_VISAK
    ''' <summary>
    ''' Assigned at the top of SetMode before any other work, so it holds the requested mode even if
    ''' the rest of SetMode throws. It is compared against the MODE_* constants, and in the Load
    ''' handler and btnCancel against the literals 1 and 3.
    ''' </summary>
    Dim m_mode As Integer ' 1 = edit, 2 = preview, 3 = add

    ''' <summary>
    ''' Re-entrancy guard. SetRow raises it while it writes cells, and the AfterCellUpdate and
    ''' AfterCellListCloseUp handlers return at once while it is True. This way SetRow's own cell
    ''' writes do not start another SetRow pass.
    ''' </summary>
    Dim IsBussy As Boolean
    ''' <summary>
    ''' Set to True only after a successful Insert or Update in btnSave_Click, so code that opened
    ''' the form can tell whether the document was saved.
    ''' </summary>
    Public ISChanged As Boolean = False
    Dim TotalAccount As Double
    Dim nfi As System.Globalization.NumberFormatInfo

    '---------------------------------------------------------------- VAR

    Private m_DODUMENT As RM_Document
    ''' <summary>
    ''' Backing table for grdStavke. The delete button never removes a row, it only flags it
    ''' DELETED, so SetData hands every row to the document, flagged or not. Any loop that totals
    ''' this table must skip flagged rows itself.
    ''' </summary>
    Private m_ds_Stavke As DataTable
    ''' <summary>
    ''' Second row table, shaped by CreateZavisniTrosak_DataSource. The PRICE values of its
    ''' non-DELETED rows add up to the amount that RedistributeZvisniTrosak spreads over the item
    ''' rows; StornDocument fills it with negated prices.
    ''' </summary>
    Private m_ds_ZavisniTroskovi As DataTable

    ''' <summary>
    ''' Sum of TOTAL over non-deleted rows, kept with dPDV below; Recalculate_Document_Data rounds
    ''' both to two decimals.
    ''' </summary>
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer

    ''' <summary>
    ''' Drop-down lists for the NAZIV and CODE columns. CreateArticalValueList builds them together,
    ''' so both hold one entry per article with the same kind of BASE_IMPUT data value.
    ''' </summary>
    Private m_Articals As Infragistics.Win.ValueList
    Private m_Sifra As Infragistics.Win.ValueList

    ''' <summary>
    ''' Reread from the document's SKLADISTE_ID on each SetDataGridAppearence_STAVKE call, and
    ''' passed to the column setup of the selling price columns.
    ''' </summary>
    Private _IS_MATERIJALNO As Boolean

    ''' <summary>
    ''' Any mode other than preview is treated as possibly unsaved, and the close is cancelled
    ''' unless the user answers OK. A successful save reloads the form in preview mode, so closing
    ''' right after saving does not prompt.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not m_mode = MODE_PREVIEW Then
            If Not MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Styles the panels and labels. In mode 1 or 3 it then queues EnterEditModeOnAddRow with
    ''' BeginInvoke, so that call runs after the load event has finished and the grid can take
    ''' focus.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()

        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.pan3.BackColor = Var_Color_PanelBackground
        Me.pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle3)
        SET_GUI_TITLE_SMALL(lblTitle4)

        SET_GUI_LABEL_LINK(lblUserCreated, False)

        SET_GUI_LABEL_VALUE(lblDateCreated, False)
        SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        SET_GUI_LABEL_VALUE(lblDocLabel, False)


        SET_GUI_LABEL_LINK(lblStornedDocument, False)
        SET_GUI_LABEL_LINK(lblStornedByDocument, False)


        lblInventura.BackColor = Var_Color_Mode_ReadOnly
        SET_GUI_LABEL_LINK(lblInventura, False)

        If m_mode = 1 Or m_mode = 3 Then
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

    End Sub
    ''' <summary>
    ''' Puts the caret into the NAZIV cell of the template add row and opens its drop-down. It does
    ''' nothing unless adding rows is allowed, which SetDataGridAppearence_STAVKE permits only in
    ''' add mode. Exceptions are swallowed, so a failed focus attempt cannot stop the form from
    ''' opening.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()

        Try
            If CInt(grdStavke.DisplayLayout.Override.AllowAddNew) <> Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                Me.grdStavke.Focus()
                grdStavke.ActiveCell = Me.grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditModeAndDropdown, False, False)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows a saved document read-only. m_DODUMENT is assigned before SetMode(MODE_PREVIEW), which
    ''' keeps it because only add mode replaces the document. Each row of dtStavke is then mapped
    ''' into m_ds_Stavke; an exception in one row is shown and the loop goes on with the next.
    ''' </summary>
    Public Sub LoadData(ByVal myDoc As RM_Document)
        Try
            ClearControls()

            m_DODUMENT = myDoc

            SetMode(MODE_PREVIEW)
            m_ds_Stavke.Rows.Clear()

            lblTitle.Text = "Inventurni višak broj:" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString


            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME

            lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            lblStornedDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL
            lblInventura.Text = m_DODUMENT.INVENTURA_LABEL


            txtDescription.Text = m_DODUMENT.DESCRIPTION
            lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' An empty document label is displayed as a dash instead of a blank field.
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If

            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            lblDateCreated.Text = Mod_Main.DateToString(m_DODUMENT.DATE_CREATED, False)


            ' A document without dtStavke shows only its header, and its totals are not
            ' recalculated here.
            If Not m_DODUMENT.dtStavke Is Nothing Then
                Dim row As DataRow
                Dim i As Integer

                Dim ART_ID As Integer
                Dim oAtrikal As FIN_Artical

                For i = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                    Try

                        ' Rows.Add with no values appends an empty row to m_ds_Stavke and returns
                        ' it, so the row is already part of the table before its fields are
                        ' filled.
                        row = m_ds_Stavke.Rows.Add

                        ART_ID = CInt(m_DODUMENT.dtStavke.Rows(i)("SDS_ART_ID"))
                        oAtrikal = New FIN_Artical(ART_ID)

                        row("ID") = m_DODUMENT.dtStavke.Rows(i)("SDS_ID")
                        row("NAZIV") = m_DODUMENT.dtStavke.Rows(i)("ART_NAZIV")
                        row("OPIS") = m_DODUMENT.dtStavke.Rows(i)("SDS_STAVKA_OPIS")
                        row("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(i)("SDS_ART_ID")
                        row("CODE") = m_DODUMENT.dtStavke.Rows(i)("ART_SIFRA")
                        row("QUANTITY") = m_DODUMENT.dtStavke.Rows(i)("SDS_COUNT")
                        row("RABAT") = m_DODUMENT.dtStavke.Rows(i)("SDS_DISCOUNT")
                        row("JED_MJERE") = m_DODUMENT.dtStavke.Rows(i)("SDS_MJERA")
                        row("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(i)("SDS_PRICE_JED_PRODAJNI")
                        row("PRICE_JED_PRODAJNI_MPC") = m_DODUMENT.dtStavke.Rows(i)("SDS_PRICE_JED_PRODAJNI_MPC")

                        row("PRICE") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                        ' Discounted unit price. For example, PRICE 50 with RABAT 10 gives 50 * (1
                        ' - 10 / 100) = 45.
                        row("PRICE_RABAT") = row("PRICE") * (1 - (row("RABAT") / 100))

                        row("PRICE_ZAV") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                        ' PRICE_TOT takes the stored SDS_PRICE_JED, the same source as PRICE, and
                        ' TOTAL is read from the stored line total rather than recomputed.
                        row("PRICE_TOT") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                        row("TOTAL") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_STAVKA_TOTAL")
                        ' Dependent line amount: PRICE_ZAV times the stored count. For example,
                        ' 1.5 per unit over 4 units gives 6.
                        row("TOTAL_ZAV") = row("PRICE_ZAV") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")

                        Dim TAX_VALUE As Double = GetValue(m_DODUMENT.dtStavke.Rows(i), "TAX_VALUE")
                        Dim TAX_ID As Integer = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_TAX_ID")
                        row("PDV") = TAX_VALUE
                        row("PDV_ID") = TAX_ID

                        ' Retail line value, which feeds the second grid summary. For example, an
                        ' MPC of 12 for a count of 3 gives 36.
                        row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")

                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"

                        ' Marks the loaded row as Unchanged, so the table's change tracking sees
                        ' it as original data. Rows added by LoadInventura_Articles or
                        ' StornDocument stay in the Added state.
                        row.AcceptChanges()

                    Catch ex As Exception
                        Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' Totals are computed once after the loop, and UpdateData then commits any pending
                ' grid edit to the source.
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new, unsaved document from an RM_Inventura. SetMode(MODE_ADD) must run first,
    ''' because it creates the fresh m_DODUMENT that SKLADISTE_ID and INVENTURA_ID are written to
    ''' below; values written before that call would land on the replaced object.
    ''' </summary>
    Public Sub LoadInventura_Articles(ByVal oInventura As RM_Inventura)
        Try
            SetMode(MODE_ADD)
            ClearControls()
            m_ds_Stavke.Rows.Clear()


            dtDateDocument.Value = Now
            lblSKLADISTA.Text = oInventura.SKLADISTE_NAME
            m_DODUMENT.SKLADISTE_ID = oInventura.SKLADISTE_ID
            lblInventura.Text = oInventura.DOC_ZAGLAVLJE_LABEL
            m_DODUMENT.INVENTURA_ID = oInventura.DOC_ZAGLAVLJE_ID

            txtDescription.Text = m_DODUMENT.DESCRIPTION

            Dim row As DataRow
            Dim i As Integer

            Dim SIS_COUNT_KNJIGOVOTSTVO As Double
            Dim SIS_COUNT_STVARNO As Double
            Dim ART_ID As Integer
            Dim oAtrikal As FIN_Artical

            ' An exception in one inventory row is shown and the loop continues with the next row.
            For i = 0 To oInventura.dtStavke.Rows.Count - 1
                Try

                    SIS_COUNT_KNJIGOVOTSTVO = CDbl(oInventura.dtStavke.Rows(i)("SIS_COUNT_KNJIGOVOTSTVO"))
                    SIS_COUNT_STVARNO = CDbl(oInventura.dtStavke.Rows(i)("SIS_COUNT_STVARNO"))

                    ' Only lines whose counted quantity is larger than the booked one are taken.
                    ' Booked 8 and counted 10 gives 8 - 10 = -2 < 0, so the row is added with
                    ' QUANTITY |10 - 8| = 2. Equal or smaller counts are skipped.
                    If SIS_COUNT_KNJIGOVOTSTVO - SIS_COUNT_STVARNO < 0 Then

                        ART_ID = GetValue(oInventura.dtStavke.Rows(i), "SIS_ART_ID")
                        oAtrikal = New FIN_Artical(ART_ID)

                        ' Articles flagged IS_USLUGA are left out even when their counts differ.
                        If Not oAtrikal.IS_USLUGA Then
                            row = m_ds_Stavke.Rows.Add

                            ' ID is 0 for every row created here, while LoadData copies the stored
                            ' SDS_ID.
                            row("ID") = 0
                            row("NAZIV") = oInventura.dtStavke.Rows(i)("ART_NAZIV")
                            row("ARTIKAL_ID") = oInventura.dtStavke.Rows(i)("SIS_ART_ID")
                            row("CODE") = oInventura.dtStavke.Rows(i)("ART_SIFRA")
                            row("QUANTITY") = Math.Abs(SIS_COUNT_STVARNO - SIS_COUNT_KNJIGOVOTSTVO)

                            ' The unit cost comes from the article's PRICE_NABAVA, not from the
                            ' inventory row. TOTAL is that cost times the quantity, for example
                            ' 3.20 * 2 = 6.40.
                            row("PRICE") = oAtrikal.PRICE_NABAVA
                            row("PRICE_TOT") = row("PRICE")
                            row("TOTAL") = row("PRICE") * row("QUANTITY")
                            row("JED_MJERE") = oAtrikal.MJERA
                            row("PRICE_JED_PRODAJNI") = oAtrikal.PRICE
                            row("PRICE_JED_PRODAJNI_MPC") = oAtrikal.MPC
                            row("RABAT") = 0
                            row("PDV") = oAtrikal.TAX_value
                            row("PDV_ID") = oAtrikal.TAXES_ID

                            ' A blank article OPIS falls back to its NAZIV, so the row passes the
                            ' non-empty OPIS check in ValidateFields.
                            If oAtrikal.OPIS.Trim = "" Then
                                row("OPIS") = oAtrikal.NAZIV
                            Else
                                row("OPIS") = oAtrikal.OPIS
                            End If

                            row("DELETED") = False
                            row("DELETE") = "BRIŠI"
                        End If

                    End If

                Catch ex As Exception
                    Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            Recalculate_Document_Data()
            grdStavke.UpdateData()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' G_Articles is read from the database only while it is still Nothing, so later calls reuse
    ''' the cached table. Both lists are rebuilt from scratch on every call and include only rows
    ''' with ART_ACTIVE true and ART_IS_USLUGA false.
    ''' </summary>
    Public Sub CreateArticalValueList()
        Try
            If G_Articles Is Nothing Then
                Dim oDb As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDb.FIN_ARTIKLI_GetAll
            End If

            Dim i As Integer
            m_Articals = New Infragistics.Win.ValueList
            m_Sifra = New Infragistics.Win.ValueList

            For i = 0 To G_Articles.Rows.Count - 1
                If G_Articles.Rows(i)("ART_ACTIVE") And Not G_Articles.Rows(i)("ART_IS_USLUGA") Then
                    ' Each item's data value is a new BASE_IMPUT holding ART_ID. The grid handlers
                    ' read its ID back to construct a FIN_Artical.
                    m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_NAZIV"))
                    Me.m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_SIFRA"))
                End If
            Next

            Me.m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            Me.m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the article lists and binds them to the NAZIV and CODE columns as validated
    ''' drop-downs. The grid source is replaced by a new DataView over m_ds_Stavke filtered to
    ''' DELETED = False, so flagged rows vanish from the grid but stay in the table. A new table is
    ''' created only when the grid has no columns yet.
    ''' </summary>
    Public Sub LoadProductsValueList(ByVal isArticleupdated As Boolean)
        Try

            CreateArticalValueList()
            CreateZavisniTrosak_DataSource()

            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            End If
            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
            End If

            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
            End If

            Dim dv As New DataView(m_ds_Stavke)
            dv.RowFilter = "DELETED=FALSE"

            grdStavke.DataSource = dv

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra


        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the summed PRICE of the non-deleted m_ds_ZavisniTroskovi rows over the grid rows.
    ''' Each row's share is proportional to its discounted selling value, PRICE_JED_PRODAJNI * (1 -
    ''' RABAT / 100) * QUANTITY. Every row except the last gets its rounded share, and the last grid
    ''' row takes the remainder, so the shares add up exactly to the total. Any exception ends the
    ''' method silently.
    ''' </summary>
    Public Sub RedistributeZvisniTrosak()
        Try
            Dim i As Integer
            Dim TotalZavTrosak As Double = 0
            Dim ukupna_HrvP As Double = 0
            Dim ukupno_HrvP_ostatak As Double = 0
            Dim dZavTrosak As Double = 0
            Dim dZavTrosak_Total As Double = 0
            Dim dZavTrosak_rowtotal As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        TotalZavTrosak += GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If

            ' First pass sums the weights; the grid rows are only those the DELETED filter lets
            ' through. With rows worth 30 and 70, the base is 100.
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    ukupna_HrvP += grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) * grdStavke.Rows(i).Cells("QUANTITY").Value
                End If
            Next

            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then

                    ' The last row absorbs the rounding. With a total of 100 and a first share of
                    ' 30.00, it gets 100 - 30 = 70 as TOTAL_ZAV, and 70 divided by its QUANTITY,
                    ' rounded to two decimals, as PRICE_ZAV.
                    If i = grdStavke.Rows.Count - 1 Then

                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = TotalZavTrosak - dZavTrosak_Total

                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = Math.Round((TotalZavTrosak - dZavTrosak_Total) / grdStavke.Rows(i).Cells("QUANTITY").Value, 2)

                    Else

                        ' Share = round(row weight / base * total, 2); for example, 30 / 100 * 100
                        ' = 30.00. The share is added to the running sum before it is turned into
                        ' a per-unit price.
                        dZavTrosak_rowtotal = Math.Round(grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) * grdStavke.Rows(i).Cells("QUANTITY").Value, 2)
                        dZavTrosak = Math.Round((dZavTrosak_rowtotal / ukupna_HrvP) * TotalZavTrosak, 2)

                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = dZavTrosak

                        dZavTrosak_Total += dZavTrosak

                        dZavTrosak = Math.Round((dZavTrosak / grdStavke.Rows(i).Cells("QUANTITY").Value), 2)
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = dZavTrosak

                    End If
                End If
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Reports whether PRICE_ZAV times QUANTITY, summed over non-deleted grid rows, matches the
    ''' non-deleted PRICE total of m_ds_ZavisniTroskovi. As a side effect it writes the sum of
    ''' PRICE_TOT * QUANTITY into m_DODUMENT.PRICE. Any exception yields False.
    ''' </summary>
    Public Function IS_ZvisniTrosak_Redistributed() As Boolean
        Try
            Dim i As Integer
            Dim TotalZavTrosak As Double = 0
            Dim Total_1 As Double = 0
            Dim Total_2 As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        TotalZavTrosak += GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If

            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    Total_1 += GetValue(grdStavke.Rows(i), "PRICE_ZAV") * GetValue(grdStavke.Rows(i), "QUANTITY")
                    Total_2 += grdStavke.Rows(i).Cells("PRICE_TOT").Value * grdStavke.Rows(i).Cells("QUANTITY").Value
                End If
            Next

            m_DODUMENT.PRICE = Total_2

            ' Both sides are rounded to two decimals before comparing. A per-unit sum of 99.996
            ' rounds to 100.00 and matches a total of 100, while 99.99 does not.
            If Math.Round(Total_1, 2) = Math.Round(TotalZavTrosak, 2) Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the header controls into m_DODUMENT, hands it both row tables (including rows flagged
    ''' DELETED), then sets PRICE. DATE_CREATED and USR_ID_CREATED are overwritten with the current
    ''' time and the logged-in user on every call, for edits as well.
    ''' </summary>
    Public Sub SetData()
        Try
            m_DODUMENT.USR_ID_CREATED = Mod_Global.G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = dtDateDocument.Value
            m_DODUMENT.DESCRIPTION = txtDescription.Text

            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi

            SetDocumentTotalPrice()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' PRICE is the sum of PRICE_TOT * QUANTITY over non-deleted rows; for example, 10 * 2 + 5 * 4
    ''' = 40.
    ''' </summary>
    Sub SetDocumentTotalPrice()
        Try

            Dim k As Integer
            Dim TotalPrice As Double = 0

            'Ukupno za sve stavke
            For k = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(k), "DELETED") Then
                    TotalPrice += GetValue(grdStavke.Rows(k), "PRICE_TOT") * GetValue(grdStavke.Rows(k), "QUANTITY")
                End If
            Next
            m_DODUMENT.PRICE = TotalPrice

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure: locked document, no grid rows,
    ''' empty date, no warehouse, then each real row's OPIS. A row counts only if it is neither
    ''' deleted nor the add row, and its OPIS must be non-blank and at most 1000 characters. A
    ''' locked document fails without a message here; every other failure shows its message and
    ''' focuses or selects the offending control.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try

            Dim myResult As Boolean = True
            Dim myMsgWarning As String = ""

            If IsDodumentLocked(m_DODUMENT) Then
                dtDateDocument.Focus()
                myResult = False
            ElseIf grdStavke.Rows.Count = 0 Then
                myMsgWarning = "Izdatnica treba imati barem jednu stavku!"
                grdStavke.Focus()
                myResult = False
            ElseIf Mod_Main.Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                myMsgWarning = "Unesite datum izdatnice!"
                dtDateDocument.Focus()
                myResult = False
            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                myMsgWarning = "Unesite skladište!"
                btnListaSkladista.Focus()
                myResult = False
            Else
                Dim i As Integer
                For i = 0 To grdStavke.Rows.Count - 1
                    If Not GetValue(grdStavke.Rows(i), "DELETED") And Not grdStavke.Rows(i).IsAddRow Then

                        ' A description of 1001 characters fails, and the message ends with "1001
                        ' / 1000".
                        If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then

                            myMsgWarning = "Opis stavke prešao maksimalni broj karaktera!"
                            myMsgWarning = myMsgWarning & vbCrLf & grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"

                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            myResult = False
                            Exit For

                        ElseIf grdStavke.Rows(i).Cells("OPIS").Value.ToString.Trim.Length = 0 Then

                            myMsgWarning = "Obavezan upis polja polja 'Opis'!"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            myResult = False
                            Exit For

                        End If

                    End If
                Next
            End If

            If Not myResult And myMsgWarning <> "" Then
                MessageBox.Show(myMsgWarning, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After the message box closes, an Enter keystroke is sent to whichever control
                ' has focus.
                SendKeys.Send("{ENTER}")
            End If

            Return myResult

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Resets the header text controls and sets the date to now. It leaves m_DODUMENT, the grid and
    ''' the inventory and storno labels untouched.
    ''' </summary>
    Public Sub ClearControls()
        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblUserCreated.Text = ""
        lblSKLADISTA.Text = ""
        lblDateCreated.Text = ""

        dtDateDocument.Value = Now
    End Sub
    ''' <summary>
    ''' Stores the mode and prepares data and controls for it; then, unless an earlier step throws,
    ''' reapplies the grid setup and recomputes totals. Only MODE_ADD replaces m_DODUMENT with a new
    ''' RM_Document (DOCUMENT_ID 9) and empties the item rows, so callers building a new document
    ''' must call this before writing to m_DODUMENT. Preview builds its filtered source only when
    ''' the grid has no columns yet.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            If mode = MODE_ADD Then
                ' The article lists are bound before the checks below, and LoadProductsValueList
                ' may already have created m_ds_Stavke.
                LoadProductsValueList(True)

                ClearControls()
                m_DODUMENT = New RM_Document
                m_DODUMENT.DOCUMENT_ID = 9
                If m_ds_Stavke Is Nothing Then
                    m_ds_Stavke = CreateStavke_DataSource()
                    grdStavke.DataSource = m_ds_Stavke
                End If

                If m_ds_ZavisniTroskovi Is Nothing Then
                    m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                End If

                lblTitle.Text = "Unos inventurnog viška"

                m_ds_Stavke.Rows.Clear()

                SetGUI_EditMode()

            ElseIf mode = MODE_EDIT Then
                ' Edit mode keeps the loaded document and rows and only unlocks the controls.
                SetGUI_EditMode()

            ElseIf mode = MODE_PREVIEW Then

                ' Columns exist only after a data source was bound once, so this builds the
                ' filtered source on first use and otherwise keeps the current rows.
                If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                    m_ds_Stavke = CreateStavke_DataSource()
                    Dim dv As New DataView(m_ds_Stavke)
                    dv.RowFilter = "DELETED=FALSE"
                    grdStavke.DataSource = dv
                End If

                SetGUI_ReadOnlyMode()

            End If

            SetDataGridAppearence_STAVKE()
            Recalculate_Document_Data()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shrinks the split container to make room for pan4 and shows that panel. Edit and Close
    ''' replace Save and Cancel, the warehouse picker is hidden, and the warehouse and inventory
    ''' labels take the full label width.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        CancelToolStripMenuItem.Enabled = False

        Me.SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        Me.pan4.Visible = True

        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True

        Me.btnListaSkladista.Visible = False
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)
        lblSKLADISTA.Width = lblDocLabel.Width

        lblInventura.Width = lblDocLabel.Width

    End Sub
    ''' <summary>
    ''' Closes any open grid drop-down, hides pan4 and gives the split container the whole main
    ''' panel. Only add mode shows the warehouse picker, and lblSKLADISTA is narrowed by the button
    ''' width plus 5 so the two fit side by side.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.CloseDropDownList)

        CancelToolStripMenuItem.Enabled = True

        Me.SplitContainer1.Size = Me.panMain.Size
        Me.pan4.Visible = False


        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False

        If m_mode = MODE_ADD Then
            Me.btnListaSkladista.Visible = True

            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            Me.btnListaSkladista.Visible = False

            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
            lblSKLADISTA.Width = lblDocLabel.Width
            lblInventura.Width = lblDocLabel.Width

        End If
    End Sub
    ''' <summary>
    ''' UpdateData first commits the cell being edited, so the table holds the latest values. The
    ''' method then sums TOTAL and TOTAL * PDV / 100 over rows of m_ds_Stavke not flagged DELETED;
    ''' for example, a TOTAL of 200 at PDV 25 adds 50. The grid caption then shows the number of
    ''' visible non-group-by rows.
    ''' </summary>
    Public Sub Recalculate_Document_Data()
        Try

            grdStavke.UpdateData()

            dTotal = 0
            dPDV = 0
            Dim i As Integer

            For i = 0 To m_ds_Stavke.Rows.Count - 1
                If Not GetValue(m_ds_Stavke.Rows(i), "DELETED") Then
                    dTotal += GetValue(m_ds_Stavke.Rows(i), "TOTAL")
                    dPDV += (GetValue(m_ds_Stavke.Rows(i), "TOTAL") * GetValue(m_ds_Stavke.Rows(i), "PDV")) / 100
                End If
            Next

            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)


            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes one grid row. When oArtikal is given, it first fills the row from that article,
    ''' resetting QUANTITY to 1, RABAT to 0, and PRICE and PRICE_JED_PRODAJNI to the article's
    ''' PRICE. Blank RABAT, MARZA, QUANTITY, PRICE and PRICE_ZAV cells are defaulted before the
    ''' arithmetic runs. IsBussy stays True throughout, so these cell writes do not re-enter the
    ''' grid handlers.
    ''' </summary>
    Public Sub SetRow(ByVal myRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal oArtikal As FIN_Artical, ByVal bMarza As Boolean, ByVal bProdajna As Boolean)
        Try
            IsBussy = True

            If Not oArtikal Is Nothing Then

                myRow.Cells("ARTIKAL_ID").Value = oArtikal.ArticleID

                myRow.Cells("JED_MJERE").Value = oArtikal.MJERA
                myRow.Cells("CODE").Value = oArtikal.SIFRA
                myRow.Cells("NAZIV").Value = oArtikal.NAZIV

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

            ' PRICE_TOT = discounted selling price + PRICE_ZAV. For example, PRICE_JED_PRODAJNI
            ' 50, RABAT 10 and PRICE_ZAV 2 give 45 + 2 = 47.
            myRow.Cells("PRICE_RABAT").Value = myRow.Cells("PRICE_JED_PRODAJNI").Value * (1 - (myRow.Cells("RABAT").Value / 100))
            myRow.Cells("PRICE_TOT").Value = myRow.Cells("PRICE_RABAT").Value + myRow.Cells("PRICE_ZAV").Value

            If bProdajna Then
            End If

            ' With bMarza, the selling price is rebuilt as PRICE_TOT plus MARZA percent; for
            ' example, 47 at MARZA 20 gives 56.40. PRICE_TOT was already computed from the old
            ' selling price, so it does not change in this call.
            If bMarza Then
                myRow.Cells("PRICE_JED_PRODAJNI").Value = myRow.Cells("PRICE_TOT").Value * (1 + (myRow.Cells("MARZA").Value / 100))
            Else
            End If

            ' A row without RED gets the current grid row count.
            If myRow.Cells("RED").Text = "" Then
                myRow.Cells("RED").Value = grdStavke.Rows.Count
            End If
            ' TOTAL = PRICE_TOT * QUANTITY; for example, 47 * 3 = 141.
            myRow.Cells("TOTAL").Value = myRow.Cells("PRICE_TOT").Value * myRow.Cells("QUANTITY").Value

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Reset outside the Try block, so an exception inside cannot leave the guard stuck at
        ' True.
        IsBussy = False
    End Sub
    ''' <summary>
    ''' Builds the empty schema for the second row table. DELETED defaults to False, so a new row
    ''' counts in the PRICE sums until it is flagged.
    ''' </summary>
    Public Function CreateZavisniTrosak_DataSource() As DataTable
        Dim m_ds As New DataTable
        m_ds.Columns.Add("ID", GetType(Integer))
        m_ds.Columns.Add("NAZIV", GetType(String))
        m_ds.Columns.Add("OPIS", GetType(String))
        m_ds.Columns.Add("PRICE", GetType(Double))

        m_ds.Columns.Add("DELETED", GetType(Boolean))
        m_ds.Columns.Add("DELETE", GetType(System.Drawing.Bitmap))
        m_ds.Columns("DELETED").DefaultValue = False

        Return m_ds
    End Function
    ''' <summary>
    ''' Runs when a grid drop-down list closes. A chosen item is looked up by the cell text to get
    ''' its BASE_IMPUT: a nonzero ID loads that FIN_Artical for SetRow to fill the row, while ID 0
    ''' leaves oAtrikal as Nothing so SetRow only recomputes. With no item selected, the typed text
    ''' is stored as the row's OPIS and nothing else changes.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp

        If IsBussy Then Exit Sub

        Dim myRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim ID As Integer
        Dim oAtrikal As FIN_Artical = Nothing
        Dim iIndex As Integer

        With e.Cell.Column.ValueList

            If .SelectedItemIndex > -1 Then

                Dim oBase As BASE_IMPUT = .GetValue(e.Cell.Text, iIndex)

                ' Text that matches no item returns Nothing, and the row is left as it is.
                If oBase Is Nothing Then
                    Exit Sub
                Else
                    ID = oBase.ID

                    If ID <> 0 Then
                        oAtrikal = New FIN_Artical(ID)
                    End If

                End If
            ElseIf .SelectedItemIndex = -1 Then
                myRow.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If

        End With

        SetRow(myRow, oAtrikal, False, False)
        Recalculate_Document_Data()

        grdStavke.Focus()

    End Sub
    ''' <summary>
    ''' Routes committed cell edits by column. Quantity, discount and price edits recompute the row
    ''' through SetRow only when ARTIKAL_ID holds a value, but the totals refresh either way.
    ''' Clearing one of these cells writes 0 and recomputes the row whatever ARTIKAL_ID holds.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try

            If IsBussy Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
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
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, True, False)
                    End If

                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then

                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, False, True)
                    End If

                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Then
                Dim myRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim ID As Integer
                Dim oAtrikal As FIN_Artical = Nothing

                With e.Cell.Column.ValueList

                    If .SelectedItemIndex > -1 Then

                        Dim oBase As BASE_IMPUT = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        ID = oBase.ID

                        If ID <> 0 Then
                            oAtrikal = New FIN_Artical(ID)
                        End If

                    ElseIf .SelectedItemIndex = -1 Then
                        Exit Sub
                    End If

                End With

                SetRow(myRow, oAtrikal, False, False)
                Recalculate_Document_Data()

                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "OPIS" Then

                ' Multi-line OPIS text can change the needed row height, so the row is auto-sized.
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "ORDER" Then
                e.Cell.Row.RefreshSortPosition()
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the cell in edit mode when the typed value cannot be stored, so the user can correct
    ''' it in place.
    ''' </summary>
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            e.StayInEditMode = True
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The DELETE button only flags the row; the DataView filter then drops it from the grid while
    ''' it stays in m_ds_Stavke. The NAZIV cell button opens the article details of the active row
    ''' for the document's warehouse. Exceptions are swallowed.
    ''' </summary>
    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try

            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                Me.grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If Not grdStavke.ActiveRow Is Nothing Then
                    Dim ARTIKAL_ID As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    ShowArticalDetail(ARTIKAL_ID, m_DODUMENT.SKLADISTE_ID)
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reapplies the column setup whenever the grid initializes a layout, for example after its
    ''' DataSource is replaced.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the TOTAL and TOTAL_MPC sum summaries, column captions, widths, order and per-mode edit
    ''' rights. bEditablePrices is True only in preview mode and goes to GridSettingsColumns for the
    ''' name, cost and total columns. The selling price columns depend on _IS_MATERIJALNO, reread
    ''' here from the document's warehouse, which is why choosing a warehouse calls this method
    ''' again.
    ''' </summary>
    Public Sub SetDataGridAppearence_STAVKE()
        Try
            GridSettingsColors(grdStavke, True)

            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Dashed

            grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            Dim summary As Infragistics.Win.UltraWinGrid.SummarySettings

            ' Summaries are cleared first because this method runs on every mode change and every
            ' layout initialization; without it the sums would pile up as duplicates.
            grdStavke.DisplayLayout.Bands(0).Summaries.Clear()

            summary = grdStavke.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns("TOTAL"))
            summary.DisplayFormat = "{0: #,##0.00}"
            summary.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            summary.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            summary.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            summary.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            summary.Appearance.TextVAlign = Infragistics.Win.VAlign.Default

            summary = grdStavke.DisplayLayout.Bands(0).Summaries.Add(Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns("TOTAL_MPC"))
            summary.DisplayFormat = "{0: #,##0.00}"
            summary.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            summary.SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            summary.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            summary.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
            summary.Appearance.TextVAlign = Infragistics.Win.VAlign.Default

            Dim bEditablePrices As Boolean
            If m_mode = MODE_PREVIEW Then
                bEditablePrices = True
            Else
                bEditablePrices = False
            End If

            If Not m_DODUMENT Is Nothing Then
                _IS_MATERIJALNO = IsSkladisteMaterijalno_BySklad_ID(m_DODUMENT.SKLADISTE_ID)
            End If

            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 0, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 1, Infragistics.Win.HAlign.Left, Nothing, bEditablePrices, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 2, Infragistics.Win.HAlign.Left, Nothing)

            GridSettingsColumns(grdStavke, "PRICE_TOT", "Jed. nabavna" & vbCrLf & "cijena ", 80, 3, Infragistics.Win.HAlign.Right, "#,##0.00", False, bEditablePrices, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "Veleprodajna" & vbCrLf & "cijena", 80, 4, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbCrLf & "cijena", 80, 5, Infragistics.Win.HAlign.Right, "#,##0.00#", False, Not _IS_MATERIJALNO, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." & vbCrLf & "na skladištu", 30, 8, Infragistics.Win.HAlign.Right, "#,##0.00#", False, m_mode = MODE_ADD, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 30, 9, Infragistics.Win.HAlign.Right, "#,##0.00")

            GridSettingsColumns(grdStavke, "TOTAL", "Iznos" & vbCrLf & "nabave", 80, 13, Infragistics.Win.HAlign.Right, "#,##0.00", False, bEditablePrices, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "TOTAL_MPC", "Maloprodajni" & vbCrLf & "iznos", 80, 15, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO And bEditablePrices, 0, False, False, False, False)


            GridSettingsColumns(grdStavke, "DELETE", " ", 40, 14, Infragistics.Win.HAlign.Center, Nothing)

            ' Preview hides the delete buttons. Add mode, or edit mode with the RM_ALLOW_EDIT
            ' setting on, opens QUANTITY, OPIS and PRICE_TOT for editing. Edit mode without that
            ' setting locks the quantity, discount, article, code, price and
            ' DESCRIPTION_ADDITIONAL columns and leaves OPIS editable.
            If m_mode = MODE_PREVIEW Then
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

            ElseIf m_mode = MODE_ADD Or (m_mode = MODE_EDIT And My.Settings.RM_ALLOW_EDIT) Then
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_TOT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False

            ElseIf m_mode = MODE_EDIT And Not My.Settings.RM_ALLOW_EDIT Then
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit


                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_TOT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

            End If

            ' Only add mode shows the fixed add row on top, and EnterEditModeOnAddRow checks this
            ' setting before focusing that row.
            If m_mode = MODE_ADD Then
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            End If

            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center


            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line with free row sizing, so long text
            ' grows the row instead of being cut off.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns


            ' NAZIV and CODE suggest items while the user types, matching the text anywhere in an
            ' entry, not only at its start.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the details of the user stored as the document's creator.
    ''' </summary>
    Private Sub lblUserCreated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Call DRATATO.mod_Functions.ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form, which still passes through the unsaved-changes prompt in
    ''' MyFormClosing; other keys go to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' Makes the grid move like a spreadsheet: Enter and the arrow keys go to the neighbouring cell
    ''' and enter edit mode. In OPIS every key except Tab is left to the editor, so the caret moves
    ''' inside the text. Up and Down in NAZIV or CODE are also left alone, so they move through the
    ''' open drop-down list.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdStavke.KeyDown

        If Not grdStavke.ActiveRow Is Nothing And Not grdStavke.ActiveCell Is Nothing Then

            If grdStavke.ActiveCell.Column.Key = "OPIS" Then
                If e.KeyCode <> Keys.Tab Then
                    e.Handled = False
                    Exit Sub
                End If
            End If

            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Down Then
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                Else
                    e.Handled = True
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            ElseIf e.KeyCode = Keys.Up Then
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                Else
                    e.Handled = True
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            ElseIf e.KeyCode = Keys.Right Then
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Left Then
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Tab Then

                ' In preview, the grid's default Tab behaviour is kept.
                If m_mode = MODE_PREVIEW Then
                    Exit Sub
                End If

                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

                ' After a Tab, keeps moving while the new cell refuses edit mode, so each Tab
                ' lands on the next editable cell.
                Dim aktivni_red As Infragistics.Win.UltraWinGrid.UltraGridCell = grdStavke.ActiveCell
                Do While Not aktivni_red Is Nothing AndAlso Not aktivni_red.IsInEditMode
                    If Not grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab) Then
                        Exit Do ' ovo radi za zadnju liniju - jer nemogu otici dalje. 
                    End If
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    aktivni_red = grdStavke.ActiveCell
                Loop

            End If

        End If
    End Sub
    ''' <summary>
    ''' SetData runs first, so IsStavkeOK checks the rows currently in the grid. After validation
    ''' SetData runs again; add mode then inserts and other modes update. A successful save sets
    ''' ISChanged and reloads the same object in preview mode, which also ends the unsaved-changes
    ''' prompt on close.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            SetData()

            If Not IsStavkeOK(m_DODUMENT) Then
                Dim rez As Integer = MessageBox.Show("Stavke za ovaj tip dokumenta nemaju valjan predznak za količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If ValidateFields() Then

                SetData()
                If m_mode = MODE_ADD Then m_DODUMENT.Insert() Else m_DODUMENT.Update()

                ISChanged = True
                LoadData(m_DODUMENT)

            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Switches to edit mode only if CanEdit_RM_Document allows it for this document.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Not CanEdit_RM_Document(m_DODUMENT, True) Then
            Exit Sub
        End If

        SetMode(MODE_EDIT)
    End Sub
    ''' <summary>
    ''' In mode 1 the edits are discarded by reloading the document from its DOC_ZAGLAVLJE_ID. In
    ''' any other mode the form is closed, which asks for confirmation outside preview.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Builds a fresh RM_Document from its id and shows it through LoadData, so unsaved grid
    ''' changes are dropped.
    ''' </summary>
    Sub RefreshData()
        Try
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Outside preview, clears the warehouse when the context menu was opened on lblSKLADISTA;
    ''' other source controls are ignored.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode <> MODE_PREVIEW Then
            Dim myItem As ToolStripMenuItem = sender
            Dim myMenu As ContextMenuStrip = myItem.Owner

            If myMenu.SourceControl.Equals(Me.lblSKLADISTA) Then
                m_DODUMENT.SKLADISTE_ID = 0
                Me.lblSKLADISTA.Text = ""
            End If

        End If
    End Sub
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            If m_mode = MODE_PREVIEW Then

            End If

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the warehouse chooser. On OK with a selected row, the chosen id and name go into
    ''' m_DODUMENT, and the grid setup is reapplied because the selling price columns depend on the
    ''' warehouse. The dialog is disposed once the answer has been handled.
    ''' </summary>
    Private Sub btnListaSkladista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaSkladista.Click
        Try

            Dim myFrm As frm_RM_SkladisteLista = New frm_RM_SkladisteLista(True, FormState.ChooseMode)

            If myFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not myFrm.grdItems.ActiveRow Is Nothing Then

                    m_DODUMENT.SKLADISTE_NAME = myFrm.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = myFrm.CHOSED_ID


                    Me.lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME

                    SetDataGridAppearence_STAVKE()


                End If

            End If
            myFrm.Dispose()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the text of the control the context menu was opened on. Passing False keeps the data
    ''' on the clipboard only while the application runs. Exceptions are swallowed.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click

        Try
            Dim myItem As ToolStripMenuItem = sender
            Dim myMenu As ContextMenuStrip = myItem.Owner

            Dim Caption As String = myMenu.SourceControl.Text

            Clipboard.SetDataObject(Caption, False)

        Catch ex As Exception

        End Try

    End Sub

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Flags a row of the second grid as deleted instead of removing it.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Spreads the total of the second table over the item rows.
    ''' </summary>
    Private Sub btnRedistribute_Click(sender As Object, e As EventArgs)
        RedistributeZvisniTrosak()
    End Sub

    ''' <summary>
    ''' Printing works only in preview mode. The viewer opens only when RM_ISPIS_VISAK_MANJAK
    ''' reports success, and after it closes a new bwFileSave worker is created and started. The
    ''' report form is disposed in both cases.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Try
            If m_mode = MODE_PREVIEW Then
                Dim myFRM As frm_Report = New frm_Report
                If myFRM.RM_ISPIS_VISAK_MANJAK(myFRM.rptViewer.LocalReport, m_DODUMENT) Then
                    myFRM.ShowDialog()

                    Me.bwFileSave = New ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
                myFRM.Dispose()

            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Refuses documents that CanEdit_RM_Document rejects, and documents already linked by a storno
    ''' in either direction. For a linked document it offers to open the other one and stops, so an
    ''' already reversed document is not reversed again from here.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If Not CanEdit_RM_Document(m_DODUMENT, False) Then
                Exit Sub
            End If

            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Dim rez As Integer = MessageBox.Show("Dokument je već storniran dokumentom " + m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL + "!" + vbCrLf + _
                                                     "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If rez = DialogResult.Yes Then
                    Call Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
                Exit Sub
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Dim rez As Integer = MessageBox.Show("Dokument je sam storno dokumenta!" + vbCrLf + _
                                                     "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If rez = DialogResult.Yes Then
                    Call Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
                Exit Sub
            End If

            StornDocument(m_DODUMENT)

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the form into a new, unsaved document that mirrors oDocument with negated amounts.
    ''' SetMode(MODE_ADD) swaps m_DODUMENT for a new object, but oDocument still points to the
    ''' source, so the form's own current document can be passed in. Quantities, TOTAL, TOTAL_ZAV
    ''' and the second table's prices are negated, and DOC_ZAGLAVLJE_STORNED_ID links the copy back
    ''' to the source.
    ''' </summary>
    Public Sub StornDocument(ByVal oDocument As RM_Document)
        Try

            ClearControls()
            SetMode(MODE_ADD)
            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()

            dtDateDocument.Value = Now

            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL

            lblSKLADISTA.Text = oDocument.SKLADISTE_NAME
            txtDescription.Text = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_LABEL

            lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID

            Dim row As DataRow
            Dim i As Integer

            Dim ART_ID As Integer
            Dim oAtrikal As FIN_Artical

            For i = 0 To oDocument.dtStavke.Rows.Count - 1
                Try

                    ART_ID = CInt(oDocument.dtStavke.Rows(i)("SDS_ART_ID"))
                    oAtrikal = New FIN_Artical(ART_ID)

                    row = m_ds_Stavke.Rows.Add

                    row("NAZIV") = oDocument.dtStavke.Rows(i)("ART_NAZIV")
                    row("OPIS") = oDocument.dtStavke.Rows(i)("SDS_STAVKA_OPIS")
                    row("ARTIKAL_ID") = oDocument.dtStavke.Rows(i)("SDS_ART_ID")
                    row("CODE") = oDocument.dtStavke.Rows(i)("ART_SIFRA")
                    ' An SDS_COUNT of 5 becomes a QUANTITY of -5.
                    row("QUANTITY") = -oDocument.dtStavke.Rows(i)("SDS_COUNT")
                    row("RABAT") = oDocument.dtStavke.Rows(i)("SDS_DISCOUNT")
                    row("JED_MJERE") = oDocument.dtStavke.Rows(i)("SDS_MJERA")

                    row("PRICE") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED")

                    ' The discounted price here uses the article's current PRICE, not the stored
                    ' line price.
                    row("PRICE_RABAT") = oAtrikal.PRICE - ((oAtrikal.PRICE * row("RABAT")) / 100)

                    row("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    row("PRICE_TOT") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                    ' TOTAL = -(PRICE_TOT * count); a PRICE_TOT of 10 over 5 units gives -50.
                    row("TOTAL") = -row("PRICE_TOT") * GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")

                    row("TOTAL_ZAV") = -row("PRICE_ZAV") * GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")

                    row("PRICE_JED_PRODAJNI") = oAtrikal.PRICE
                    row("PRICE_JED_PRODAJNI_MPC") = oAtrikal.MPC

                    row("PDV") = oAtrikal.TAX_value
                    row("PDV_ID") = oAtrikal.TAXES_ID

                    row("PN") = oAtrikal.POVRATNA_NAKNADA
                    row("PAKIRANJE") = oAtrikal.ART_PAKIRANJE


                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"

                Catch ex As Exception
                    Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            If Not oDocument.dtZavisniTroskovi Is Nothing Then

                For i = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try

                        row = m_ds_ZavisniTroskovi.Rows.Add

                        row("OPIS") = GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        ' A cost of 20 becomes -20, so the copy's sum cancels the source
                        ' document's.
                        row("PRICE") = -GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")

                        row("DELETED") = False

                    Catch ex As Exception
                        Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

            grdStavke.UpdateData()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Opens the contact details only when CONTACT_ID differs from its default value;
            ' errors are ignored.
            If Not m_DODUMENT.CONTACT_ID.Equals(Nothing) Then
                Call DRATATO.mod_Functions.ShowContactDetail(m_DODUMENT.CONTACT_ID, MODE_PREVIEW, False)
            End If
        Catch
        End Try
    End Sub
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Opens the company details only for a positive COMPANY_ID; errors are ignored.
            If m_DODUMENT.COMPANY_ID > 0 Then
                Call DRATATO.mod_Functions.ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch
        End Try
    End Sub
    Private Sub lblStornedDocument_Click(sender As Object, e As EventArgs) Handles lblStornedDocument.Click
        Try
            ' Opens the source document that this one reverses, when such a link exists.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Call Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch
        End Try
    End Sub
    Private Sub lblStornedByDocument_Click(sender As Object, e As EventArgs) Handles lblStornedByDocument.Click
        Try
            ' Opens the document that reverses this one, when such a link exists.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Call Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch
        End Try
    End Sub
    Private Sub lblBill_Click(sender As Object, e As EventArgs)
        Call ShowBillDetail(m_DODUMENT.BILL_ID)
    End Sub
    ''' <summary>
    ''' Works only for a saved document in preview that CanEdit_RM_Document allows. It asks the
    ''' database layer to recalculate by the document id, then reloads the document so the grid
    ''' shows the new values.
    ''' </summary>
    Private Sub btnRecalculate_PRICES_Click(sender As Object, e As EventArgs) Handles btnRecalculate_PRICES.Click
        Try


            If m_mode <> MODE_PREVIEW Then
                Exit Sub
            End If

            If Not CanEdit_RM_Document(m_DODUMENT, True) Then
                Exit Sub
            End If

            Dim filters As New BASE_FILTER
            filters.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID
            Dim oDb As New DAL_DB_SKLADISTA(G_ConString)
            oDb.RM_SKL_RECALC_NC_BY_ID(filters)

            RefreshData()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking lblInventura opens the details of the document's INVENTURA_ID.
    ''' </summary>
    Private Sub lblSO_Click(sender As Object, e As EventArgs) Handles lblInventura.Click
        Call ShowInventuraDetail(m_DODUMENT.INVENTURA_ID)
    End Sub
End Class

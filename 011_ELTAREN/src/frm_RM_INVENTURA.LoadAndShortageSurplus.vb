' Loads a stocktake document into this form and runs the actions built on it. LoadData copies the
' header of an RM_Inventura into labels and turns each row of its dtStavke table into a row of the
' grid table m_ds_Stavke, with difference and amount columns worked out per row. The form works in
' modes: LoadData sets mode 2, which unlocks printing, and btnEdit sets mode 1, from which Cancel
' reloads through RefreshData. Once a shortage or surplus document has been created from the
' stocktake, editing is refused and the find dialog opens read-only. The shortage and surplus
' buttons count the qualifying rows, open the creating form, and reload when that form reports a
' change. The find dialog passes counts back to the grid through the m_FRM_FIND event handlers.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Partial Public Class frm_RM_INVENTURA
    Inherits System.Windows.Forms.Form

#Region "POLJA"
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' Running total of the purchase prices (SIS_PRICE_NABAVA) of the loaded rows, added to by
    ''' LoadData for each row.
    ''' </summary>
    Private M_NC As Double
    Private FILTER_ACTIVE As Boolean = False
    Private _ADD_STANJE As Boolean = False
    Private _RAZLIKA As Boolean = False

#End Region

#Region "Formu--->>>>> PRIJENOSIMO ID DOKUMENTA"
    ''' <summary>
    ''' Fills the form from oInventura and keeps it in m_DODUMENT, which every other handler here
    ''' reads. RefreshData calls it again with a fresh instance to reload the form.
    ''' </summary>
    Public Sub LoadData(ByVal oInventura As RM_Inventura)
        Try
            Me.ClearControls()
            m_DODUMENT = oInventura
            ' Mode 2 is the mode in which the print handlers act.
            SetMode(2)
            Me.Text = "ID = " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString()
            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            ' When the RM_HIDE_IVENTURA_LABEL setting is on, the document number is left out of
            ' both the title and the document label.
            If G_Postavke_LOCAL.RM_HIDE_IVENTURA_LABEL = False Then
                lblTitle.Text = "Inventura broj:" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Else
                lblTitle.Text = "Inventura"
                lblDocLabel.Text = ""
            End If

            lblSKLADISTE.Text = m_DODUMENT.SKLADISTE_NAME
            txtDescription.Text = m_DODUMENT.DESCRIPTION
            lblDateCreated.Text = DateToString(m_DODUMENT.DATE_CREATED, False)
            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT

            lblInvManjak.Text = m_DODUMENT.INV_MANJAK
            lblInvVisak.Text = m_DODUMENT.INV_VISAK

            txtNaziv.Text = m_DODUMENT.NAME

            ' Only an IS_PARTIAL of 0 counts as not partial; any other value checks the box and
            ' shows "DA".
            If m_DODUMENT.IS_PARTIAL = 0 Then
                cbParcial.Checked = False
                lblParcial.Text = "NE"
            Else
                cbParcial.Checked = True
                lblParcial.Text = "DA"
            End If

            ' Without an item table only the header fields are filled, and the grid is neither
            ' totalled nor styled.
            If m_DODUMENT.dtStavke Is Nothing = False Then
                Dim dDB As Double
                Dim dNC As Double
                Dim iTaxID As Integer
                Dim row As DataRow
                For iROW As Integer = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                    ' Each source row has its own Try, so a bad value in one row shows a message
                    ' and the loop goes on with the next row. Because the grid row is added before
                    ' it is filled, a failing row stays in the table with only the columns set
                    ' before the error.
                    Try
                        row = m_ds_Stavke.Rows.Add()
                        row.Item("ID") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_ID")
                        row.Item("NAZIV") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "ART_NAZIV")
                        row.Item("CODE") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "ART_SIFRA")
                        row.Item("TAX_NAME") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "TAX_NAME")
                        row.Item("ARTIKAL_ID") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_ART_ID")
                        row.Item("ART_BAR_KOD") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "ART_BAR_KOD")
                        row.Item("JED_MJERE") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "ART_MJERA")
                        row.Item("OPIS") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_STAVKA_OPIS")
                        row.Item("QUANTITY_KNJIGOVOTSTVO") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_COUNT_KNJIGOVOTSTVO")
                        row.Item("QUANTITY_STVARNO") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_COUNT_STVARNO")
                        ' The difference is the actual count minus the book count, so a book count
                        ' of 10 and an actual count of 7 give -3, and a count above the book
                        ' quantity gives a positive value.
                        row.Item("RAZLIKA") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_COUNT_STVARNO") - GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_COUNT_KNJIGOVOTSTVO")
                        row.Item("DELETED") = False
                        ' The DELETE column holds the caption text shown in each row's delete
                        ' cell, while DELETED carries the flag.
                        row.Item("DELETE") = "BRIŠI"
                        row.Item("AG_NAME") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "AG_NAME")
                        row.Item("AGM_NAME") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "AGM_NAME")
                        row.Item("PRICE_MPC") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_MPC")
                        row.Item("PRICE_VPC") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_VPC")

                        ' CInt throws on a value it cannot convert. The row's Catch handles that,
                        ' and the amount and price columns after it are left unset.
                        iTaxID = CInt(GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_TAX_ID"))
                        row.Item("TAX_ID") = iTaxID
                        ' Amounts are priced on the actual count, not the book count: a retail
                        ' price of 2.5 and an actual count of 4 give 10.
                        row.Item("IZNOS_MPC") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_MPC") * row.Item("QUANTITY_STVARNO")
                        row.Item("IZNOS_VPC") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_VPC") * row.Item("QUANTITY_STVARNO")

                        row.Item("IZNOS_NC") = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_PRICE_NABAVA") * row.Item("QUANTITY_STVARNO")


                        dDB = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_PN")
                        row.Item("ART_PN") = dDB

                        dNC = GetValue(m_DODUMENT.dtStavke.Rows(iROW), "SIS_PRICE_NABAVA")
                        row.Item("ART_NC") = dNC

                        M_NC = M_NC + dNC
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Marks every loaded row as unchanged, so later edits in the grid stand apart from
                ' the loaded state.
                Me.m_ds_Stavke.AcceptChanges()
                Recalculate_Document_Data()
                ' The caption counts only the rows that pass the current filter, leaving out
                ' group-by header rows.
                Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString()
                SetDataGridAppearence_STAVKE()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' The permission check runs before the Try and ends the handler on its own. After it, a
    ''' stocktake that already has a shortage or surplus document stays in view mode.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
            MessageBox.Show("Logirani korisnik nema prava na odabrnu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            If m_DODUMENT.INV_MANJAK_ID > 0 Or m_DODUMENT.INV_VISAK_ID > 0 Then
                MessageBox.Show("Nije dozvoljeno mjenjanje inventure ukoliko je iz iste napravljen inventurni višak ili manjak!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Me.SetMode(1)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In edit mode Cancel discards the changes by reloading the document from its ID. In any other
    ''' mode it closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If Me.m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Builds a new RM_Inventura from the current document ID and passes it to LoadData. The header
    ''' and items are therefore taken from that new instance rather than from the edited one.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim lDocId = m_DODUMENT.DOC_ZAGLAVLJE_ID
            LoadData(New RM_Inventura(lDocId))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the warehouse only when the context menu was opened on the warehouse label. In mode 2
    ''' it does nothing.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click

        If m_mode = 2 Then Exit Sub

        ' The sender is taken to be a menu item owned by a ContextMenuStrip; any other sender
        ' makes the cast throw.
        Dim mi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = CType(mi.Owner, ContextMenuStrip)
        If cms.SourceControl.Equals(Me.lblSKLADISTE) Then
            m_DODUMENT.SKLADISTE_ID = 0
            Me.lblSKLADISTE.Text = ""
        End If

    End Sub
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If m_mode = 2 Then

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The chosen warehouse is applied only when the picker returns OK and its grid has an active
    ''' row. The name and ID are written to the document before the label is updated.
    ''' </summary>
    Private Sub btnListaSkladista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaSkladista.Click
        Try
            Dim f As New frm_RM_SkladisteLista(True, 3)
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not f.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SKLADISTE_NAME = f.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = f.CHOSED_ID
                    lblSKLADISTE.Text = m_DODUMENT.SKLADISTE_NAME

                End If
            End If
            f.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim mi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(mi.Owner, ContextMenuStrip)
            ' Copies the text of the control the menu was opened on. The False argument means the
            ' data is not kept on the clipboard after the application exits. Any error is
            ' swallowed without a message.
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region
#Region "Inventura Ispis dokumenta"
    ''' <summary>
    ''' Offers three list variants and a cancel option. Options 1 to 3 map to the bEmpty and bStanje
    ''' flags passed to the report: 1 gives an empty list with book quantities, 2 an empty list
    ''' without them, and 3 a filled list. Printing happens only in mode 2.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim f As DRATATO.frm_BASE_ChoseFORM
        Try
            f = New DRATATO.frm_BASE_ChoseFORM(True)
            f.ADD_OPTION(1, "Ispis prazne liste s knjigovodstvenim stanjem", 0)
            f.ADD_OPTION(2, "Ispis prazne liste bez knjigovodstvenog stanja", 0)
            f.ADD_OPTION(3, "Ispis liste", 0)
            f.ADD_OPTION(4, "Odustani", 0)

            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If f.OptionChosed <> 4 Then
                    If m_mode = 2 Then
                        Dim frm_rpt As New frm_Report
                        Dim bEmpty As Boolean
                        Dim bStanje As Boolean
                        If f.OptionChosed = 1 Then
                            bEmpty = True
                            bStanje = True
                        ElseIf f.OptionChosed = 2 Then
                            bEmpty = True
                            bStanje = False
                        ElseIf f.OptionChosed = 3 Then
                            bEmpty = False
                            bStanje = True
                        End If
                        ' The rbGrupa state is passed so the printout follows the grouping chosen
                        ' on the form. The viewer opens only when report preparation returns True.
                        If frm_rpt.RM_IspisIventura(frm_rpt.rptViewer.LocalReport, m_DODUMENT, bEmpty, bStanje, Me.rbGrupa.Checked) = True Then
                            frm_rpt.ShowDialog()
                        End If

                        frm_rpt.Dispose()
                    End If

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


#End Region
#Region "VRATI BROJ INVENTURNIH MANJAKA I VISKOVA"
    ''' <summary>
    ''' Counts rows whose book count is above the actual count. A book count of 10 with an actual
    ''' count of 7 gives 3 and is counted, while equal counts fall into neither this nor the surplus
    ''' count. It reads m_DODUMENT.dtStavke, not the grid table, so edits not yet saved are not
    ''' reflected. If an error stops the loop, the message is shown and the count reached so far is
    ''' returned.
    ''' </summary>
    Public Function HaveIventurniManjak() As Integer
        Dim iCount As Integer = 0
        Try
            Dim nc As Double
            Dim iRow As Integer
            Dim dCount_KNJIGOVOTSTVO As Double
            Dim dCount_STVARNO As Double
            For iRow = 0 To m_DODUMENT.dtStavke.Rows.Count - 1

                dCount_KNJIGOVOTSTVO = m_DODUMENT.dtStavke.Rows(iRow).Item("SIS_COUNT_KNJIGOVOTSTVO")
                dCount_STVARNO = m_DODUMENT.dtStavke.Rows(iRow).Item("SIS_COUNT_STVARNO")

                nc = dCount_KNJIGOVOTSTVO - dCount_STVARNO
                If nc > 0 Then iCount = iCount + 1

            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return iCount
    End Function
    ''' <summary>
    ''' Mirror of HaveIventurniManjak. It counts rows whose actual count is above the book count, so
    ''' a book count of 5 with an actual count of 8 gives -3 and is counted.
    ''' </summary>
    Public Function HaveIventurniVisak() As Integer
        Dim iCount As Integer = 0
        Try
            Dim nc As Double
            Dim iRow As Integer
            Dim dCount_KNJIGOVOTSTVO As Double
            Dim dCount_STVARNO As Double
            For iRow = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                dCount_KNJIGOVOTSTVO = m_DODUMENT.dtStavke.Rows(iRow).Item("SIS_COUNT_KNJIGOVOTSTVO")
                dCount_STVARNO = m_DODUMENT.dtStavke.Rows(iRow).Item("SIS_COUNT_STVARNO")
                nc = dCount_KNJIGOVOTSTVO - dCount_STVARNO
                If nc < 0 Then iCount = iCount + 1
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return iCount
    End Function
#End Region
#Region "INVENTUREN MANJAK"
    Private Sub btnInventurniManjak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInventurniManjak.Click
        Try
            ' A shortage document already exists, so the user may only open it; a second one is
            ' never created from here.
            If m_DODUMENT.INV_MANJAK_ID > 0 Then
                If MessageBox.Show("Za inventuru je već kreiran dokument inventurni manjak:" & m_DODUMENT.INV_MANJAK.ToString() & ". Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.INV_MANJAK_ID)
                End If
                Exit Sub
            End If
            Dim iCount As Integer = Me.HaveIventurniManjak()
            If iCount > 0 Then
                If Windows.Forms.MessageBox.Show(String.Concat("Postoje ", iCount.ToString(), " stavke za koje je inventurom ustanovljem manjak. Želite li za iste napraviti dokument 'INVENTURNI MANJAK'?"), "Upit", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim frm As New frm_RM_INVENTURA_MANJAK_ORIG
                    frm.LoadInventura_Articles(m_DODUMENT)
                    frm.ShowDialog()
                    ' The stocktake is reloaded only when the shortage form reports a change, so
                    ' the header picks up the new document reference.
                    If frm.ISChanged = True Then
                        RefreshData()
                    End If
                    frm.Dispose()
                End If
            Else
                MessageBox.Show("U inventuri nije zabilježen inventurni manjak po nijednoj stavci!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblInvManjak_Click(sender As Object, e As EventArgs) Handles lblInvManjak.Click
        Show_RM_DocumentDetail(m_DODUMENT.INV_MANJAK_ID)
    End Sub
    Private Sub lblInvVisak_Click(sender As Object, e As EventArgs) Handles lblInvVisak.Click
        Show_RM_DocumentDetail(m_DODUMENT.INV_VISAK_ID)
    End Sub
#End Region
#Region "INVENTUREN VIšAK"
    Private Sub btnInventurniVisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInventurniVisak.Click
        Try
            ' Same flow as the shortage button: open the existing surplus document if there is
            ' one, otherwise count, confirm, create and reload on change.
            If m_DODUMENT.INV_VISAK_ID > 0 Then
                If MessageBox.Show("Za inventuru je već kreiran dokument inventurni višak:" & m_DODUMENT.INV_VISAK.ToString() & ". Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.INV_VISAK_ID)
                End If
                Exit Sub
            End If
            Dim iCount As Integer = Me.HaveIventurniVisak()
            If iCount > 0 Then
                If Windows.Forms.MessageBox.Show(String.Concat("Postoje ", iCount.ToString(), " stavke za koje je inventurom ustanovljem višak. Želite li za iste napraviti dokument 'INVENTURNI VIŠAK'?"), "Upit", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    Dim frm As New frm_RM_INVENTURA_VISAK
                    frm.LoadInventura_Articles(m_DODUMENT)
                    frm.ShowDialog()
                    If frm.ISChanged = True Then
                        RefreshData()
                    End If
                    frm.Dispose()
                End If
            Else
                MessageBox.Show("U inventuri nije zabilježen inventurni višak po nijednoj stavci!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' In mode 2, prints the stocktake with the _MP report when IsSkladisteMaloprodaja_BySklad_ID
    ''' returns True for the document's warehouse, and with the _VP report otherwise.
    ''' </summary>
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintDocument.Click
        Try
            If m_mode = 2 Then
                Dim frm As New frm_Report
                If IsSkladisteMaloprodaja_BySklad_ID(m_DODUMENT.SKLADISTE_ID) = True Then
                    If frm.RM_IspisIventura_MP(frm.rptViewer.LocalReport, m_DODUMENT, False) = True Then
                        frm.ShowDialog()
                    End If
                Else
                    If frm.RM_IspisIventura_VP(frm.rptViewer.LocalReport, m_DODUMENT, False) = True Then
                        frm.ShowDialog()
                    End If
                End If


                frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#Region ""
    Private Sub btnFIND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFIND.Click
        Try

            Dim bIsEDIT As Boolean
            ' And binds tighter than Or, so this reads as mode 3, or mode 1 with RM_ALLOW_EDIT
            ' set. In mode 3 editing is allowed whatever the setting.
            If m_mode = 3 Or m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True Then
                bIsEDIT = True

            End If
            ' A derived shortage or surplus document makes the find dialog read-only in any mode,
            ' overriding the check above.
            If m_DODUMENT.INV_MANJAK_ID > 0 Or m_DODUMENT.INV_VISAK_ID > 0 Then
                bIsEDIT = False
            End If

            ' The grid table itself is handed to the find dialog. While it is open, its Mark,
            ' AddCount, SetCount and AddArtical events reach the handlers below through
            ' m_FRM_FIND.
            m_FRM_FIND = New frm_RM_INVENTURA_FIND_ARTICAL("", m_ds_Stavke, bIsEDIT)
            m_FRM_FIND.ShowDialog()
            m_FRM_FIND.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub Mark(ByVal iArtId As Integer) Handles m_FRM_FIND.Mark
        GridRowSelect(Me.grdItems, iArtId, "ARTIKAL_ID")
    End Sub
    ''' <summary>
    ''' Adds dCount to the current actual count of the article's row, so 4 plus 2.5 gives 6.5. It
    ''' relies on GridRowSelect having made that row the active row, so the article must already be
    ''' in the grid.
    ''' </summary>
    Public Sub AddCount(ByVal iArtId As Integer, ByVal dCount As Double) Handles m_FRM_FIND.AddCount
        Dim dQuantity As Double
        GridRowSelect(Me.grdItems, iArtId, "ARTIKAL_ID")
        Me.grdItems.ActiveRow.Cells("QUANTITY_STVARNO").Activate()
        dQuantity = Me.grdItems.ActiveRow.Cells("QUANTITY_STVARNO").Value
        Me.grdItems.ActiveRow.Cells("QUANTITY_STVARNO").Value = dQuantity + dCount
    End Sub
    ''' <summary>
    ''' Replaces the actual count instead of adding to it, again through the row made active by
    ''' GridRowSelect.
    ''' </summary>
    Public Sub SetCount(ByVal iArtId As Integer, ByVal dCount As Double) Handles m_FRM_FIND.SetCount
        GridRowSelect(Me.grdItems, iArtId, "ARTIKAL_ID")
        Me.grdItems.ActiveRow.Cells("QUANTITY_STVARNO").Value = dCount
    End Sub
    ''' <summary>
    ''' Adds the article to the list first, so the following row selection can find it, then sets
    ''' its actual count to dCount.
    ''' </summary>
    Public Sub AddArticleToList(ByVal iArtId As Integer, ByVal dCount As Double) Handles m_FRM_FIND.AddArtical
        AddArticle(iArtId, dCount)
        GridRowSelect(Me.grdItems, iArtId, "ARTIKAL_ID")
        Me.grdItems.ActiveRow.Cells("QUANTITY_STVARNO").Value = dCount
    End Sub
    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try


            Dim bIsEDIT As Boolean
            ' Same precedence as in btnFIND_Click: mode 3, or mode 1 with RM_ALLOW_EDIT set. No
            ' check for derived documents is made here.
            If m_mode = 3 Or m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True Then
                bIsEDIT = True
            End If
            m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(5, False, bIsEDIT, -1, False, False, False, 3, False, "", False, "", False, 2, True)
            m_FRM_LIST_ARTICALS.ShowDialog()
            m_FRM_LIST_ARTICALS.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExcelExport.Click
        Try
            ' Export stops silently when the logged-in user lacks export rights, and it also stops
            ' if the save dialog is cancelled.
            If G_Korisnik_Logged.CanExportToExcell() = False Then Exit Sub

            Dim dlgSave As SaveFileDialog = New SaveFileDialog()
            With dlgSave
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"

            End With
            Dim fileName As String
            If dlgSave.ShowDialog() = DialogResult.OK Then
                fileName = dlgSave.FileName
            Else
                Return
            End If

            Dim workbook As New Infragistics.Documents.Excel.Workbook()
            Dim worksheet As Infragistics.Documents.Excel.Worksheet = workbook.Worksheets.Add("INVENTURA")
            ' Writes the grid into the new "INVENTURA" sheet starting at its top-left cell, then
            ' saves the workbook to the chosen path.
            Me.UltraGridExcelExporter1.Export(Me.grdItems, worksheet, 0, 0)
            workbook.Save(fileName)

            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" + vbNewLine + fileName + vbNewLine + "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Starts the saved file by its own name, so it opens in the program the system
                ' links to that file type. The quoted path and a switch are passed as arguments.
                Dim pProcess As New Process()
                pProcess.StartInfo.Arguments = """" & fileName & """" & " /e"
                pProcess.StartInfo.FileName = fileName
                pProcess.Start()
            End If
        Catch ex As Exception
            ' Any export error resets the cursor and is shown as a plain information message.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

#Region "INVENTURNI IZVJšTAJ"

#End Region

    ''' <summary>
    ''' Runs whenever rbGrupa changes state, in either direction. Clearing the sorted columns first
    ''' removes the previous sort and any AG_NAME grouping, so only the newly chosen layout applies.
    ''' </summary>
    Private Sub rbBerGrupiranja_CheckedChanged(sender As Object, e As EventArgs) Handles rbGrupa.CheckedChanged
        Try
            Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
            If rbBerGrupiranja.Checked = True Then
                ' Sorts ascending by the article code (CODE) without grouping.
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("CODE", False, False)
            ElseIf rbGrupa.Checked = True Then
                ' The group column is hidden inside the groups, and the view style is switched to
                ' group-by. The third True argument then groups the rows by AG_NAME in ascending
                ' order.
                Me.grdItems.DisplayLayout.Bands(0).Columns("AG_NAME").HiddenWhenGroupBy = Infragistics.Win.DefaultableBoolean.True
                Me.grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("AG_NAME", False, True)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click

    End Sub
End Class

' Partial form logic for a service order ("Nalog"): it loads an order into the grid and labels,
' starts a blank, duplicated or reservation-based order, validates and copies the entered fields
' back into m_Nalog, and switches the form between modes. m_mode is the shared state: SetMode(3)
' builds a fresh SER_Nalog with an empty item table, SetMode(1) opens the grid's add row for
' editing, and SetMode(2) shows the read-only layout. LoadData, DuplicateNalog and LoadRezervacija
' each call SetMode before filling fields, because SetMode(3) replaces m_Nalog and clears the item
' rows. FormClosing and Load read m_mode to decide whether to prompt on exit or to focus the add
' row.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports DRATATO
Partial Public Class frm_FRIZ_Nalog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the article list raises ArticleChosed. The item is inserted at once rather than
    ''' kept in the grid. The order is then refreshed and reloaded through LoadData, which calls
    ''' SetMode(2), so the form returns to read-only mode with the new row selected by its SNA_ID.
    ''' </summary>
    Sub AddArticle(iID As Integer, dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            Dim oItem As New SER_NalogArticleItem
            Dim oArtical As New FIN_Artical(iID)

            oItem.ArticleID = oArtical.ArticleID
            oItem.ARTIKAL = oArtical.NAZIV
            oItem.ARTIKAL_MJERA = oArtical.MJERA
            oItem.TAXES_ID = oArtical.TAXES_ID
            oItem.TAX_value = oArtical.TAX_value
            oItem.MPC = oArtical.MPC
            oItem.PRICE = oArtical.PRICE
            ' The discounted price starts equal to MPC, so a new item carries no discount.
            oItem.MPC_WITH_DISCOUNT = oArtical.MPC

            ' A blank or whitespace-only description falls back to the article name, so
            ' ARTIKAL_OPIS is never left empty here.
            If oArtical.OPIS.Trim = "" Then
                oItem.ARTIKAL_OPIS = oArtical.NAZIV
            Else
                oItem.ARTIKAL_OPIS = oArtical.OPIS
            End If
            oItem.COUNT = dCount
            oItem.NALOG_ID = m_Nalog.ID
            oItem.USER_ID = m_Nalog.USR_ID_ODRADIO

            oItem.Insert()
            m_Nalog.Refresh()
            LoadData(m_Nalog)
            grdStavke.Rows.ExpandAll(True)
            GridRowSelect(grdStavke, oItem.ID, "SNA_ID")
            Me.ActiveControl = grdStavke
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' In read-only mode (2) the form closes without asking. In modes 1 and 3, choosing Cancel sets
    ''' e.Cancel and keeps the form open.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not m_mode = 2 Then
            ' The prompt text comes from SetControlStatic, which is given the literal text and a
            ' resource key.
            Dim sMess As String = SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING")
            If MessageBox.Show(sMess, "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then

            Else
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub
    Private Sub uctrlAccount_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Application.DoEvents()
        LoadStaticStrings()
        ' Timing traces use minutes:seconds.fractions, so gaps between LOAD1, LOAD2 and the later
        ' markers show how long each stage took.
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD1 ")
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle.ForeColor = Var_Color_FontColor
        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle3.BackColor = Var_Color_TitleBackground
        lblTitle4.BackColor = Var_Color_TitleBackground
        lblTitle5.BackColor = Var_Color_TitleBackground
        lblTitle5.ForeColor = Var_Color_FontColor
        lblTitle1.ForeColor = Var_Color_FontColor
        lblTitle3.ForeColor = Var_Color_FontColor
        lblTitle4.ForeColor = Var_Color_FontColor

        ' The contact, bill and status labels are filled through pickers, not typed, so they use
        ' the read-only colour in every mode.
        lblContact.BackColor = Var_Color_Mode_ReadOnly
        lblBill.BackColor = Var_Color_Mode_ReadOnly
        lblNalogStatus.BackColor = Var_Color_Mode_ReadOnly

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD2 ")
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblBill, False)
        SET_GUI_LABEL_VALUE(lblNalogStatus, False)
        SET_GUI_LABEL_VALUE(lblUserAssigned, False)

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD4 ")
        If m_mode = 1 Then
            ' BeginInvoke queues the call on the message loop, so the add row is activated only
            ' after this Load handler has returned.
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD5 ")
        btnSkladisniDokumenti.Visible = False
        If Not G_LicenceStruct.IS_Robno_Registered Then
            btnIzdatnica.Visible = False
        End If
        ' A new order (mode 3) with no contact opens the contact list straight away.
        If m_mode = 3 And m_Nalog.CONTACT_ID.Equals(Nothing) Then
            btnListContacts_Click(Nothing, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Puts the NAZIV cell of the grid's template add row into edit mode. It does nothing when the
    ''' layout forbids adding rows, and any grid exception is ignored.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            If Not grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then
                grdStavke.Focus()
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.Update, False, False)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3)")
            ttInfo.SetToolTip(btnListContacts, "Lista stranki")
            ttInfo.SetToolTip(btnListNalogStatus, "Lista statusa")

            ttInfo.SetToolTip(btnAdd, "Dodavanje stavke (F5 ili Insert)")
            ttInfo.SetToolTip(btnDetail, "Detalji stavke")
            ttInfo.SetToolTip(btnDelete, "Brisanje stavke")
            ttInfo.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje naloga (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje naloga (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' SetMode(2) runs before m_Nalog is replaced, so the read-only layout is applied first and the
    ''' labels are then filled from the new order. The grid binds directly to the order's
    ''' dtArticals.
    ''' </summary>
    Sub LoadData(oNalog As SER_Nalog)
        Try
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 1 ")
            ClearControls()
            SetMode(2)
            m_Nalog = oNalog

            lblTitle.Text = "Nalog: " & m_Nalog.BROJNALOGA
            Me.Text = "ID: " & m_Nalog.ID.ToString
            lblContact.Text = m_Nalog.CONTACT_NAME
            lblUserAssigned.Text = m_Nalog.USER_ODRADIO

            lblNalogStatus.Text = m_Nalog.STATUS
            lblBill.Text = m_Nalog.BILL_LABEL
            lblNalogStatus.Text = m_Nalog.STATUS

            dtDatePrijem.Value = CheckDate(m_Nalog.DATE_PRIJEM)

            lblContact.Text = m_Nalog.CONTACT_NAME

            txtOpisKvara.Text = m_Nalog.OPIS_KVARA

            txtNapomena.Text = m_Nalog.NAPOMENA
            grdStavke.DataSource = m_Nalog.dtArticals

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True on the first item row with ART_NORMATIV_ID above 0, and False for an empty
    ''' table. An exception keeps whatever value was reached.
    ''' </summary>
    Function HaveArticalsNormativ() As Boolean
        Dim bEx As Boolean = False
        Try
            For Each dr As Object In m_Nalog.dtArticals.Rows
                Dim iNormativId As Integer = GetValue(dr, "ART_NORMATIV_ID")
                If iNormativId > 0 Then
                    bEx = True
                    Exit For
                End If
            Next

        Catch ex As Exception
        End Try
        Return bEx
    End Function

    ''' <summary>
    ''' Only the company, contact and offer are copied from the source order; items are not.
    ''' SetMode(3) must run first because it replaces m_Nalog, which would discard the copied
    ''' values. The creator is then set to the logged-in user, overriding the authenticated user
    ''' that SetMode assigned.
    ''' </summary>
    Sub DuplicateNalog(oNalog As SER_Nalog)
        Try
            ClearControls()
            SetMode(3)
            dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oNalog.COMPANY_ID
            m_Nalog.CONTACT_ID = oNalog.CONTACT_ID
            m_Nalog.OFFER_ID = oNalog.OFFER_ID
            m_Nalog.OFFER_LABEL = oNalog.OFFER_LABEL

            lblContact.Text = oNalog.CONTACT_NAME
            m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new order linked to a reservation through REZERVACIJA_ID. The reservation's
    ''' description becomes the fault description, and the bill label is cleared.
    ''' </summary>
    Sub LoadRezervacija(oRerervacija As REZ_ResoutceRezervacija)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDatePrijem.Value = Now
            m_Rezervacija = oRerervacija

            m_Nalog.COMPANY_ID = oRerervacija.COMPANY_ID
            m_Nalog.CONTACT_ID = oRerervacija.CONTACT_ID
            m_Nalog.REZERVACIJA_ID = oRerervacija.ID
            lblContact.Text = oRerervacija.CONTACT
            lblBill.Text = ""
            txtOpisKvara.Text = oRerervacija.OPIS

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' G_Articles is loaded from the database only when it is still Nothing, so later calls reuse
    ''' the cached table. The two value lists are rebuilt every time.
    ''' </summary>
    Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim db As New DAL_DB_FINANCE(G_ConString)
                G_Articles = db.FIN_ARTIKLI_GetAll
            End If

            ProductsO = New ValueList
            CodesO = New ValueList

            ' Inactive articles are skipped. Each active article adds a name entry and a code
            ' entry that share the same ART_ID key, so picking either resolves to the same
            ' article.
            For i As Integer = 0 To G_Articles.Rows.Count - 1
                If CBool(G_Articles.Rows(i)("ART_ACTIVE")) = True Then
                    ProductsO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_NAZIV"))
                    CodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_SIFRA"))
                End If
            Next
            CodesO.SortStyle = ValueListSortStyle.Ascending
            ProductsO.SortStyle = ValueListSortStyle.Ascending
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the article value lists and attaches them to the NAZIV and CODE columns.
    ''' DropDownValidate limits those cells to entries in the lists.
    ''' </summary>
    Sub LoadProductsValueList(isArticleupdated As Boolean)
        Try
            CreateValueList()

            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") = True Then
                grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            End If
            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") = True Then
                grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
            End If

            ' An empty band means the grid has no schema yet, so the local item table is created
            ' before binding.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If

            Dim dv As New DataView(m_dtDataSource)
            ' Rows flagged DELETED stay in m_dtDataSource but are hidden from the grid by this
            ' view.
            dv.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dv

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the editable fields into m_Nalog before saving. dtImput receives the whole local
    ''' table, including rows flagged DELETED.
    ''' </summary>
    Sub SetData()
        Try
            m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_Nalog.DATE_PRIJEM = CDate(dtDatePrijem.Value)
            m_Nalog.OPIS_KVARA = txtOpisKvara.Text
            m_Nalog.NAPOMENA = txtNapomena.Text
            m_Nalog.dtImput = m_dtDataSource

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows its message and focuses the
    ''' matching picker. Example: with a contact and a worker chosen but STATUS_ID 0, the status
    ''' message appears and the status check decides the result.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim bEx As Boolean = True
            Dim sMess As String = ""

            ' A company or a contact is enough; the check fails only when both are missing.
            If m_Nalog.COMPANY_ID = 0 And m_Nalog.CONTACT_ID.Equals(Nothing) Then
                sMess = "Odaberite kontakt osobu ili firmu!"
                btnListContacts.Focus()
                bEx = False
            ElseIf m_Nalog.USR_ID_ODRADIO = 0 Then
                sMess = "Odaberite djelatnika!"
                btnListUsers.Focus()
                bEx = False
            ElseIf m_Nalog.STATUS_ID = 0 Then
                sMess = "Odaberite status naloga!"
                btnListNalogStatus.Focus()
                bEx = False
            ElseIf Check_DBNULL(dtDatePrijem.Value) Is Nothing Then
                sMess = "Unesite datum prijema!"
                dtDatePrijem.Focus()
                bEx = False
            ElseIf Not CAN_CLOSE_NALOG() Then
                sMess = "Kod prebacivanja naloga u krajnji status sav fakturirani materijal mora biti razdužes sa skladišta!"
                btnListNalogStatus.Focus()
                bEx = False
            End If

            If bEx = False And sMess <> "" Then
                MessageBox.Show(sMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If
            Return bEx
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only a final status needs checking. A dialog runs the lookup filtered by this order's ID.
    ''' Any returned row with ODSTUPANJE above 0 blocks closing, and Exit Try jumps to the return
    ''' with False.
    ''' </summary>
    Private Function CAN_CLOSE_NALOG() As Boolean
        Dim bCanClose As Boolean = True
        Try
            Dim oSNStstus As New SER_Status(m_Nalog.STATUS_ID)

            If oSNStstus.IS_FINAL Then

                Using frmGet As New frm_BASE_DB_Get
                Dim [oF] As New BASE_FILTER
                [oF].SERVISNI_NALOG_ID = m_Nalog.ID
                frmGet.SetAction(609, [oF])
                frmGet.ShowDialog()
                If frmGet.isOK Then
                    Dim m_dtLIST As DataTable = frmGet.ResObj

                    For i As Integer = 0 To m_dtLIST.Rows.Count - 1
                        If GetValue(m_dtLIST.Rows(i), "ODSTUPANJE") > 0 Then
                            bCanClose = False
                            Exit Try
                        End If
                    Next
                Else
                    ' If the lookup does not succeed, its error text is shown and bCanClose stays
                    ' True. It also stays True when an exception is caught.
                    MessageBox.Show(frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                End Using
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return bCanClose
    End Function

    Sub ClearControls()

    End Sub
    ''' <summary>
    ''' Applies the locally stored default worker and status. A setting of 0 leaves the current
    ''' value unchanged.
    ''' </summary>
    Sub SetPredefiniranePostavke()
        Try
            'serviser
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID <> 0 Then
                m_Nalog.USR_ID_ODRADIO = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID
                lblUserAssigned.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER
            End If

            'status
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID <> 0 Then
                lblNalogStatus.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS
                m_Nalog.STATUS_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID
            End If
        Catch ex As Exception
        End Try
    End Sub

    Sub ClearData()
        Try

            ' DBNull empties the date picker. SetMode(3) later sets it to Now.
            dtDatePrijem.Value = DBNull.Value

        Catch ex As Exception

        End Try
    End Sub
    Sub SetMode(mode As Integer)
        ' m_mode is assigned before the Try block, so it changes even if the setup below fails.
        m_mode = mode
        Try
            If mode = 3 Then
                ClearData()
                Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 1 ")

                LoadProductsValueList(True)

                ClearControls()
                dtDatePrijem.Value = Now
                ' A fresh order object replaces the current one. Every later assignment in this
                ' mode, and in DuplicateNalog and LoadRezervacija, writes to this new instance.
                m_Nalog = New SER_Nalog
                m_Nalog.TIP_ID = 3
                SetPredefiniranePostavke()

                ' The authenticated user, when present, becomes both creator and assigned worker,
                ' which overrides any default worker set just above.
                If G_Korisnik_Autentificated IsNot Nothing Then
                    m_Nalog.USR_ID_CREATED = G_Korisnik_Autentificated.ID
                    m_Nalog.USR_ID_ODRADIO = G_Korisnik_Autentificated.ID
                    m_Nalog.USER_ODRADIO = G_Korisnik_Autentificated.NAZIV
                    lblUserAssigned.Text = m_Nalog.USER_ODRADIO
                End If
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource

                End If
                lblTitle.Text = "Unos naloga"
                m_dtDataSource.Rows.Clear()
                Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE2 ")

                SetGUI_EditMode()
            ElseIf mode = 1 Then
                ' Edit mode activates a cell in the fixed add row so items can be typed in at
                ' once.
                grdStavke.PerformAction(UltraGridAction.ActivateFixedAddRowCell)

                SetGUI_EditMode()
            ElseIf mode = 2 Then

                SetGUI_ReadOnlyMode()

            End If

            ' Grid appearance and form position are reapplied after every mode change, including
            ' values outside 1 to 3.
            SetDataGridAppearence()
            SetFormPosition()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the form up only when it would overflow the primary screen's height. Example: a screen
    ''' 768 high and a form 685 high at Y=200 gives 885 &gt; 768, so Y becomes CInt(41.5) = 42. A
    ''' form taller than the screen is placed at Y=0.
    ''' </summary>
    Sub SetFormPosition()
        Try
            Dim sirina As Integer = Screen.PrimaryScreen.Bounds.Width
            Dim visina As Integer = Screen.PrimaryScreen.Bounds.Height
            If Me.Location.Y + Me.Size.Height > visina Then
                If (visina - Me.Size.Height) / 2 < 0 Then
                    Me.Location = New System.Drawing.Point(Me.Location.X, 0)
                Else
                    Me.Location = New System.Drawing.Point(Me.Location.X, CInt((visina - Me.Size.Height) / 2))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fixes the form height at 685, hides the picker buttons and widens their labels to lblBill's
    ''' width. The split container is sized to leave room for pan4 plus a 5-pixel gap.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()

        SplitContainer1.Panel2Collapsed = False
        Me.Size = New Size(Me.Size.Width, 685)
        Me.ActiveControl = btnClose

        CancelToolStripMenuItem.Enabled = False
        btnListContacts.Visible = False
        btnListNalogStatus.Visible = False


        lblContact.Width = lblBill.Width
        lblNalogStatus.Width = lblBill.Width
        btnListUsers.Visible = False
        lblUserAssigned.Width = lblBill.Width
        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnListRadnje.Visible = False

        lblTitle3.Width = txtOpisKvara.Width + 5

        SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, False)

        SET_GUI_TEXTBOX(txtOpisKvara, False, False, False)
        SET_GUI_TEXTBOX(txtNapomena, False, False, False)
    End Sub

End Class

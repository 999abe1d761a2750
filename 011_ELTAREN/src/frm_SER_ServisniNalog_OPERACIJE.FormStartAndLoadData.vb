' Sets up a service order form's look at startup, fills its controls from a SER_Nalog, and adds
' articles picked in an article list as new item grid rows. uctrlAccount_Load applies the shared
' theme colours, tooltips and label styles, and when the form is adding a new order it queues
' EnterEditModeOnAddRow to put the cursor in the grid's add row. LoadData stores the order in
' m_Nalog and locks the form. It then fills labels, dates and notes, copies the order's articles
' into m_dtDataSource with derived prices, and applies the user's rights before related documents
' and files are checked. MyFormClosing asks for confirmation unless the form is locked.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

    Private WithEvents btnMaterialDetails As Infragistics.Win.Misc.UltraButton

    ' Active RN object

    ' ========================================
    ' TABLES
    ' ========================================


#Region " FORMS AND DIALGOS DECALARTION "
    ''' <summary>
    ''' Declared WithEvents so that AddArticle can handle its ArticleChosed event through a Handles
    ''' clause; assigning a new instance to the field moves the subscription to that instance.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Private WithEvents m_FRM_LIST_RADNJE As frm_ITEM_LIST
#End Region

    ''' <summary>
    ''' Runs when an article is picked in the article list. The article is added as a new grid row
    ''' with the chosen count. Any error is shown to the user, and no row is added past the failing step.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            ' Add article to grid
            Dim rowIN As Infragistics.Win.UltraWinGrid.UltraGridRow
            ' The article is built from its ID before the grid is touched, so if this throws, the
            ' catch reports it and no new row exists yet.
            Dim objArtical As New FIN_Artical(iID)
            grdStavke.PerformAction(CType(20, UltraGridAction))
            ' AddNew on the root band creates the row that SetRow then fills with the article's
            ' data and the chosen count.
            rowIN = grdStavke.DisplayLayout.Bands(0).AddNew()
            SetRow(rowIN, objArtical, dCount)
            ' The row is flagged as added by the user, and UpdateData then commits the pending
            ' grid edits to the bound data source before focus returns to the grid.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()
            grdStavke.Focus()
        Catch ex As Exception
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ' ' ' ' ' ' ' 
    '   EVENTS  '
    ' ' ' ' ' ' '
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' In locked mode the form closes without asking; in any other mode, any answer other than
        ' OK cancels the close.
        If m_mode = FORM_MODES.SET_MODE_LOCKED Then Return
        If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            e.Cancel = True
        End If
    End Sub

    ' ' ' ' ' ' ' 
    '  CONTROL  '
    ' ' ' ' ' ' '
    Private Sub uctrlAccount_Load(sender As Object, e As EventArgs)

        ' Pending window messages are processed before the styling and label setup below.
        Application.DoEvents()

        ' Set static strings
        LoadStaticStrings()

        ' Writes minute:second.fraction timestamps to the console so that the load stages can be
        ' timed against each other.
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD1 ")

        ' All panel, tab and title colours come from the shared theme variables, so changing those
        ' variables restyles this form.
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        SplitContainer2.Panel2.BackColor = Var_Color_PanelBackground
        SplitContainer4.Panel2.BackColor = Var_Color_PanelBackground
        SplitContainer2.BackColor = Var_Color_TitleBackground

        UltraTabControl1.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl1.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl1.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        UltraTabControl1.Appearance.BackColor = Var_Color_FormBackground

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        BackColor = Var_Color_FormBackground

        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle.ForeColor = Var_Color_FontColor

        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle2.BackColor = Var_Color_TitleBackground

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD2 ")

        mod_GUI.SET_GUI_LABEL_LINK(lblCompany, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblPonuda, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblBill, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblUserAssigned, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblPredmetServisa, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblSO, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblParentSN, False)

        mod_GUI.SET_GUI_LABEL_VALUE(lblNalogStatus, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblNalogType, False)


        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD4 ")

        If m_mode = FORM_MODES.SET_MODE_ADDING_NEW Then
            ' BeginInvoke posts the call to the grid's message queue, so the add-row cell is
            ' activated only after this Load handler has returned and the grid is on screen.
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD5 ")

        'HIDE DOCUMENTS IF ROBNO IS NOT REGISTERED
        If G_LicenceStruct.IS_Robno_Registered = False Then
            ' Both document buttons are hidden when the licence does not register Robno.
            btnSkladisniDokumenti.Visible = False
            btnDostavljenoFacturirano.Visible = False
        End If

    End Sub

    Private Sub EnterEditModeOnAddRow()
        Try

            ' The add row is entered only when the grid permits adding rows.
            If (grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.No) Then

                grdStavke.Focus()
                ' The NAZIV cell of the template add row is made active before the two grid
                ' actions run on it.
                Me.grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                grdStavke.PerformAction(CType(35, UltraGridAction), False, False)
                grdStavke.PerformAction(CType(24, UltraGridAction), False, False)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try

            ' Static hint labela     
            ttInfo.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje naloga (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje naloga (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

            ' In both branches, the print button image depends only on
            ' SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT: the preview image when it is set, the print
            ' image otherwise.
            If G_Postavke_LOCAL.NALOG_PRIMKA_A5 Then
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    btnDokumentiIspis.Appearance.Image = My.Resources.DOC_PREVIEW
                Else
                    btnDokumentiIspis.Appearance.Image = My.Resources.ispis
                End If
            Else
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    btnDokumentiIspis.Appearance.Image = My.Resources.DOC_PREVIEW
                Else
                    btnDokumentiIspis.Appearance.Image = My.Resources.ispis
                End If
            End If
        Catch ex As Exception
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ' ' ' ' ' ' ' 
    ' FORM DATA '
    ' ' ' ' ' ' '

    ' LOAD DATA
    Public Sub LoadData(ByVal oRN As SER_Nalog)

        ' An exception in any step stops the remaining steps and is shown; article rows have their
        ' own catch so that one bad row does not stop the others.
        Try

            Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 1 ")

            'Reset form and property values
            ClearControls()

            'GET DETAILS
            m_Nalog = oRN
            ' The form is locked after the order is stored, so a freshly loaded order opens
            ' read-only until it is switched to edit mode.
            SetMode(FORM_MODES.SET_MODE_LOCKED)

            'PREPARE INFO ARRAY
            m_dtDataSource.Rows.Clear()

            'DATA CALL
            lblTitle.Text = "Radni nalog: " & m_Nalog.BROJNALOGA
            Me.Text = "ID: " & m_Nalog.ID.ToString
            lblCompany.Text = m_Nalog.COMPANY_NAME
            lblContact.Text = m_Nalog.CONTACT_NAME

            lblParentSN.Text = m_Nalog.RN_PARENT_LABEL
            lblNalogStatus.Text = m_Nalog.STATUS
            lblNalogType.Text = m_Nalog.VRSTA
            lblBill.Text = m_Nalog.BILL_LABEL
            lblPonuda.Text = m_Nalog.OFFER_LABEL
            lblSO.Text = m_Nalog.SO_LABEL


            lblNalogType.Text = m_Nalog.VRSTA
            lblNalogStatus.Text = m_Nalog.STATUS
            lblUserAssigned.Text = m_Nalog.USER_ODRADIO

            ' The four event dates go through CheckDate, while the delivery deadline goes through
            ' Check_DBNULL instead.
            dtDatePrijem.Value = CheckDate(m_Nalog.DATE_PRIJEM)
            dtDateObavjesti.Value = CheckDate(m_Nalog.DATE_OBAVIJESTI)
            dtDateFinished.Value = CheckDate(m_Nalog.DATE_FINISHED)
            dtDatePickUP.Value = CheckDate(m_Nalog.DATE_PICK_UP)
            dtDateRokIsporuke.Value = Check_DBNULL(m_Nalog.DATE_ROK_ISPORUKE)

            lblCompany.Text = m_Nalog.COMPANY_NAME
            lblContact.Text = m_Nalog.CONTACT_NAME


            txtNapomena.Text = m_Nalog.NAPOMENA
            txtNapomena_INTERNA.Text = m_Nalog.NAPOMENA_INTERNA
            txtPartnerNarudzbaBroj.Text = m_Nalog.SN_PARTNER_NARUDZBA_BR

            ' Setting data from RN related object
            '

            If m_Nalog.VOZILO_ID > 0 Then
                ' The first positive ID wins, in this order: vehicle, then machine, then normative
                ' article. For example, VOZILO_ID 3 with STROJ_ID 5 shows the vehicle. With no
                ' positive ID, the free-text product goes into the text box, not the label.
                lblPredmetServisa.Text = m_Nalog.VOZILO
            ElseIf m_Nalog.STROJ_ID > 0 Then
                lblPredmetServisa.Text = m_Nalog.STROJ_NAZIV
            ElseIf m_Nalog.ART_NORMATIV_ID > 0 Then
                lblPredmetServisa.Text = m_Nalog.ARTICAL_NORMATIV_NAME
            Else
                txtPredmetServisa.Text = m_Nalog.PROIZVOD_OPREMA
            End If

            neCount.Value = m_Nalog.ART_COUNT

            ' Operations and journals are bound directly to the order's tables, whereas articles
            ' are copied into m_dtDataSource below.
            grdOperacije.DataSource = m_Nalog.dtOperacije
            grdJournals.DataSource = m_Nalog.dtJournals


            '
            ' Articals display
            '

            If Not m_Nalog.dtArticals Is Nothing Then
                Dim rowNEW As DataRow
                Dim cnt As Integer

                'PREPARE AND DISPLAY ARTICALES
                For cnt = 0 To m_Nalog.dtArticals.Rows.Count - 1
                    Try
                        ' The row is added before its fields are set, so a failing field leaves a
                        ' partly filled row in the table after the error is shown.
                        rowNEW = m_dtDataSource.Rows.Add()
                        rowNEW("ID") = m_Nalog.dtArticals.Rows(cnt)("SNA_ID")
                        rowNEW("NAZIV") = m_Nalog.dtArticals.Rows(cnt)("ART_NAZIV")
                        rowNEW("OPIS") = m_Nalog.dtArticals.Rows(cnt)("SNA_ART_OPIS")
                        rowNEW("ARTIKAL_ID") = m_Nalog.dtArticals.Rows(cnt)("SNA_ART_ID")
                        rowNEW("CODE") = m_Nalog.dtArticals.Rows(cnt)("ART_SIFRA")
                        rowNEW("QUANTITY") = m_Nalog.dtArticals.Rows(cnt)("SNA_COUNT")
                        rowNEW("RABAT") = m_Nalog.dtArticals.Rows(cnt)("SNA_DISCOUNT")
                        rowNEW("JED_MJERE") = m_Nalog.dtArticals.Rows(cnt)("SNA_MJERA")

                        rowNEW("PRICE") = GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_PRICE")
                        ' The discounted price is the price minus the discount percentage. For
                        ' example, price 100 and discount 15 give 100 - 100*15/100 = 85.
                        rowNEW("PRICE_RABAT") = GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_PRICE") - (GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_PRICE") * GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_DISCOUNT")) / 100
                        ' The wholesale total is the discounted price times the count, rounded to
                        ' 2 decimals. For example, 85 * 2 = 170.
                        rowNEW("TOTAL_VPC") = RoundDecimal(CDbl(rowNEW("PRICE_RABAT") * GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_COUNT")), 2)
                        rowNEW("MPC") = GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_MPC")
                        ' Unlike PRICE_RABAT, the discounted retail price is read as stored, not
                        ' recomputed from MPC and the discount.
                        rowNEW("MPC_RABAT") = GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_MPC_WITH_DISCOUNT")
                        ' The retail total is not rounded here and carries the added 0.0001. For
                        ' example, MPC_RABAT 12.5 and count 3 give 37.5001.
                        rowNEW("TOTAL_MPC") = (rowNEW("MPC_RABAT") * GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_COUNT")) + 0.0001
                        rowNEW("PDV") = GetValue(m_Nalog.dtArticals.Rows(cnt), "TAX_VALUE")
                        rowNEW("PDV_ID") = GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_TAX_ID")
                        rowNEW("DESCRIPTION_ADDITIONAL") = GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_ART_OPIS2")

                        rowNEW("USER_ASIGNED") = GetStringValue(m_Nalog.dtArticals.Rows(cnt), "USER_WORKED")
                        rowNEW("USER_ASIGNED_ID") = m_Nalog.dtArticals.Rows(cnt)("SNA_USR_ID")

                        ' Every loaded article starts as not deleted, and the DELETE column holds
                        ' the button text shown in the grid.
                        rowNEW("DELETED") = False
                        rowNEW("DELETE") = "BRIŠI"
                        rowNEW("IS_USLUGA") = m_Nalog.dtArticals.Rows(cnt)("ART_IS_USLUGA")
                        rowNEW("SNA_IS_DODATNO") = GetValue(m_Nalog.dtArticals.Rows(cnt), "SNA_IS_DODATNO")

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next
                ' UpdateData runs once, after all article rows have been copied.
                grdStavke.UpdateData()

                Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 2 ")


            End If

            ' Check for user rights
            If G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
                ' These tabs are only ever hidden here, never shown again, so a later LoadData on
                ' the same form leaves them hidden.
                UltraTabControl2.Tabs("HOURS").Visible = False
            End If

            If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False Then
                UltraTabControl2.Tabs("FACTURE").Visible = False
            End If

            'SELECT ACTIVE TABS ON DOCS OPEN
            If Not txtNapomena_INTERNA.Text.Trim = "" Then
                UltraTabControl1.Tabs("INTERNA").Selected = True
                UltraTabControl1.Tabs("INTERNA").Appearance.ForeColor = Color.Yellow
            End If

            ' This check runs after the internal-note check, so when both notes have text the BASE
            ' tab ends up selected, and both tabs get yellow text.
            If Not txtNapomena.Text.Trim = "" Then
                UltraTabControl1.Tabs("BASE").Selected = True
                UltraTabControl1.Tabs("BASE").Appearance.ForeColor = Color.Yellow
            End If

            'LOAD RELATED SN IF EXISTS
            SetIfSN_SavedThread()

            ' The document counts and the file icon are refreshed only after m_Nalog and the grids
            ' have been filled.
            DisplayDocumentsCountsOnButtons()

            'CHECK AND DISPLAY FILE ICON IF FILES EXISTS
            CheckFiles()

        Catch ex As Exception
            mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class

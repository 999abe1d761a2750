' Sets up the service order form and fills it from a SER_Nalog. On Load it applies the global
' theme colours and styles the header labels through mod_GUI. In mode 1 it queues the items grid
' to open in edit mode on its add-row, and it hides buttons according to the licence and database
' settings. LoadData stores the order in m_Nalog, puts the form in view mode, fills the header
' controls and copies every row of the order's dtArticals into m_dtDataSource, computing
' discounted prices and totals along the way. AddArticle appends a single article row to
' grdStavke, and MyFormClosing asks for confirmation before closing unless m_mode is 2.
Imports System.Data.SqlClient
Imports System.Math
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main

Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.frm_MyList
Imports DRATATO.frm_Kurs


Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form
#Region "Properties"
    ''' <summary>
    ''' WithEvents lets methods of this partial class attach to these buttons' events through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Private WithEvents btnRacuni As Infragistics.Win.Misc.UltraButton
    Private WithEvents btnRekapitulacija As Infragistics.Win.Misc.UltraButton

#End Region 'Properties


#Region "Functions Methods"

    ''' <summary>
    ''' Runs when the article list raises ArticleChosed and can also be called directly.
    ''' Description, price and discount are optional and passed to SetRow as given. Errors are
    ''' shown in a message.
    ''' </summary>
    Public Sub AddArticle(iID As Integer, dCount As Double, Optional sOpis As String = "", Optional dVPC As Double = 0, Optional dDISCOUNT As Double = 0) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        ' Any exception from building the article, filling the row or committing the grid is
        ' caught below and shown as a message, not rethrown.
        Try

            Dim article As New FIN_Artical(iID)

            ' AddNew on band 0 appends a row to the grid's top-level band and returns it, so
            ' SetRow writes the article, count and optional description, price and discount
            ' straight into the new row.
            Call SetRow(grdStavke.DisplayLayout.Bands(0).AddNew(), article, dCount, sOpis, dVPC, dDISCOUNT)




            grdStavke.Rows.AddRowModifiedByUser = True 'Add this line, otherwise added rows will not be saved into database.
            ' UpdateData commits the pending grid edits to the bound data source, so the new row
            ' is part of the underlying table before focus returns to the grid.
            grdStavke.UpdateData()
            grdStavke.Focus()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        ' In mode 2 the form closes without asking; every other mode shows the exit confirmation.
        If m_mode = 2 Then Exit Sub

        ' Any answer other than OK sets e.Cancel, which keeps the form open with its unsaved
        ' changes.
        If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
            e.Cancel = True
        End If


    End Sub

#End Region 'Methods

    Private Sub uctrlAccount_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' DoEvents processes pending window messages before the rest of the setup runs.
        Application.DoEvents()
        Call Me.LoadStaticStrings()

        '2018-03-20 BACK COLORS
        Console.WriteLine(Now().ToString("mm:ss.ffff") & " LOAD1 ")

        ' Colours come from the global theme variables, so every panel, title label and tab
        ' follows the same scheme.
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        SplitContainer2.Panel2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SplitContainer2.Panel2.BackColor = Var_Color_PanelBackground
        SplitContainer2.BackColor = Var_Color_TitleBackground

        Me.UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        Me.UltraTabControl2.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        Me.UltraTabControl2.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        Me.UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle.ForeColor = Var_Color_FontColor

        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle2.BackColor = Var_Color_TitleBackground
        lblTitle3.BackColor = Var_Color_TitleBackground
        lblTitle4.BackColor = Var_Color_TitleBackground

        lblTitle1.ForeColor = Var_Color_FontColor
        lblTitle2.ForeColor = Var_Color_FontColor
        lblTitle3.ForeColor = Var_Color_FontColor
        lblTitle4.ForeColor = Var_Color_FontColor
        '2018-03-20 BACK COLORS


        Console.WriteLine(Now().ToString("mm:ss.ffff") & " LOAD2 ")

        ' Company, contact, offer, bill, assigned user, service subject and equipment labels get
        ' link styling, while status, type and status date get value styling; False is passed for
        ' all of them.
        Call mod_GUI.SET_GUI_LABEL_LINK(lblCompany, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblPonuda, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblBill, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblUserAssigned, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblPredmetServisa, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblNalogStatus, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblNalogType, False)
        Call SET_GUI_LABEL_VALUE(lblStatusDate, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblOprema, False)


        ' BeginInvoke queues EnterEditModeOnAddRow on the UI thread to run after Load returns,
        ' when the grid is shown and can take focus and edit mode.
        If m_mode = 1 Then
            '2018-03-10 
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

        ' Without the Robno module registered in the licence, the stock document and
        ' delivered/invoiced buttons are hidden.
        If G_LicenceStruct.IS_Robno_Registered = False Then
            Me.btnSkladisniDokumenti.Visible = False
            Me.btnDostavljenoFacturirano.Visible = False
        End If

        ' Payments are reachable only when the database setting SER_HAVE_SN_ZATVARANJA is on.
        If G_Postavke_DB.SER_HAVE_SN_ZATVARANJA = False Then
            Me.btnPlacanja.Visible = False

        End If

    End Sub

    Private Sub EnterEditModeOnAddRow()
        ' Runs only through the BeginInvoke queued from Load in mode 1; any exception inside is
        ' caught and ignored.
        Try
            '2018-03-10 CLICKNUO SA EDIT MODE
            If grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.No Then 'IDI NA AUTOMATSKI EDIT MODE!
                grdStavke.Focus() 'NEKO VRIJEME JE TREBALO NA GRID NOTE PRIJE UKLJUČITI EDIT MODE!!!
                ' NAZIV on the template add-row becomes the active cell, edit mode is entered on
                ' it, and NextCellByTab then moves one cell further by tab order.
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.NextCellByTab, False, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(Me.btnArticleList, "Lista artikala F3")
            ttInfo.SetToolTip(Me.btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(Me.btnAdd, "Dodavanje stavke (F5 ili Insert)")
            ttInfo.SetToolTip(Me.btnDetail, "Detalji stavke")
            ttInfo.SetToolTip(Me.btnDelete, "Brisanje stavke")
            ttInfo.SetToolTip(Me.btnEdit, "Izmjena naloga (F6)")
            ttInfo.SetToolTip(Me.btnSave, "Spremanje naloga (F9)")
            ttInfo.SetToolTip(Me.btnClose, "Zatvaranje naloga (Esc)")
            ttInfo.SetToolTip(Me.btnCancel, "Odustajanje od izmjena (Esc)")

            ' The two local settings pick one of four layouts: the paper size only changes the A5
            ' or A4 suffix, and the preview setting picks the DOC_PREVIEW image instead of ispis;
            ' for example A5 off with preview on gives "Servisna primka - A4" with the preview
            ' image.
            If G_Postavke_LOCAL.NALOG_PRIMKA_A5 Then
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    Me.btnPrintPreviewPrimka.Text = "Servisna primka  - A5"
                    Me.btnPrintPreviewServisniNlog.Text = "Radni nalog - A5"
                    Me.btnPrintPreviewServisniNlog.Appearance.Image = My.Resources.DOC_PREVIEW
                    Me.btnPrintPreviewPrimka.Appearance.Image = My.Resources.DOC_PREVIEW
                Else
                    Me.btnPrintPreviewPrimka.Text = "Servisna primka - A5"
                    Me.btnPrintPreviewServisniNlog.Text = "Radni nalog - A5"
                    Me.btnPrintPreviewServisniNlog.Appearance.Image = My.Resources.ispis
                    Me.btnPrintPreviewPrimka.Appearance.Image = My.Resources.ispis

                End If
            Else
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    Me.btnPrintPreviewPrimka.Text = "Servisna primka - A4"
                    Me.btnPrintPreviewServisniNlog.Text = "Radni nalog - A4"

                    Me.btnPrintPreviewServisniNlog.Appearance.Image = My.Resources.DOC_PREVIEW
                    Me.btnPrintPreviewPrimka.Appearance.Image = My.Resources.DOC_PREVIEW
                Else
                    Me.btnPrintPreviewPrimka.Text = "Servisna primka - A4"
                    Me.btnPrintPreviewServisniNlog.Text = "Radni nalog - A4"
                    Me.btnPrintPreviewServisniNlog.Appearance.Image = My.Resources.ispis
                    Me.btnPrintPreviewPrimka.Appearance.Image = My.Resources.ispis

                End If
            End If

            ' Labels pass True and buttons pass False as the third argument of
            ' SetControlStaticText, each with its own language key.
            mod_Language.SetControlStaticText(lbl_SER_STAT_STANJE_BROJILA, "SER_PREDMET_STANJE_BROJILA", True)
            mod_Language.SetControlStaticText(lbl_SER_STAT_SERVIS_OBJECT, "SER_PREDMET", True)
            mod_Language.SetControlStaticText(statSER_PREDMET_MODEL, "SER_PREDMET_MODEL", True)
            mod_Language.SetControlStaticText(statSER_PREDMET_BR_SASIJE, "SER_PREDMET_BR_SASIJE", True)
            mod_Language.SetControlStaticText(statSER_OPREMA, "SER_OPREMA", True)
            mod_Language.SetControlStaticText(btnDokumenti, "BASE_BTN_DOCUMENTS", False)
            mod_Language.SetControlStaticText(btnCoppy, "BASE_BTN_DUPLICATE", False)
            mod_Language.SetControlStaticText(btnRadnje, "SER_RADNJE", False)

            ' The common button captions are taken from the variables of mod_Language.
            Me.btnCancel.Text = DRATATO.mod_Language.var_BASE_BTN_CANCEL
            Me.btnClose.Text = DRATATO.mod_Language.var_BASE_BTN_CLOSE
            Me.btnEdit.Text = DRATATO.mod_Language.var_BASE_BTN_EDIT
            Me.btnSave.Text = DRATATO.mod_Language.var_BASE_BTN_SAVE

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "Load Data from Class"

    Public Sub LoadData(myOffer As SER_Nalog)
        Try


            Console.WriteLine(Now().ToString("mm:ss.ffff") & " LOAD DATA 1 ")

            ' The controls are cleared before the new order is stored in m_Nalog and the form is
            ' put into view mode.
            ClearControls()
            m_Nalog = myOffer
            SetMode(FormMode.myView)

            ' Clearing the item table first means loading another order, or the same one again,
            ' starts from an empty item list.
            Me.m_dtDataSource.Rows.Clear()
            Call CheckFiles()

            lblTitle.Text = "Servisni nalog: " & m_Nalog.BROJNALOGA
            Me.Text = "ID: " & m_Nalog.ID.ToString

            lblCompany.Text = m_Nalog.COMPANY_NAME
            lblContact.Text = m_Nalog.CONTACT_NAME
            lblNalogStatus.Text = m_Nalog.STATUS
            lblNalogType.Text = m_Nalog.VRSTA
            lblBill.Text = m_Nalog.BILL_LABEL
            lblPonuda.Text = m_Nalog.OFFER_LABEL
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

            lblStatusDate.Text = DateToString(m_Nalog.DATE_STATUSA, True)

            neKM.Value = m_Nalog.KM

            lblCompany.Text = m_Nalog.COMPANY_NAME
            lblContact.Text = m_Nalog.CONTACT_NAME

            ''SERVISNI NALOG DATA
            Me.txtOpisKvara.Text = m_Nalog.OPIS_KVARA
            Me.txtNapomena.Text = m_Nalog.NAPOMENA
            Me.txtNapomena_INTERNA.Text = m_Nalog.NAPOMENA_INTERNA
            Me.txtVoziloModel.Text = m_Nalog.VOZILO_MODEL
            Me.txtVoziloSasija.Text = m_Nalog.VOZILO_SASIJA
            ' A positive VOZILO_ID shows the vehicle in the link label; otherwise the free-text
            ' subject field gets PROIZVOD_OPREMA, so only one of the two is filled.
            If m_Nalog.VOZILO_ID > 0 Then
                lblPredmetServisa.Text = m_Nalog.VOZILO
            Else
                txtPredmetServisa.Text = m_Nalog.PROIZVOD_OPREMA
            End If
            lblOprema.Text = m_Nalog.EQUIPMENT_NAME

            ''ARTIKALI!!!
            If m_Nalog.dtArticals IsNot Nothing Then

                Dim i As Integer
                Dim drNew As DataRow
                For i = 0 To m_Nalog.dtArticals.Rows.Count - 1
                    ' Each row has its own Try, so a row that fails shows its error and the loop
                    ' carries on with the next row.
                    Try

                        ' Rows.Add with no arguments appends a row with column defaults and
                        ' returns it for the assignments below.
                        drNew = m_dtDataSource.Rows.Add()
                        drNew("ID") = m_Nalog.dtArticals.Rows(i).Item("SNA_ID")
                        drNew("NAZIV") = m_Nalog.dtArticals.Rows(i).Item("ART_NAZIV")
                        drNew("OPIS") = m_Nalog.dtArticals.Rows(i).Item("SNA_ART_OPIS")
                        drNew("ARTIKAL_ID") = m_Nalog.dtArticals.Rows(i).Item("SNA_ART_ID")
                        drNew("CODE") = m_Nalog.dtArticals.Rows(i).Item("ART_SIFRA")
                        drNew("QUANTITY") = m_Nalog.dtArticals.Rows(i).Item("SNA_COUNT")
                        drNew("RABAT") = m_Nalog.dtArticals.Rows(i).Item("SNA_DISCOUNT")
                        drNew("JED_MJERE") = m_Nalog.dtArticals.Rows(i).Item("SNA_MJERA")

                        drNew("PRICE") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_PRICE")
                        ' The discount is a percentage of the stored price: a price of 100 with
                        ' discount 15 gives 100 - 100 * 15 / 100 = 85.
                        drNew("PRICE_RABAT") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_PRICE") - (GetValue(m_Nalog.dtArticals.Rows(i), "SNA_PRICE") * GetValue(m_Nalog.dtArticals.Rows(i), "SNA_DISCOUNT")) / 100
                        ' The net total is the discounted price times the quantity, rounded to two
                        ' decimals: 85 with a quantity of 3 gives 255.
                        drNew("TOTAL_VPC") = RoundDecimal(drNew("PRICE_RABAT") * GetValue(m_Nalog.dtArticals.Rows(i), "SNA_COUNT"), 2)

                        drNew("MPC") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_MPC")
                        ' The retail price with discount is read as stored, not computed here from
                        ' MPC and the discount.
                        drNew("MPC_RABAT") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_MPC_WITH_DISCOUNT")
                        ' The retail total is not rounded and carries an extra 0.0001: 12.5 with a
                        ' quantity of 2 gives 25.0001.
                        drNew("TOTAL_MPC") = drNew("MPC_RABAT") * GetValue(m_Nalog.dtArticals.Rows(i), "SNA_COUNT") + 0.0001

                        drNew("PDV") = GetValue(m_Nalog.dtArticals.Rows(i), "TAX_VALUE")
                        drNew("PDV_ID") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_TAX_ID")


                        drNew("DESCRIPTION_ADDITIONAL") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_ART_OPIS2") 'DETALJNI OPIS ARTIKLA

                        drNew("USER_ASIGNED") = GetStringValue(m_Nalog.dtArticals.Rows(i), "USER_WORKED")
                        drNew("USER_ASIGNED_ID") = m_Nalog.dtArticals.Rows(i).Item("SNA_USR_ID")

                        ' Loaded rows start with DELETED False, and the DELETE column holds the
                        ' text shown in the grid's delete cell.
                        drNew("DELETED") = False
                        drNew("DELETE") = "BRIŠI"

                        drNew("IS_USLUGA") = m_Nalog.dtArticals.Rows(i).Item("ART_IS_USLUGA")

                        drNew("SNA_IS_DODATNO") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_IS_DODATNO")

                        drNew("ART_SIFRA_KPD") = GetStringValue(m_Nalog.dtArticals.Rows(i), "ART_SIFRA_KPD")

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' UpdateData runs once after all rows are copied, not once per row.
                Me.grdStavke.UpdateData()

                Console.WriteLine(Now().ToString("mm:ss.ffff") & " LOAD DATA 2 ")
            End If


            SetIfSN_SavedThread()

            '2016-06-22 UČITAVANJE BROJEVA DOKUMENATA
            DisplayDocumentsCountsOnButtons()

            '2016-09-20 ISTAKNI NAPOMENU AKO POSTOJI
            If txtNapomena_INTERNA.Text.Trim <> "" Then
                ' A non-empty internal note selects its tab and colours the tab caption yellow.
                UltraTabControl2.Tabs("INTERNA").Selected = True ''Internu napomenu istakni jer se ona ispisuje u serviseru!
                UltraTabControl2.Tabs("INTERNA").Appearance.ForeColor = Color.Yellow
            End If

            ' This check runs after the internal one, so when both notes have text the BASE tab
            ' ends up selected, while both captions stay yellow.
            If txtNapomena.Text.Trim <> "" Then
                UltraTabControl2.Tabs("BASE").Selected = True ''Base napomena jer je ona će roditi sa ponudom!
                UltraTabControl2.Tabs("BASE").Appearance.ForeColor = Color.Yellow

            End If

        Catch ex As Exception
            ' Errors outside the item loop stop the rest of the load and are shown as a single
            ' message.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


#End Region 'Load Data from Class


End Class

' Drives a bill-editing form whose lines live in the grdStavke grid. On load it colours panels and
' labels from shared colour settings, hides or relabels buttons by licence and settings, and, in
' modes 1 or 3, puts the initial focus on either the company list button or the grid's add row.
' AddArticle appends one grid line per article chosen in the article list and then recalculates
' the bill. LoadClanskaIskaznica resets the form to mode 3, copies a membership card's identifiers
' onto m_Bill and adds the card type's article through AddArticle. Closing asks for confirmation
' unless m_mode is 2.
Imports DRATATO
Imports DRATATO.mod_Language
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_GUI
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so Handles clauses in the class can bind to these controls' events.
    ''' </summary>
    Friend WithEvents btnListProfitniCentri As UltraButton
    Friend WithEvents lblProfitniCentar As UltraLabel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btn_eRacun As UltraButton
    Friend WithEvents btnAkcije As UltraButton
    Friend WithEvents btnAvansList As UltraButton
    Friend WithEvents lbl_PLACANJA As System.Windows.Forms.Label
    Friend WithEvents btnFilter As UltraButton
    Friend WithEvents UltraTabPageControl1 As UltraTabPageControl
    Friend WithEvents panFISK As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblBL_FISK2_ID As UltraLabel
    Friend WithEvents lblBL_FISK2_STATUS As UltraLabel
    Friend WithEvents txtPartnerNarudzbaBroj As UltraTextEditor
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbPoslProc As UltraComboEditor
    Friend WithEvents stat_PoslovniProces As System.Windows.Forms.Label
    Friend WithEvents UltraButton1 As UltraButton
    Friend WithEvents lblBL_FISK2_IS_EXEPTION As UltraLabel
    Friend WithEvents txtOtpremnica As UltraTextEditor
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtPROJEKT As UltraTextEditor
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtUGOVOR As UltraTextEditor
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnListPoslovnice As UltraButton
    Friend WithEvents txtGLN As UltraTextEditor
    Friend WithEvents Label29 As System.Windows.Forms.Label

    ''' <summary>
    ''' In mode 2 the form closes without a prompt. In every other mode, any answer except OK sets
    ''' e.Cancel, so the form stays open with its unsaved edits.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode <> 2 Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any exception during styling is swallowed, so the form still opens with whatever styling was
    ''' applied before the failure.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'POSTAVLJANJE STRINGOVA
            LoadStaticStrings()
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            pan3.BackColor = Var_Color_PanelBackground
            pan4.BackColor = Var_Color_PanelBackground
            pan4.BackColor = Var_Color_PanelBackground
            pan5.BackColor = Var_Color_PanelBackground

            BackColor = Var_Color_FormBackground

            lbl_RACUN_INFO.Appearance.BackColor = Var_Color_TitleBackground

            lblNetto.BackColor = Var_Color_Mode_ReadOnly
            lblPDV.BackColor = Var_Color_Mode_ReadOnly
            lblTotal.BackColor = Var_Color_Mode_ReadOnly
            lblAvans.BackColor = Var_Color_Mode_ReadOnly
            lblPP.BackColor = Var_Color_Mode_ReadOnly

            SET_GUI_TITLE_MAIN(lblTitle)
            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_TITLE_SMALL(lblTitle4)
            SET_GUI_LABEL_VALUE(lblZastitniKod, False)
            SET_GUI_LABEL_VALUE(lblJIR, False)
            SET_GUI_LABEL_VALUE(lblBL_FISK2_ID, False)
            SET_GUI_LABEL_VALUE(lblBL_FISK2_STATUS, False)
            panFISK.BackColor = Var_Color_PanelBackground
            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_LINK(lblUserFactured, False)
            SET_GUI_LABEL_LINK(lblContact, False)
            SET_GUI_LABEL_LINK(lblServisniNalog, False)
            SET_GUI_LABEL_LINK(lblSellerOrder, False)
            SET_GUI_LABEL_LINK(lblPonuda, False)
            SET_GUI_LABEL_VALUE(lblProfitniCentar, False)
            SET_GUI_LABEL_LINK(lblRezervacija, False)

            SET_GUI_LABEL_VALUE(lblPaymentType, False)
            SET_GUI_LABEL_VALUE(lblBROJ_RACUNA, False)
            SET_GUI_LABEL_VALUE(lblSkladiste, False)
            SET_GUI_LABEL_VALUE(lblBilSpec, False)


            ' Only modes 1 and 3 get an initial focus target. LoadClanskaIskaznica switches the
            ' form to mode 3.
            If m_mode = 1 Or m_mode = 3 Then
                If G_Postavke_LOCAL.FIN_FOCUS_ON_COMPANY_LIST Then
                    Me.ActiveControl = btnListComp
                    btnListComp.Focus()
                Else
                    ' BeginInvoke queues the call instead of running it inside Load, so entering
                    ' edit mode happens after the load handler has returned.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If
            End If
            If G_Postavke_LOCAL.FIN_MAXIMIZE_BILL_FORM Then
                Me.WindowState = FormWindowState.Maximized
            End If

            ' Without the Robno licence flag, both stock-document buttons are hidden.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                btnSkladisniDokumenti.Visible = False
                btnDostavljenoFacturirano.Visible = False
            End If


            'BUTTON PP
            btnPP.Visible = G_Postavke_LOCAL.USE_PP_OPTION
            btnPP2.Visible = G_Postavke_LOCAL.USE_PP_OPTION

            btnPrintPreviewEUR_ENG.Enabled = G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA
            ' The caption depends on the base currency code: "HRK" gives the EUR caption and any
            ' other code gives the ENG caption. Whether the button is enabled comes from
            ' FIN_HAVE_EUR_BILL_PONUDA alone.
            If G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                btnPrintPreviewEUR_ENG.Text = "Pregled dok. - EUR"
            Else
                btnPrintPreviewEUR_ENG.Text = "Pregled dok. - ENG"
            End If

            UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
            UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        Catch ex As Exception


        End Try
    End Sub
    ''' <summary>
    ''' Loads the fiscal configuration on first use, then picks the starting cell in the template
    ''' add row. Search index 1 with Show_SIFRA selects CODE. Index 2 with SHOW_BAR_KOD and an
    ''' ART_BAR_KOD column selects the barcode cell. Every other case selects NAZIV; for example,
    ''' index 2 on a grid without a barcode column falls back to NAZIV. Errors are ignored.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            grdStavke.Focus()
            If varConfig_FISKALIZACIJA Is Nothing Then
                Init_Config_Fiskalizacija()
            End If
            'KADA NEMA RECORDA   
            Dim bExistBarCode As Boolean
            ' Checking Exists first keeps Cells("ART_BAR_KOD") from being indexed when the grid
            ' has no such column.
            bExistBarCode = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA = True Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD = True And bExistBarCode = True Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If
            ' Edit mode is requested before the cell is activated. Both calls pass False for the
            ' shift and control modifiers.
            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
            grdStavke.PerformAction(UltraGridAction.ActivateCell, False, False)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets the tooltip texts and the A4 print caption. Any failure is reported through
    ''' SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try

            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(btnPP2, "Posebni porez na mot. vozila")
            ttInfo.SetToolTip(btnDiscount, "Popust na sve stavke")
            ttInfo.SetToolTip(btnEdit, "Izmjena računa (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje računa (F9 / F5)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje računa (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3)")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            btnPrint_A4.Text = "Ispis - A4"


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' AddArticle's Handles clause binds to this field. Events arrive only once an article list
    ''' instance is assigned to it.
    ''' </summary>
    Dim WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

    ''' <summary>
    ''' Runs when the article list raises ArticleChosed. dCount is the line quantity. Errors are
    ''' shown in a message.
    ''' </summary>
    Public Sub AddArticle(iID As Integer, dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            ' Ends any cell edit in progress before a new row is added.
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)

            Dim oArticle As FIN_Artical


            ' With the warehouse-stock option on, the article is built with the current wholesale
            ' warehouse ID as well as the article ID.
            If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                oArticle = New FIN_Artical(iID, G_VP_SKLADISTE.ID)
            Else
                oArticle = New FIN_Artical(iID)
            End If

            ' When adding is not fully allowed, it is switched to Yes just long enough for AddNew
            ' to work. Afterwards the grid is set to TemplateOnBottom, whatever value it had
            ' before.
            If grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.Yes Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
                Me.SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, oArticle, Nothing, dCount, False)
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom
            Else
                Me.SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, oArticle, Nothing, dCount, False)
            End If

            ' Marks the added row as user-modified and commits pending grid values to the data
            ' source before Recalculate_Bill runs.
            grdStavke.Rows.AddRowModifiedByUser = True
            Me.grdStavke.UpdateData()
            Recalculate_Bill()

            grdStavke.Focus()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new bill from a membership card. Controls are cleared, the mode is set to 3 and all
    ''' existing item rows are removed before any card data is applied.
    ''' </summary>
    Public Sub LoadClanskaIskaznica(oClanskIskaznica As MEM_MembershipCard)
        Try


            Me.ClearControls()
            Me.SetMode(3, Nothing)

            m_dtDataSource.Rows.Clear()


            dtDateDocument.Value = Now
            ' The due date is today plus FIN_BILL_VALUTA days; for example, a setting of 15 puts
            ' it 15 days after the document date.
            dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now


            ' Copies the card's contact ID, its own ID and its identification onto m_Bill.
            m_Bill.CONTACT_ID = oClanskIskaznica.CONTACT_ID
            m_Bill.MEM_ID = oClanskIskaznica.ID
            m_Bill.MEM_IDENTIFICATION = oClanskIskaznica.IDENTIFICATION

            lblContact.Text = oClanskIskaznica.ContactName

            ' Tax and total labels start at "0" until the added line updates them.
            lblPDV.Text = "0"
            lblTotal.Text = "0"

            Dim oTipClanarine As MEM_ClanarinaTip
            oTipClanarine = GetMembershipTypeByID_ID(oClanskIskaznica.TYPE_ID)

            ' A line is added only when the membership type points at an article ID greater than
            ' zero, and its quantity is always 1. Otherwise the bill has no lines.
            If oTipClanarine.ARTIKL_ID > 0 Then
                AddArticle(oTipClanarine.ARTIKL_ID, 1)
            End If

            ' Commits the grid again after the optional line. Any exception in this method is
            ' shown in a message.
            grdStavke.UpdateData()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class

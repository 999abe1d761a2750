' Switches the bill form between new, edit and read-only modes and keeps its totals display
' current. SetMode stores the mode and binds the grid to a view of m_dtDataSource that hides rows
' whose DELETED is set. For mode 3 it then builds a new FIN_Bill from defaults and the optional
' filter, while modes 1 and 2 only switch the GUI. Unless an exception occurs, it finishes with
' SetDataGridAppearence and Recalculate_Bill. Recalculate_Bill fills the shared total fields and
' summary labels, then calls SetNacinePlacanja.
Imports DRATATO
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set first thing in SetMode, because SetGUI_EditMode reads it to decide the document-date and
    ''' payment-type controls.
    ''' </summary>
    Dim m_mode As Integer

    ''' <summary>
    ''' Totals shared by Recalculate_Bill. dTotal, dPDV and dPN are zeroed at its start and dAvans
    ''' and dAvans_PDV just before the advance loop, so every call rebuilds them from scratch.
    ''' </summary>
    Dim dTotal As Double
    Dim dPDV As Double
    Dim dAvans As Double
    Dim dAvans_PDV As Double
    Dim dPN As Double


    ''' <summary>
    ''' Checks are ordered. A bill storned by another bill wins over one that is itself a storno,
    ''' and either wins over a fully paid bill. Any exception is swallowed and leaves the label as
    ''' it was.
    ''' </summary>
    Sub SetBillLabel()
        Try

            If m_Bill.BILLL_ID_STORNED_BY > 0 Then
                lbl_RACUN_INFO.Text = "STORNIRAN RAČUNOM BR. " & m_Bill.BILL_STORNED_BY_BROJ
                lbl_RACUN_INFO.Appearance.ForeColor = Color.Red
            ElseIf m_Bill.BILLL_ID_STORNED > 0 Then
                lbl_RACUN_INFO.Text = "STORNO RAČUNA BR. " & m_Bill.BILL_STORN_BILL_BROJ
                lbl_RACUN_INFO.Appearance.ForeColor = Color.Red
            ElseIf m_Bill.BILL_OTVORENO = 0 Then
                lbl_RACUN_INFO.Text = "PLAĆENO"
                lbl_RACUN_INFO.Appearance.ForeColor = Color.Green
            Else
                lbl_RACUN_INFO.Text = ""

            End If

        Catch ex As Exception

        End Try
    End Sub

    Public Sub SetMode(ByVal mode As Integer, Optional ByVal oFilter As BASE_FILTER = Nothing)
        m_mode = mode

        Try

            Load_Postavke_FINANCE(False)
            ' The data table is created only while the grid has no columns, so later calls keep
            ' the existing rows.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_dtDataSource = CreateAccount_DataSource()
            Dim dv2 As New DataView(m_dtDataSource)
            ' Rows marked DELETED stay in the table but are hidden from the grid.
            dv2.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dv2

            If mode = 3 Then
                LoadProductsValueList()

                ClearControls()
                ' Due date is today plus FIN_BILL_VALUTA days, e.g. 15 gives a date fifteen days
                ' ahead.
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                m_Bill = New FIN_Bill
                ' A version of 1 sends this bill through the tax-table branch of Recalculate_Bill,
                ' not the per-row branch.
                m_Bill.BL_VERSION = 1
                m_Bill.BILL_TYPE_ID = 1


                ' The filter's specification is used only when a filter is given and its
                ' BILL_SPECIFICATION_ID is non-zero; otherwise the default kind from G_Postavke_DB
                ' applies.
                If oFilter Is Nothing Then
                    m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                    m_Bill.BS_ISPIS = G_Postavke_DB.BILL_VRSTA_NAZIV
                ElseIf oFilter.BILL_SPECIFICATION_ID = 0 Then
                    m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                    m_Bill.BS_ISPIS = G_Postavke_DB.BILL_VRSTA_NAZIV
                Else
                    m_Bill.BS_ID = oFilter.BILL_SPECIFICATION_ID
                End If

                Try
                    ' Only a non-default specification is loaded. Its DEFAULT_DESCRIPTION goes on
                    ' a new line, and the trim stops an empty description from starting with a
                    ' blank line. A failed load is ignored.
                    If Not m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID Then
                        Dim oBILL_SPEC As New FIN_BillSpecification(m_Bill.BS_ID)
                        m_Bill.BS_ISPIS = oBILL_SPEC.ISPIS
                        txtDescription.Text = txtDescription.Text & vbNewLine & oBILL_SPEC.DEFAULT_DESCRIPTION
                        txtDescription.Text = txtDescription.Text.Trim
                    End If
                Catch ex As Exception
                End Try
                lblBilSpec.Text = m_Bill.BS_ISPIS


                m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                lblUserFactured.Text = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource
                End If

                lblTitle.Text = "Unos računa"
                m_dtDataSource.Rows.Clear()

                lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
                m_Bill.PAYMENT_TYPE = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
                m_Bill.PAYMENT_TYPE_ID = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID

                m_Bill.Fisk_fis_np = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF
                m_Bill.PAYMENT_TYPE_FISKAL_SIGN = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF


                If Not oFilter Is Nothing Then
                    m_Bill.CONTACT_ID = oFilter.ContactID
                    m_Bill.CONTACT_NAME = oFilter.ContactName
                    lblContact.Text = oFilter.ContactName

                    m_Bill.COMPANY_ID = oFilter.CompanyID
                    m_Bill.COMPANY_NAME = oFilter.CompanyName
                    lblCompany.Text = oFilter.CompanyName
                    SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)

                End If

                If G_Postavke_LOCAL.FIN_MT_ID_DEFAULT > 0 Then
                    m_Bill.PROFITNI_CENTAR_ID = G_Postavke_LOCAL.FIN_MT_ID_DEFAULT
                    lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_LOCAL.FIN_MT_ID_DEFAULT)
                End If

                ' Each new bill gets a fresh GUID in Fisk_uuid.
                m_Bill.Fisk_uuid = Guid.NewGuid.ToString

                SetGUI_EditMode()

            ElseIf mode = 1 Then
                LoadProductsValueList()
                SetGUI_EditMode()

            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()

            End If

            SetDataGridAppearence()

            Recalculate_Bill()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Sub SetGUI_ReadOnlyMode()
        Dim al As Boolean
        CancelToolStripMenuItem.Enabled = False

        ' Narrows the split container to leave room for pan4 plus a 5-pixel gap; edit mode gives
        ' it the full panel again.
        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True



        al = False
        SET_GUI_TEXTBOX(txtDescription, al, False, False)
        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, al, False, False)
        btnListPoslovnice.Visible = al
        SET_GUI_TEXTBOX(txtGLN, al, False, False)
        SET_GUI_TEXTBOX(txtUGOVOR, al, False, False)
        SET_GUI_TEXTBOX(txtPROJEKT, al, False, False)
        SET_GUI_TEXTBOX(txtOtpremnica, al, False, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, al)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, al)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, al)


        SET_GUI_TEXTBOX(txtParagon, al, False, False)

        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListUsers.Visible = False
        btnListPaymentType.Visible = False
        btnBilSpec.Visible = False
        btnListSO.Visible = False
        btnSNList.Visible = False
        btnListProfitniCentri.Visible = False
        btnAvansList.Visible = False

        ' With the picker buttons hidden, the labels take the full width of lblBROJ_RACUNA or
        ' lblRezervacija.
        lblBilSpec.Width = lblBROJ_RACUNA.Width
        lblPaymentType.Width = lblBROJ_RACUNA.Width

        lblUserFactured.Width = lblBROJ_RACUNA.Width
        lblCompany.Width = lblBROJ_RACUNA.Width
        lblContact.Width = lblBROJ_RACUNA.Width

        lblServisniNalog.Width = lblRezervacija.Width
        lblSellerOrder.Width = lblRezervacija.Width
        lblProfitniCentar.Width = lblRezervacija.Width

        SET_GUI_COMBO(cmbPoslProc, al, False)
    End Sub
    Sub SetGUI_EditMode()
        Dim al As Boolean

        ' Ends editing of any active grid cell before the controls change state.
        grdStavke.PerformAction(UltraGridAction.DeactivateCell)

        CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        al = True
        SET_GUI_TEXTBOX(txtDescription, al, False, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, al)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, al)

        If m_mode = 3 Then
            ' The document date is editable on a new bill only when fiscalisation is off and the
            ' local setting allows it.
            If Not G_Postavke_DB.FIN_FISKAL_ACTIVE And G_Postavke_LOCAL.FIN_ALLOW_DATE_DOCUMENT_EDIT Then
                SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            Else
                SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            End If

            btnListPaymentType.Visible = True
            ' Leaves room for a picker button. The width of btnListComp plus 5 is used as the gap
            ' for every label that has a button beside it.
            lblPaymentType.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
            btnAvansList.Visible = True
        Else
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            btnListPaymentType.Visible = False
            lblPaymentType.Width = lblBROJ_RACUNA.Width
            btnAvansList.Visible = False
        End If

        btnListComp.Visible = True
        btnListContacts.Visible = True

        btnBilSpec.Visible = True
        btnListSO.Visible = True
        btnSNList.Visible = True
        btnListProfitniCentri.Visible = True

        lblBilSpec.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblCompany.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblContact.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5

        lblServisniNalog.Width = lblRezervacija.Width - btnListComp.Width - 5
        lblSellerOrder.Width = lblRezervacija.Width - btnListComp.Width - 5
        lblProfitniCentar.Width = lblRezervacija.Width - btnListComp.Width - 5

        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, al, False, False)
        btnListPoslovnice.Visible = al
        SET_GUI_TEXTBOX(txtGLN, al, False, False)
        SET_GUI_TEXTBOX(txtUGOVOR, al, False, False)
        SET_GUI_TEXTBOX(txtPROJEKT, al, False, False)
        SET_GUI_TEXTBOX(txtOtpremnica, al, False, False)


        ' Runs after btnListComp was made visible above, so for these fiscal bills the company
        ' picker is hidden again and the user, company and paragon fields stay fixed.
        If m_Bill.IS_FISKAL1() Or m_Bill.IS_FISKAL2_ERN() Then
            btnListUsers.Visible = False
            lblUserFactured.Width = lblBROJ_RACUNA.Width

            btnListComp.Visible = False
            lblCompany.Width = lblBROJ_RACUNA.Width

            SET_GUI_TEXTBOX(txtParagon, False, False, False)
        Else
            btnListUsers.Visible = True
            lblUserFactured.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5

            btnListComp.Visible = True
            lblCompany.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5

            SET_GUI_TEXTBOX(txtParagon, True, False, False)
        End If

        ' This runs after the mode-specific date setting above; for FISKAL1 bills it locks the
        ' document date whatever the mode, and on a new bill the setting above stays.
        If m_Bill.IS_FISKAL1() Then
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        ElseIf m_mode <> 3 Then
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
        End If

        SET_GUI_COMBO(cmbPoslProc, al, False)

    End Sub

    Sub Recalculate_Bill()
        Try
            ' Commits pending grid edits to m_dtDataSource so the sums below see the latest
            ' values.
            grdStavke.UpdateData()

            lblTotal.Focus()

            dTotal = 0
            dPDV = 0
            dPN = 0

            Dim i As Integer
            ' Version 0 sums the rows directly, skipping DELETED ones. A row with TOTAL 80 and PDV
            ' 25 adds 80 to dTotal and 80*25/100 = 20 to dPDV. dPN gains ART_PN times QUANTITY.
            If m_Bill.BL_VERSION = 0 Then
                For i = 0 To m_dtDataSource.Rows.Count - 1
                    If Not GetValue(m_dtDataSource.Rows(i), "DELETED") Then
                        dTotal = dTotal + GetValue(m_dtDataSource.Rows(i), "TOTAL")
                        dPDV = dPDV + (GetValue(m_dtDataSource.Rows(i), "TOTAL") * GetValue(m_dtDataSource.Rows(i), "PDV") / 100)
                        dPN = dPN + (GetValue(m_dtDataSource.Rows(i), "ART_PN") * GetValue(m_dtDataSource.Rows(i), "QUANTITY"))
                    End If
                Next
            Else

                ' Other versions hand the whole table to m_Bill, run
                ' RekapitulacijaPoreza_EDIT_MODE, and then read PN_IZNOS and PDV_DTable from it.
                m_Bill.dtImput = m_dtDataSource

                m_Bill.RekapitulacijaPoreza_EDIT_MODE(False)
                dPN = m_Bill.PN_IZNOS

                For i = 0 To m_Bill.PDV_DTable.Rows.Count - 1
                    ' Each PDV_iznos is rounded to 2 decimals before it is added, and the sum is
                    ' rounded again below.
                    dPDV = dPDV + RoundDecimal(CDbl(GetValue(m_Bill.PDV_DTable.Rows(i), "PDV_iznos")), 2)
                    dTotal = dTotal + GetValue(m_Bill.PDV_DTable.Rows(i), "PDV_osnovica")
                Next

            End If

            dAvans = 0
            dAvans_PDV = 0
            If Not m_Bill.dtAVANSI Is Nothing Then
                For i = 0 To m_Bill.dtAVANSI.Rows.Count - 1
                    dAvans = dAvans + GetValue(m_Bill.dtAVANSI.Rows(i), "BAV_PRICE")
                    dAvans_PDV = dAvans_PDV + GetValue(m_Bill.dtAVANSI.Rows(i), "BAV_PDV")
                Next
            End If


            dPDV = RoundDecimal(dPDV, 2)
            dTotal = RoundDecimal(dTotal, 2)

            ' Example: dTotal 100, dAvans 20, dPDV 25, PP_IZNOS 0 and dPN 0.50 give 105.50.
            lblTotal.Text = DoubleToString(dTotal - dAvans + dPDV + m_Bill.PP_IZNOS + dPN)
            lblPDV.Text = DoubleToString(dPDV)
            lblNetto.Text = DoubleToString(dTotal)

            ' The PP, advance and PN panels are shown only when their amount is non-zero.
            If Not m_Bill.PP_IZNOS = 0 Then
                lblPP.Text = DoubleToString(m_Bill.PP_IZNOS)
                panPP.Visible = True
            Else
                panPP.Visible = False
            End If

            If Not dAvans = 0 Then
                lblAvans.Text = DoubleToString(dAvans)
                panAvans.Visible = True
            Else
                ' With no advance total, dtAVANSI is replaced by an empty table, so later calls
                ' skip the advance rows.
                m_Bill.dtAVANSI = New DataTable
                panAvans.Visible = False
            End If

            If Not dPN = 0 Then
                lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If

            SetNacinePlacanja()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

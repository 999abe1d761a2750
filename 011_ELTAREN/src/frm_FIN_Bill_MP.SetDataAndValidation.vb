' Sets up, checks and saves a retail bill held in the form's m_Bill, with its items in the grid
' grdStavke bound to m_dtDataSource. SetMode runs first: it rebinds the grid and, in mode 3 (add),
' builds a new m_Bill from the fiscalization config, local settings and the logged user. The other
' methods dereference m_Bill, so it must already exist when they run. ValidateFields checks header
' fields and item rows and stops at the first failure. SetData then copies totals and control
' values into m_Bill, reading the fields dTotal, dPDV, dPNP, dPN, dAvans and dAvans_PDV, which it
' does not set itself.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports IzracunKamata
Imports System.Data.SqlClient

Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

#Region "Save data"
    ''' <summary>
    ''' Returns True unless a check fails, the user cancels, or an exception is caught. In add mode
    ''' an authentication failure sets the result to False but does not return, so the steps after
    ''' it still fill m_Bill.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True

        Try

            Dim bDELETED As Boolean
            Dim iArtikalID As Integer


            ' Only in add mode does the method assign users, stamp dates, fill the warehouse and
            ' fiscal device fields, and check for the special tax.
            If m_mode = 3 Then
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then

                    Try
                        ' Asks the user for their code in a text dialog. Cancelling this dialog
                        ' only sets the result to False.
                        Dim frm_HELP_EditTxt_ORIG As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If frm_HELP_EditTxt_ORIG.ShowDialog() = Windows.Forms.DialogResult.OK Then

                            Dim [Get] As New DRATATO.frm_BASE_DB_Get()
                            ' The code is trimmed and passed to a lookup dialog. When isOK is set,
                            ' ResObj holds the user object that is checked below.
                            [Get].SetAction(123, frm_HELP_EditTxt_ORIG.CHOSED_VALUE.Trim())
                            [Get].ShowDialog()

                            If [Get].isOK Then
                                Dim USR As Object = [Get].ResObj
                                ' USR is declared as Object, so these members are resolved at run
                                ' time. The checks run in order (can log in, is active, may
                                ' administer bills), and only the first failing one shows its
                                ' message.
                                If USR.CanUserLogin Then
                                    If USR.USR_IS_ACTIVE Then
                                        If USR.USR_CAN_ADMINISTRATE_BILLS Then

                                            ' The authenticated user becomes both the factured and
                                            ' the created user, replacing whatever was set before.
                                            m_Bill.USR_ID_FACTURED = USR.ID
                                            m_Bill.USR_ID_CREATED = USR.ID

                                        Else
                                            MessageBox.Show("Korisnik nema pravo administracije računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            SetData = False
                                        End If
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        SetData = False
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show([Get].m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                SetData = False
                            End If
                            [Get].Dispose()

                        Else
                            SetData = False
                        End If
                        frm_HELP_EditTxt_ORIG.Dispose()

                    Catch ex As Exception
                        SetData = False
                    End Try

                Else
                    ' Without authentication, the logged user is filled in only when no factured
                    ' user is set, so a user chosen earlier is kept.
                    If m_Bill.USR_ID_FACTURED = 0 Then
                        m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                        m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
                    End If
                End If

                m_Bill.DATE_CREATED = Now
                m_Bill.DATE_DOCUMENT = dtDateDocument.Value

                ' A warehouse of 0 falls back to the retail warehouse from the fiscalization
                ' config.
                If m_Bill.SKLADISTE_ID = 0 Then
                    m_Bill.SKLADISTE_ID = varConfig_FISKALIZACIJA.SKLADISTE_MP_ID
                End If

                m_Bill.Fisk_ozn_pos_pros = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                m_Bill.Fisk_ozn_nap_uredaja = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                m_Bill.Fisk_ozn_pos_pros_ID = G_POSLOVNI_PROSTOR_MP.ID
                m_Bill.Fisk_ozn_nap_uredaja_ID = G_NAPLATNI_UREDJAJ_MP.ID

                ' These reset the late-delivery flag and send time, so each close starts with no
                ' prior fiscal send.
                m_Bill.Fisk_naknadna_dostava = False
                m_Bill.Fisk_fis_vrijeme_slanja = Nothing
                Dim iI As Integer
                For iI = 0 To Me.grdStavke.Rows.Count - 1
                    bDELETED = CBool(GetValue(Me.grdStavke.Rows(iI), "DELETED"))
                    iArtikalID = CInt(GetValue(Me.grdStavke.Rows(iI), "ARTIKAL_ID"))

                    ' VB's And does not short-circuit, so every operand is evaluated. The question
                    ' appears for each live item row with an article ID above 0 flagged HAVE_PP
                    ' while the bill's PP amount is 0. Yes opens special tax entry and aborts; No
                    ' moves on, so the question can repeat on later rows.
                    If GetValue(Me.grdStavke.Rows(iI), "HAVE_PP") And m_Bill.PP_IZNOS = 0 And Not bDELETED And iArtikalID > 0 Then
                        If MessageBox.Show("Postiji artikli na koje bi trebalo obračunati posebni porez." & Chr(13) & Chr(10) & "Želite li prekinuti opciju zaključivanja računa i unjeti posebni porez na motorna vozila?", "Uplit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            SetData = False
                            btnPP_Click(Nothing, Nothing)
                            Return False
                        End If
                    End If

                Next
            End If


            ' The advance is removed from VAT and from the net price. Example: dTotal 125, dPDV
            ' 25, dPNP, dPN and PP 0, dAvans 50, dAvans_PDV 10 gives PDV 15 and PRICE
            ' 125−25−(50−10) = 60. Fisk_total is then 75, which equals 60 + 15.
            m_Bill.PNP = dPNP
            m_Bill.PDV = dPDV - dAvans_PDV
            m_Bill.PRICE = dTotal - dPDV - dPNP - dPN - m_Bill.PP_IZNOS - (dAvans - dAvans_PDV)

            'popodaci za fiskalizaciju  MP
            m_Bill.Fisk_total = Math.Round(dTotal - dAvans, 2)

            m_Bill.PN_IZNOS = dPN

            ' For documents on or after G_DATE_FISKAL2, with a company and fiscal payment sign
            ' "T", an empty business process takes the local default. The process value is then
            ' copied to the bill in every case.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                If cmbPoslProc.Value = "" Then cmbPoslProc.Value = G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES
            End If
            m_Bill.BL_FISK2_PROCES = cmbPoslProc.Value


            ' With multi-payment, the split dialog opens only when the three partial totals,
            ' rounded to 2 decimals, differ from Fisk_total. Any result other than OK aborts the
            ' save.
            If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then

                If Math.Round(m_Bill.BL_TOTAL1 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL3, 2) <> m_Bill.Fisk_total Then

                    Using FDOC As New frm_FIN_PaymentTypeMulty(m_Bill)

                        FDOC.LoadData(m_Bill, 1)

                        If FDOC.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                            Return False
                        End If
                    End Using

                End If

            Else
                ' For a single payment, the whole fiscal total goes into the first slot and the
                ' other two slots are cleared.
                m_Bill.BL_TOTAL1 = m_Bill.Fisk_total
                m_Bill.BL_NP1_ID = m_Bill.PAYMENT_TYPE_ID

                m_Bill.BL_TOTAL2 = 0
                m_Bill.BL_NP2_ID = 0

                m_Bill.BL_TOTAL3 = 0
                m_Bill.BL_NP3_ID = 0

            End If
            ' These copies run in every mode, so edits made outside add mode also reach m_Bill,
            ' including DATE_DOCUMENT.
            m_Bill.dtImput = m_dtDataSource
            m_Bill.DATE_VALUTA = dtDateValuta.Value
            m_Bill.DATE_DELIVERED = dtDateDelivered.Value
            m_Bill.DATE_DOCUMENT = dtDateDocument.Value
            m_Bill.DESCRIPTION = txtDescription.Text
            m_Bill.Fisk_fis_paragon_broj = txtParagon.Text
            m_Bill.BL_PARTNER_NARUDZBA_BR = txtPartnerNarudzbaBroj.Text
            m_Bill.BL_GLN = txtGLN.Text
            m_Bill.BL_UGOVOR = txtUGOVOR.Text
            m_Bill.BL_PROJEKT = txtPROJEKT.Text
            m_Bill.BL_OTPREMNICA = txtOtpremnica.Text
            ' For margin-scheme bills, the default text is appended only if it is not already
            ' present, so repeated saves do not duplicate it. If DESCRIPTION was "", Trim removes
            ' the leading newline.
            If m_Bill.BL_IS_PP_MARZA Then
                If m_Bill.DESCRIPTION Is Nothing Then
                    m_Bill.DESCRIPTION = G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                Else
                    If m_Bill.DESCRIPTION.IndexOf(G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC) = -1 Then
                        m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & vbNewLine & G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                        m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                    End If
                End If
            End If

            ' When SetExeptionsDescriptions returns True, the text box is refreshed to show the
            ' description it changed.
            If m_Bill.SetExeptionsDescriptions() Then
                txtDescription.Text = m_Bill.DESCRIPTION
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            SetData = False
        End Try

    End Function
#End Region

#Region "Validate data"
    ''' <summary>
    ''' The ElseIf chain stops at the first failing header check, focuses the matching control and
    ''' fills sError. The item rows are checked only when every header check passes.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            ValidateFields = True
            Dim sError As String = ""

            ' A locked document leaves sError empty, so this method shows no message of its own
            ' for that case.
            If IsDodumentLocked(m_Bill, False) Then
                dtDateDocument.Focus()
                ValidateFields = False
            ElseIf Me.grdStavke.Rows.Count = 0 Then
                sError = "Račun treba imati barem jednu stavku!"
                Me.grdStavke.Focus()
                ValidateFields = False

            ElseIf m_Bill.USR_ID_FACTURED = 0 And Not varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                sError = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                ValidateFields = False
            ElseIf m_Bill.PAYMENT_TYPE_ID = 0 Then
                sError = "Odaberite način plaćanja"
                btnListPaymentType.Focus()
                ValidateFields = False
            ElseIf m_Bill.SKLADISTE_ID = 0 Then
                sError = "Odaberite skladište!"
                btnListaSkladista.Focus()
                ValidateFields = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                sError = "Unesite datum računa!"
                dtDateDocument.Focus()
                ValidateFields = False
            ElseIf Check_DBNULL(dtDateValuta.Value) Is Nothing Then
                sError = "Unesite datum valute računa!"
                dtDateValuta.Focus()
                ValidateFields = False
            ElseIf DateToMinHour(dtDateValuta.Value) < DateToMinHour(dtDateDocument.Value) Then
                sError = "Datum valute ne može biti manji od datuma računa!"
                dtDateValuta.Focus()
                ValidateFields = False
            ElseIf DateToMinHour(dtDateDelivered.Value) > DateToMinHour(dtDateDocument.Value) Then
                sError = "Datum isporuke ne može biti veći od datuma računa!"
                dtDateDelivered.Focus()
                ValidateFields = False
            ElseIf Not G_Postavke_DB.FIN_IS_IN_PDV And m_Bill.PDV <> 0 Then
                sError = "Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!"
                ValidateFields = False
                txtDescription.Focus()
            Else
                ' Deleted rows and the grid's add row are skipped. Each remaining row needs a
                ' non-blank description of at most 1000 characters and, when the setting is on, a
                ' barcode unless it is a service. The loop stops at the first bad row.
                Dim i As Integer
                For i = 0 To Me.grdStavke.Rows.Count - 1
                    If Not GetValue(Me.grdStavke.Rows(i), "DELETED") And Not Me.grdStavke.Rows(i).IsAddRow Then
                        If Me.grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                            sError = "Opis stavke prešao maksimalni broj karaktera!"
                            ' The actual length is appended to the message; for example, a
                            ' 1200-character description shows "1200 / 1000".
                            sError &= Chr(13) & Chr(10) & Me.grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                            Me.grdStavke.Rows(i).Cells("OPIS").Selected = True
                            ValidateFields = False
                            Exit For
                        ElseIf Me.grdStavke.Rows(i).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                            sError = "Obavezan upis polja polja 'Opis'!"
                            Me.grdStavke.Rows(i).Cells("OPIS").Selected = True
                            ValidateFields = False
                            Exit For
                        ElseIf G_Postavke_DB.FIN_CHECK_BARCODE_ON_BILL_INSERT Then 'provjera bar koda
                            If Me.grdStavke.Rows(i).Cells("ART_BAR_KOD").Value.ToString.Trim() = "" And Not Me.grdStavke.Rows(i).Cells("IS_USLUGA").Value Then
                                sError = "Nije upisan bar kod za artikal!"
                                Me.grdStavke.Rows(i).Selected = True
                                Me.grdStavke.Focus()
                                ValidateFields = False
                                Exit For
                            End If
                        End If

                    End If
                Next
            End If

            ' The company data check runs even after an earlier failure. It shows its own message
            ' and opens the company detail, separately from sError.
            If m_Bill.COMPANY_ID > 0 Then

                Dim sErr As String = ""
                Dim oCompany As New BASE_Company(m_Bill.COMPANY_ID, "")

                If G_Postavke_DB.FIN_BILL_COMPANY_CHECK Then
                    If Not CheckCompanyData(sErr, oCompany) Then
                        MessageBox.Show(sErr, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowCompanyDetail(m_Bill.COMPANY_ID)
                        ValidateFields = False
                    End If
                End If

            End If

            ' The general message appears only when sError is set. The method then processes
            ' pending events, focuses the form and sends an Enter key.
            If Not ValidateFields And sError <> "" Then
                MessageBox.Show(sError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If lblCompany.Focused Then
                    lblCompany_Click(Nothing, Nothing)
                End If

                Application.DoEvents()
                Me.Focus()
                SendKeys.Send("{ENTER}")

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ValidateFields = False
        End Try
    End Function
#End Region

#Region "Set controls"
    ''' <summary>
    ''' Resets only the visible controls and leaves m_Bill untouched. Both dates become now and the
    ''' due date is cleared.
    ''' </summary>
    Public Sub ClearControls()
        Me.txtDescription.Text = ""
        lblBROJ_RACUNA.Text = ""
        lblPDV.Text = "0"
        lblTotal.Text = "0"
        lblCompany.Text = ""
        lblContact.Text = ""
        lblPaymentType.Text = ""
        dtDateDocument.Value = Now()
        dtDateDelivered.Value = Now()
        dtDateValuta.Value = Nothing
        lbl_RACUN_INFO.Text = ""
    End Sub

    ''' <summary>
    ''' Any exception is ignored. If reading the warehouse name fails, the ID is still set and the
    ''' label keeps its old text.
    ''' </summary>
    Public Sub SetSkladiste()
        Try
            m_Bill.SKLADISTE_ID = varConfig_FISKALIZACIJA.SKLADISTE_MP_ID
            lblSkladiste.Text = G_MP_SKLADISTE.NAZIV
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mode 3 creates a new bill, mode 1 edits and mode 2 is read-only. Any other value only
    ''' rebinds, styles and recalculates.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer, Optional ByVal oFilter As BASE_FILTER = Nothing)
        m_mode = mode
        Try

            'Funkcija pozvana prije ladanja postavki i parametara dokumenata.
            Load_Postavke_FINANCE(False)

            ' A grid without columns means no data source exists yet, so the table is created.
            ' Later calls reuse m_dtDataSource.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If

            ' The view hides rows flagged DELETED; they stay in the table. Setting DataSource to
            ' Nothing first forces the grid to rebind to the new view.
            Dim oDataView As DataView = New DataView(m_dtDataSource)
            oDataView.RowFilter = "DELETED=FALSE"

            grdStavke.DataSource = Nothing
            grdStavke.DataSource = oDataView
            If mode = 3 Then ' Add
                LoadProductsValueList()

                ClearControls()

                ' The due date is now plus the configured number of days; for example, a setting
                ' of 15 gives a date 15 days ahead.
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)

                ' The new bill starts with the configured document kind, bill type 7 and version
                ' 1.
                m_Bill = New FIN_Bill
                m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                m_Bill.BILL_TYPE_ID = 7
                m_Bill.BL_VERSION = 1

                'Nije više default skladište, odabire se ovisno o uređaju MP_SKLADISTE_ID1
                SetSkladiste()

                m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID

                m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID

                lblUserFactured.Text = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

                'nacin placanja
                lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
                m_Bill.PAYMENT_TYPE = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
                m_Bill.PAYMENT_TYPE_ID = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID
                m_Bill.Fisk_fis_np = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF
                's obzirom da se ovaj dio odnosi na Maloprodaju, uključuje fiskalizaciju, preuzimamo šifarnik fiskalizacije
                m_Bill.PAYMENT_TYPE_FISKAL_SIGN = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF


                'MT
                If G_Postavke_LOCAL.FIN_MT_ID_DEFAULT > 0 Then
                    ' The default profit centre is applied only when its configured ID is above 0.
                    m_Bill.PROFITNI_CENTAR_ID = G_Postavke_LOCAL.FIN_MT_ID_DEFAULT
                    lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_LOCAL.FIN_MT_ID_DEFAULT)
                End If


                'MT
                If G_Postavke_LOCAL.FIN_MT_ID_DEFAULT > 0 Then
                    m_Bill.PROFITNI_CENTAR_ID = G_Postavke_LOCAL.FIN_MT_ID_DEFAULT
                    lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_LOCAL.FIN_MT_ID_DEFAULT)
                End If

                ' If the table is still missing here, it is created and bound directly rather than
                ' through the filtered view.
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource
                End If


                ' A filter prefills the contact and company on both the bill and the labels.
                If Not oFilter Is Nothing Then
                    m_Bill.CONTACT_ID = oFilter.ContactID
                    m_Bill.CONTACT_NAME = oFilter.ContactName
                    lblContact.Text = oFilter.ContactName

                    m_Bill.COMPANY_ID = oFilter.CompanyID
                    m_Bill.COMPANY_NAME = oFilter.CompanyName
                    lblCompany.Text = oFilter.CompanyName
                End If
                ' Each new bill gets a fresh GUID as its fiscal identifier.
                m_Bill.Fisk_uuid = System.Guid.NewGuid().ToString()

                lblTitle.Text = "Unos računa"

                ' Clears the rows so items from a previously shown bill do not carry over into the
                ' new one.
                m_dtDataSource.Rows.Clear()

                SetGUI_EditMode()


            ElseIf mode = 1 Then ' Edit
                LoadProductsValueList()
                SetGUI_EditMode()

            ElseIf mode = 2 Then ' ReadOnly
                SetGUI_ReadOnlyMode()
            End If
            ' Grid appearance and recalculation run for every mode, so the total labels reflect
            ' the current rows.
            SetDataGridAppearence()

            Recalculate_Bill()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class

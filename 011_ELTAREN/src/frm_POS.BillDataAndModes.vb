' Validates and completes the bill before it is closed, switches the form between its modes, and
' recalculates totals from the item grid. Recalculate_Bill picks a calculation by BILL_TYPE_ID.
' Recalculate_Bill_MP sums the rows of grdStavke into the shared fields dTotal, dPDV, dPNP, dPN
' and dPopust, and fills the labels from them. It then calls CheckBillType, which may change the
' type and start Recalculate_Bill again. SetData does not compute totals: it copies those shared
' fields into m_Bill, so a recalculation must come before it.
Imports DRATATO

Partial Public Class frm_POS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when every check passes. A failing check sets bRet to False and usually
    ''' shows a message, but the later checks still run, so m_Bill is partly filled even on failure.
    ''' Any exception that is not caught inside is handled by the outer Catch, which returns False.
    ''' </summary>
    Public Function SetData() As Boolean
        Dim bRet As Boolean = True
        Try

            ' With authentication on close, the creator and invoicer come from a user code typed
            ' into a dialog rather than from the session. That user is applied only if it can log
            ' in, is active and may administer bills.
            If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True Then

                Try
                    Using frmHelp As DRATATO.frm_HELP_EditTxt_ORIG = New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                    If frmHelp.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim sKorisnik As String = frmHelp.CHOSED_VALUE.Trim
                        Using frmDBNew As DRATATO.frm_BASE_DB_Get = New DRATATO.frm_BASE_DB_Get()
                        ' Looks up the typed code; the found user comes back in ResObj only when
                        ' isOK is set.
                        frmDBNew.SetAction(123, sKorisnik)
                        frmDBNew.ShowDialog()
                        If frmDBNew.isOK Then
                            m_User = frmDBNew.ResObj
                            If m_User.CanUserLogin Then
                                If m_User.USR_IS_ACTIVE Then
                                    If m_User.USR_CAN_ADMINISTRATE_BILLS Then
                                        m_Bill.USR_ID_FACTURED = m_User.ID
                                        m_Bill.USR_ID_CREATED = m_User.ID
                                    Else
                                        MessageBox.Show("Korisnik nema pravo administracije računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        bRet = False
                                    End If
                                Else
                                    MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    bRet = False
                                End If
                            Else
                                MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                bRet = False
                            End If
                        Else
                            MessageBox.Show(frmDBNew.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            bRet = False
                        End If
                        End Using
                    Else
                        ' Cancelling the code dialog counts as a failed close.
                        bRet = False
                    End If
                    End Using
                Catch ex As Exception
                    bRet = False
                End Try


            Else
                m_User = G_Korisnik_Logged
                m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
            End If



            ' Each date reads the clock separately at this point.
            m_Bill.DATE_CREATED = Now
            m_Bill.DATE_DOCUMENT = Now
            m_Bill.DATE_VALUTA = Now
            m_Bill.DATE_DELIVERED = Now
            m_Bill.dtImput = m_dtDataSource

            m_Bill.PDV = dPDV
            m_Bill.PNP = dPNP
            ' Net price is the gross total minus all taxes and fees. For example, total 125 with
            ' PDV 25 and the rest 0 gives 100. dTotal already contains PP_IZNOS from
            ' Recalculate_Bill_MP, so it is removed here as well.
            m_Bill.PRICE = dTotal - dPDV - dPNP - dPN - m_Bill.PP_IZNOS
            m_Bill.Fisk_total = RoundDecimal(dTotal, 2)
            m_Bill.PN_IZNOS = dPN



            ' The process code is set only when all three conditions hold; otherwise
            ' BL_FISK2_PROCES keeps whatever it had.
            If (m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2) And
               (m_Bill.COMPANY_ID > 0) And
               (m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T") Then
                m_Bill.BL_FISK2_PROCES = G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES
            End If

            'checkiranje maloprodajnog skadišta
            If (varConfig_FISKALIZACIJA.SKLADISTE_MP_ID = 0) Then
                MessageBox.Show("Nije postavljeno maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                bRet = False
            End If
            ' Assigned even when it is 0 and the check above has failed.
            m_Bill.SKLADISTE_ID = varConfig_FISKALIZACIJA.SKLADISTE_MP_ID

            'checkiranje posebnog poreza
            Dim bNeedPP As Boolean
            Dim lART_ID As Integer
            ' Rows flagged DELETED or without an article ID are skipped. The first blocking
            ' problem ends the loop, so later rows are not checked.
            For i As Integer = 0 To grdStavke.Rows.Count - 1
                ' Despite its name, bNeedPP holds the row's DELETED flag.
                bNeedPP = GetValue(grdStavke.Rows(i), "DELETED")
                lART_ID = GetValue(grdStavke.Rows(i), "ARTIKAL_ID")

                If (bNeedPP = False And lART_ID > 0) Then
                    ' The prompt appears only while no special tax amount is entered. Answering No
                    ' lets validation of this row continue.
                    If (GetValue(grdStavke.Rows(i), "HAVE_PP") And
                        m_Bill.PP_IZNOS = 0) Then
                        If MessageBox.Show("Postiji artikli na koje bi trebalo obračunati posebni porez." + vbNewLine +
                                       "Želite li prekinuti opciju zaključivanja računa i unjeti posebni porez na motorna vozila?", "Uplit",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            bRet = False
                            ' Answering Yes opens special tax entry through the button handler and
                            ' abandons the close.
                            btnPP_Click(Nothing, Nothing)
                            Exit For
                        End If

                    End If

                    ' A blank description blocks the close and selects the offending cell.
                    If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                        MessageBox.Show("Obavezan upis polja polja 'Opis'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        grdStavke.Rows(i).Cells("OPIS").Selected = True
                        bRet = False
                        Exit For
                    End If

                    ' The barcode requirement applies only when the database setting enables it.
                    If G_Postavke_DB.FIN_CHECK_BARCODE_ON_BILL_INSERT = True Then
                        If grdStavke.Rows(i).Cells("ART_BAR_KOD").Value.ToString.Trim = "" Then
                            MessageBox.Show("Nije upisan bar kod za artikal!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            grdStavke.Rows(i).Selected = True
                            grdStavke.Focus()
                            bRet = False
                            Exit For
                        End If
                    End If
                End If
            Next i

            'FILL IN SPECIAL DESCRIPTION FOR PP_MARZA

            If m_Bill.BL_IS_PP_MARZA Then
                ' The default margin-scheme text is added at most once. The IndexOf test stops
                ' repeated SetData calls from appending it again.
                If m_Bill.DESCRIPTION Is Nothing Then
                    m_Bill.DESCRIPTION = G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                Else
                    If m_Bill.DESCRIPTION.IndexOf(G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC) = -1 Then
                        m_Bill.DESCRIPTION += vbNewLine + G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                        m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim()
                    End If
                End If

            End If


            If (m_Bill.SetExeptionsDescriptions = True) Then

            End If

            ' Company data is checked only for bills with a company and when the setting is on. A
            ' failure opens the company's details for correction.
            If (m_Bill.COMPANY_ID > 0) Then
                Dim sEror As String = ""
                Dim cmp As New BASE_Company(m_Bill.COMPANY_ID, "")
                If G_Postavke_DB.FIN_BILL_COMPANY_CHECK = True Then


                    If CheckCompanyData(sEror, cmp) = False Then
                        MessageBox.Show(sEror, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowCompanyDetail(m_Bill.COMPANY_ID)
                        bRet = False
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            bRet = False
        End Try
        Return bRet

    End Function

    Public Sub ClearControls()
        lblPDV.Text = "0"
        lblTotal.Text = "0"

    End Sub

    ''' <summary>
    ''' Mode 3 starts a new bill, 1 switches to editing and 2 to read-only; other values change no
    ''' GUI state. Every mode then reapplies the grid appearance and recalculates.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)

        m_mode = mode

        Try

            If (mode = 3) Then
                LoadProductsValueList()
                ClearControls()
                m_Bill = New FIN_Bill
                m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                ' A new bill starts as type 7; CheckBillType may change this during the
                ' recalculation at the end of SetMode.
                m_Bill.BILL_TYPE_ID = 7

                ' The table and its view, which hides rows flagged DELETED, are created only once.
                ' Later calls reuse them and just clear the rows.
                If m_dtDataSource Is Nothing Then

                    m_dtDataSource = CreateAccount_DataSource()
                    Dim dv As New DataView(m_dtDataSource)
                    dv.RowFilter = "DELETED=FALSE"
                    grdStavke.DataSource = dv
                End If

                m_dtDataSource.Rows.Clear()
                SetGUI_EditMode()
            ElseIf (mode = 1) Then
                SetGUI_EditMode()
            ElseIf (mode = 2) Then
                LoadProductsValueList()
                SetGUI_ReadOnlyMode()

            End If
            SetDataGridAppearence()
            Recalculate_Bill()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub SetGUI_ReadOnlyMode()


    End Sub

    Public Sub SetGUI_EditMode()


        ' Adds an empty row ready for the next item.
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AddNewRow)


        CancelToolStripMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' Swaps type 7 and 11 according to the company, the margin flag and FIN_NO_VP_IN_MP. Any other
    ''' type, such as 8, is left alone. It recalculates only when it actually changes the type,
    ''' which keeps the back-and-forth call with Recalculate_Bill_MP finite.
    ''' </summary>
    Public Sub CheckBillType()


        Try
            If (m_Bill.COMPANY_ID > 0) And
                Not m_Bill.BL_IS_PP_MARZA Then

                If G_Postavke_DB.FIN_NO_VP_IN_MP Then

                    If (m_Bill.BILL_TYPE_ID = 11) Then
                        m_Bill.BILL_TYPE_ID = 7
                        Recalculate_Bill()
                    End If
                Else

                    If (m_Bill.BILL_TYPE_ID = 7) Then
                        m_Bill.BILL_TYPE_ID = 11
                        Recalculate_Bill()
                    End If
                End If

            Else

                If (m_Bill.BILL_TYPE_ID = 11) Then
                    m_Bill.BILL_TYPE_ID = 7
                    Recalculate_Bill()
                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Public Sub Recalculate_Bill()

        Try
            ' Types 7 and 8 and margin-scheme bills use the retail calculation, and type 11 uses
            ' the other one. Any other type is forced to 7, reported, and sent through once more,
            ' which then takes the retail branch.
            If (m_Bill.BILL_TYPE_ID = 7) Or (m_Bill.BILL_TYPE_ID = 8) Or m_Bill.BL_IS_PP_MARZA Then
                Recalculate_Bill_MP()
            ElseIf (m_Bill.BILL_TYPE_ID = 11) Then
                Recalculate_Bill_VP()
            Else
                m_Bill.BILL_TYPE_ID = 7
                SHOW_EXCEPTION_MESSAGE("?")
                Recalculate_Bill()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Public Sub Recalculate_Bill_MP()

        Try
            ' Keeps type 8 and forces every other type to 7. The margin flag is cleared and then
            ' set again only from the rows found below.
            If m_Bill.BILL_TYPE_ID <> 8 Then m_Bill.BILL_TYPE_ID = 7
            m_Bill.BL_IS_PP_MARZA = False
            lblTotal.Focus()
            dTotal = 0
            dPDV = 0
            dPN = 0
            dPNP = 0

            Dim dArtPN As Double
            Dim i As Integer
            Dim dPopust_ As Double = 0


            ' Commits pending cell edits so the values read below are current.
            grdStavke.UpdateData()

            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dArtPN = GetValue(grdStavke.Rows(i), "ART_PN")
                    ' Each row's total is rounded to cents before it is summed.
                    dTotal += RoundDecimal(GetValue(grdStavke.Rows(i), "TOTAL_MPC"), 2)
                    'ARTIKLI KOJI SU PP MARZA

                    If GetValue(grdStavke.Rows(i), "HAVE_PP_MARZA") Then
                        m_Bill.BL_IS_PP_MARZA = True
                        ' Example: quantity 1, MPC_RABAT 150, purchase price 100, ART_PN 0 and PDV
                        ' 25 give 50 × 25 / 125 = 10 VAT.
                        If GetValue(grdStavke.Rows(i), "MPC_RABAT") > GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") + dArtPN Then
                            ' For margin-scheme items, VAT is taken only from the margin above the
                            ' purchase price, net of the deposit. When the price does not exceed
                            ' the purchase price plus the deposit, no VAT is added.
                            dPDV += RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") - dArtPN) * GetValue(grdStavke.Rows(i), "PDV") / (GetValue(grdStavke.Rows(i), "PDV") + 100), 2)
                        End If

                    Else
                        ' VAT and PNP are both taken out of the gross price after the deposit is
                        ' removed. Example: quantity 2, MPC_RABAT 125, ART_PN 0, PDV 25 and PNP 0
                        ' give 2 × 125 × 25 / 125 = 50 VAT.
                        dPDV += RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - dArtPN) * GetValue(grdStavke.Rows(i), "PDV") / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                        dPNP += RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - dArtPN) * GetValue(grdStavke.Rows(i), "PNP") / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                    End If
                    ' Discount is quantity times the gap between list price and discounted price.
                    ' It is summed unrounded and rounded once after the loop.
                    dPopust_ += GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC") - GetValue(grdStavke.Rows(i), "MPC_RABAT"))
                    dPN += dArtPN * GetValue(grdStavke.Rows(i), "QUANTITY")
                End If
            Next i

            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)
            ' The special tax amount is added after the item total is rounded. The label for the
            ' price before discount is therefore this total plus the discount.
            dTotal += RoundDecimal(m_Bill.PP_IZNOS, 2)
            dPopust_ = RoundDecimal(dPopust_, 2)
            dPopust = dPopust_

            lbl_discount.Text = DoubleToString(dPopust_)
            lblTotal.Text = DoubleToString(dTotal)
            lbl_Price_BezPopusta.Text = DoubleToString(dPopust_ + dTotal)
            lblPDV.Text = DoubleToString(dPDV)
            lblPovratnaNaknada.Text = DoubleToString(dPN)


            ' Runs last because it may change the bill type and redo the whole calculation.
            CheckBillType()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


End Class

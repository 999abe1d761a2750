' Adds the retail bill form's handlers for picking articles, printing, discounts, payment details,
' membership and loyalty, warehouse choice and margin review. Most handlers open a modal dialog,
' read its result back into the shared bill object m_Bill, and then refresh labels or the grid
' grdStavke. The article list dialog is kept in m_FRM_LIST_ARTICALS and reused across calls, so
' its search state carries over from one opening to the next. The discount handler works directly
' on grid cells and relies on the form-level totals dTotal and dPopust being current before it
' runs. Exceptions are mostly caught per handler and shown through SHOW_EXCEPTION_MESSAGE, so a
' failure in one dialog leaves the bill form open.
Imports System.Net.Mail
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json.Linq
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.ComponentModel
Imports DRATATO

Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form
    Public ISChanged As Boolean = False

    ''' <summary>
    ''' Passed to the article list only when that dialog is first constructed, and cleared after the
    ''' first opening; later openings reuse the same dialog through SetTXT_Filter and never read
    ''' this flag again.
    ''' </summary>
    Dim ART_LIST_SHOW_FIRST As Boolean = True

    ''' <summary>
    ''' Shows the shared article list for adding bill lines, then moves grid focus to the cell the
    ''' user should fill next. ExitAfterSelect means the list closes after one pick; iSearchFild and
    ''' sSearchTxt seed its search.
    ''' </summary>
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional ByVal iSearchFild As Integer = 3, Optional ByVal sSearchTxt As String = "")
        Try

            ' View mode passed both to the constructor and to SetTXT_Filter, so a reused dialog
            ' keeps the same mode as a freshly built one.
            Dim VM As Integer = 4
            ' The dialog is built once and then kept; later calls only reset its filter text and
            ' its add/exit flags. Adding from the list is allowed exactly when the grid permits
            ' new rows.
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(VM, False, grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.No, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", True, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.No, ExitAfterSelect, VM)
            End If
            m_FRM_LIST_ARTICALS.ShowDialog()
            ' The list reports edits to articles, so the grid's product value list is reloaded
            ' only when something actually changed there.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If
            ART_LIST_SHOW_FIRST = False


            ' Focus is moved only when the grid shows an add-row template at the bottom; in
            ' read-only modes the grid is left as it is. The code below reads grdStavke.ActiveRow,
            ' so a missing active row raises an exception that the Catch turns into a message.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom Then
                If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom Then
                    If ExitAfterSelect Then
                        ' Without a product value list, focus goes to the discounted price
                        ' MPC_RABAT, but only when both the local focus setting and the database
                        ' price-change setting are on; otherwise it goes to QUANTITY if that
                        ' setting is on, else to the add row.
                        If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                            If G_Postavke_LOCAL.FOCUS_PRICE_NO_VALUE_LIST And G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("MPC_RABAT")
                                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                                grdStavke.PerformAction(UltraGridAction.SelectText, False, False)
                            Else


                                ' With no price focus, focus goes to the quantity cell and its
                                ' text is selected for typing, or to the new add row when quantity
                                ' entry on Enter is off.
                                If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                                    grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                                    grdStavke.PerformAction(UltraGridAction.SelectText, False, False)
                                Else
                                    EnterEditModeOnAddRow()
                                End If
                            End If
                        Else
                            ' With a product value list, the price cell is never chosen; only
                            ' quantity or the add row can get focus.
                            If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then

                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                                grdStavke.PerformAction(UltraGridAction.SelectText, False, False)


                            Else
                                EnterEditModeOnAddRow()
                            End If
                        End If
                    Else
                        ' When the list stays open for several picks, focus simply returns to the
                        ' add row.
                        EnterEditModeOnAddRow()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Sets the status label from m_Bill in a fixed order of precedence. A bill that was cancelled
    ''' by a later bill wins over being a cancellation itself, and both win over "paid"
    ''' (BILL_OTVORENO = 0, nothing open). Any other state clears the label. Errors are ignored, so
    ''' the label may keep its old text.
    ''' </summary>
    Public Sub SetBillLabel()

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

    ''' <summary>
    ''' Builds a new report form each time, stored in the form-level m_frmRep, and fills its viewer
    ''' with the bill in base currency. If the report cannot be prepared, the method returns before
    ''' the background worker is created.
    ''' </summary>
    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        Try
            m_frmRep = New frm_Report
            If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                m_frmRep.ShowDialog()
            Else
                Exit Sub
            End If

            ' A fresh worker is created and started only after the preview dialog has closed.
            bwFileSave = New System.ComponentModel.BackgroundWorker
            bwFileSave.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Sub New()
        InitializeComponent()
    End Sub

   
    Private Sub btnSkladisniDokumenti_Click(sender As Object, e As EventArgs)
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm_RM_SO_BL_DOCUMENTI As New frm_RM_SO_BL_DOCUMENTI(False, Nothing, m_Bill, Nothing, Nothing)
            frm_RM_SO_BL_DOCUMENTI.ShowDialog()
            frm_RM_SO_BL_DOCUMENTI.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Prints the bill straight to the printer with no preview, and only when m_mode = 2. The local
    ''' m_frmRep hides the form-level field, so this report form is disposed here and the preview
    ''' form is left alone.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint_A4.Click
        Try


            If m_mode = 2 Then
                ' Euro output is chosen only when the EUR bill setting is on and the company
                ' country is filled in and is not HRVATSKA (compared trimmed and upper-cased). Any
                ' base currency of EUR turns it off again. Example: country "Austria", base
                ' currency kept in a local currency, so SEND_IN_EURO = True.
                Dim SEND_IN_EURO As Boolean = False
                If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                    If m_Bill.COMPANY_COUNTRY.Trim <> "" Then
                        If m_Bill.COMPANY_COUNTRY.Trim.ToUpper <> "HRVATSKA" Then
                            SEND_IN_EURO = True
                        End If
                    End If
                End If
                If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                    SEND_IN_EURO = False
                End If


                ' The report is rendered into its own LocalReport rather than a viewer, so nothing
                ' is shown on screen.
                Dim m_Repo As New Microsoft.Reporting.WinForms.LocalReport
                Dim m_frmRep As New frm_Report

                If m_frmRep.FIN_ISPIS_Racun(m_Repo, m_Bill, SEND_IN_EURO, False, False) Then

                    Dim m_BASE_PrintReport As New BASE_PrintReport
                    Dim iNumberOfCopy As Integer

                    ' A copy count of 0 in local settings is treated as one copy; any other value
                    ' is passed on as it is.
                    If G_Postavke_LOCAL.FIN_NUMBER_COPY = 0 Then
                        iNumberOfCopy = 1
                    Else
                        iNumberOfCopy = CInt(G_Postavke_LOCAL.FIN_NUMBER_COPY)
                    End If

                    m_BASE_PrintReport.PrintReport(m_Repo, iNumberOfCopy, G_Postavke_DB.FIN_BILL_PATH, "")
                End If

                m_frmRep.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

   
    Private Sub btnPrint_POS_Click(sender As Object, e As EventArgs) Handles btnPrint_POS.Click
        Try
            ' Shows the POS print dialog with the fiscal total; printing is started before
            ' ShowDialog so the dialog opens while the job is already running.
            Dim frm_PUBLIC_print_POS As New frm_PUBLIC_print_POS("ISPIS RAČUNA", m_Bill.Fisk_total)
            frm_PUBLIC_print_POS.StartPrint_KONOBAR_TISAK_RACUNA(m_Bill)
            frm_PUBLIC_print_POS.ShowDialog()
            frm_PUBLIC_print_POS.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub cmsCoppy_Opening(sender As Object, e As CancelEventArgs) Handles cmsCoppy.Opening

    End Sub

    ''' <summary>
    ''' Opens the split-payment detail for the current bill in mode 2 and disposes it once closed;
    ''' nothing is read back from it here.
    ''' </summary>
    Private Sub btnNP_Detail_Click(sender As Object, e As EventArgs) Handles btnNP_Detail.Click
        Try
            Dim frm_FIN_PaymentTypeMulty As New frm_FIN_PaymentTypeMulty(m_Bill)
            frm_FIN_PaymentTypeMulty.LoadData(m_Bill, 2)
            frm_FIN_PaymentTypeMulty.ShowDialog()
            frm_FIN_PaymentTypeMulty.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick a membership card and copies its member, contact and, where different,
    ''' its company onto the bill. The inner Try shows errors; the outer one only guards the message
    ''' call itself.
    ''' </summary>
    Private Sub btnMembershipCard_Click(sender As Object, e As EventArgs) Handles btnMembershipCard.Click
        Try
            Try

                Dim frm_ITEM_LIST As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)

                If frm_ITEM_LIST.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' A zero or negative chosen ID is treated as no selection, even when the
                    ' dialog returned OK.
                    If frm_ITEM_LIST.CHOSED_ID > 0 Then

                        lblMembershipCard.Text = frm_ITEM_LIST.CHOSED_NAME
                        m_Bill.MEM_ID = frm_ITEM_LIST.CHOSED_ID
                        m_Bill.CONTACT_ID = frm_ITEM_LIST.CHOSED_CONTACT_ID
                        lblContact.Text = frm_ITEM_LIST.CHOSED_CONTACT_NAME
                        'check for change partner 
                        If G_Postavke_DB.COMPANY_ID <> frm_ITEM_LIST.CHOSED_COMPANY_ID Then
                            m_Bill.COMPANY_ID = frm_ITEM_LIST.CHOSED_COMPANY_ID
                            lblCompany.Text = frm_ITEM_LIST.CHOSED_COMPANY_NAME
                            'change bill type
                            CheckBillType()
                        End If


                        ' The loyalty offer is made only in mode 3.
                        If m_mode = 3 Then
                            LoyaltyPointsCheck()
                        End If
                    End If
                End If
                frm_ITEM_LIST.Dispose()


            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Offers to redeem loyalty points for the bill's member. It runs only when loyalty is enabled,
    ''' the bill has a member and a loyalty article is configured. The points are read through
    ''' database action 441 and turned into a money amount.
    ''' </summary>
    Public Sub LoyaltyPointsCheck()
        Try


            If G_Postavke_DB.MEM_HAVE_LOYALTY Then
                If m_Bill.MEM_ID > 0 And G_Postavke_DB.MEM_LOYALTY_ART_ID > 0 Then
                    Try
                        Dim FIL As New BASE_FILTER
                        FIL.CLANSKA_ISKAZNICA_ID = m_Bill.MEM_ID
                        Dim bw_LOYALTY As New frm_BASE_DB_Get
                        bw_LOYALTY.SetAction(441, FIL)

                        bw_LOYALTY.ShowDialog()
                        If bw_LOYALTY.isOK Then
                            Dim frm_MEM_LOYALTY_INFO As New frm_MEM_LOYALTY_INFO
                            Dim result As DataTable = bw_LOYALTY.ResObj
                            If result.Rows.Count <> 0 Then
                                ' Earned and spent points are added, so redeemed points reduce the
                                ' balance only if they are stored with a negative sign. The sum is
                                ' then multiplied by the spend ratio and rounded to two decimals.
                                ' Example: 500 earned, -200 spent, ratio 0.05 gives 300 points,
                                ' 15.00 amount.
                                Dim dPHOINT_EARNED As Double = GetValue(result.Rows(0), "POINTS_EARNED")
                                Dim dPHOINT_SPEND As Double = GetValue(result.Rows(0), "POINTS_SPEND")

                                Dim dTotal_Point As Double = dPHOINT_EARNED + dPHOINT_SPEND
                                Dim dTotal_Amnt As Double = Math.Round(dTotal_Point * G_Postavke_DB.MEM_LOYALTY_POINT_SPENT_RATIO, 2)
                                ' A total of zero or less gives no prompt. On Yes, the loyalty
                                ' article is added with -1 and the computed amount as its
                                ' arguments.
                                If dTotal_Amnt > 0 Then
                                    If MessageBox.Show("Na kartici imate skupljeno " & dTotal_Point.ToString & " bodova tj. " & DoubleToString(dTotal_Amnt) & G_Postavke_DB.VALUTA & ". " & vbCrLf & "Želite li iskoristiti bodove?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        AddArticle(G_Postavke_DB.MEM_LOYALTY_ART_ID, -1, dTotal_Amnt)
                                    End If
                                End If
                            End If
                        Else
                            ' When the database call fails, its own error text is shown in place
                            ' of an exception.
                            MessageBox.Show(bw_LOYALTY.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        bw_LOYALTY.Dispose()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    Private Sub lblMembershipCard_Click(sender As Object, e As EventArgs) Handles lblMembershipCard.Click
        Try
            ShowMembershipCardlDetail(m_Bill.MEM_ID)
        Catch ex As Exception

        End Try
        
    End Sub

    ''' <summary>
    ''' Opens the payment-order dialog for the bill. On OK the bill is recalculated, and the
    ''' description is synced with the payment reference text either way.
    ''' </summary>
    Private Sub btnPP_Click(sender As Object, e As EventArgs) Handles btnPP.Click
        Try
            '20161018 kopiram dtDataSource
            m_Bill.dtImput = m_dtDataSource
            Dim frm_FIN_PP_BILL As New frm_FIN_PP_BILL(m_Bill, m_mode)
            If frm_FIN_PP_BILL.ShowDialog = Windows.Forms.DialogResult.OK Then
                Recalculate_Bill()
            End If

            ' The reference text is appended only when the text box lacks it and PP_IZNOS is
            ' positive. It is stripped from DESCRIPTION when PP_IZNOS is not positive.
            If txtDescription.Text.IndexOf(G_PP_Description) = -1 And m_Bill.PP_IZNOS > 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & vbCrLf & G_PP_Description
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                txtDescription.Text = m_Bill.DESCRIPTION
            ElseIf m_Bill.PP_IZNOS <= 0 Then
                'SKIDAM IZ OPISA POZIV NA BROJ
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Replace(G_PP_Description, "")
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                txtDescription.Text = m_Bill.DESCRIPTION
            End If
            frm_FIN_PP_BILL.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Second button for the same payment-order action.
    ''' </summary>
    Private Sub btnPP2_Click(sender As Object, e As EventArgs) Handles btnPP2.Click
        btnPP_Click(Nothing, Nothing)
    End Sub

    Private Sub lblPonuda_Click(sender As Object, e As EventArgs) Handles lblPonuda.Click
        ShowOfferDetail(m_Bill.OFFER_ID)
    End Sub

    Private Sub lblSellerOrder_Click(sender As Object, e As EventArgs) Handles lblSellerOrder.Click
        ShowSellerOrderDetail(m_Bill.SO_ID)
    End Sub

    Private Sub lblServisniNalog_Click(sender As Object, e As EventArgs) Handles lblServisniNalog.Click
        ShowServisniNalogDetail(m_Bill.SERVICE_NALOG_ID)
    End Sub


    ''' <summary>
    ''' Applies a bill-wide discount in one of three ways chosen by FIN_MP_POPUST_INDEX: 0 asks for
    ''' a percentage, 1 for a discount amount, 2 for the target bill total. Modes 1 and 2 turn the
    ''' amount into one percentage over dTotal + dPopust, the undiscounted total, and write it to
    ''' every row's RABAT. They then correct the rounding remainder on the discounted price of a
    ''' single row.
    ''' </summary>
    Private Sub UltraButton1_Click_1(sender As Object, e As EventArgs) Handles btnDiscount.Click
        Try

            If G_Postavke_DB.FIN_MP_POPUST_INDEX = 0 Then

                Dim frm_HELP_NUMERIC_orig As New frm_HELP_NUMERIC_orig("Unesite % iznosa željenog popusta za sve stavke!", 0, True, 2, False)


                If frm_HELP_NUMERIC_orig.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim I As Integer


                    ' Mode 0: the same percentage goes into RABAT on every row.
                    For I = 0 To grdStavke.Rows.Count - 1

                        If grdStavke.Rows.Count > I Then
                            grdStavke.Rows(I).Cells("RABAT").Value = frm_HELP_NUMERIC_orig.CHOSED_VALUE
                        End If

                    Next
                End If
                frm_HELP_NUMERIC_orig.Dispose()
            ElseIf G_Postavke_DB.FIN_MP_POPUST_INDEX = 1 Then
                Dim frm_HELP_NUMERIC_orig As New frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta ( " & G_Postavke_DB.BASE_VALUTA_ISO & " )!", dPopust, True, 2, False)

                If frm_HELP_NUMERIC_orig.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim I As Integer


                    Dim dTotal_PopustP As Double
                    ' Example: amount 20, dTotal 180, dPopust 20 gives 20 / 200 * 100 = 10%. A
                    ' base of zero divides by zero and ends in the Catch.
                    dTotal_PopustP = frm_HELP_NUMERIC_orig.CHOSED_VALUE / (dTotal + dPopust) * 100

                    dTotal_PopustP = Math.Round(dTotal_PopustP, 2)
                    For I = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > I Then
                            grdStavke.Rows(I).Cells("RABAT").Value = dTotal_PopustP
                        End If
                    Next

                    ' The remainder is what is still missing from the requested discount. It is
                    ' taken off the first row whose quantity is exactly 1 and whose lowered
                    ' MPC_RABAT would still be below MPC, so the line total moves by exactly the
                    ' remainder.
                    Dim dDiff As Double = Math.Round(frm_HELP_NUMERIC_orig.CHOSED_VALUE - dPopust, 2)
                    If dDiff <> 0 Then
                        For I = 0 To grdStavke.Rows.Count - 1


                            'dodajem samo kad je kolicina 1
                            If (grdStavke.Rows(I).Cells("QUANTITY").Value = 1) And ((grdStavke.Rows(I).Cells("MPC_RABAT").Value - dDiff) < grdStavke.Rows(I).Cells("MPC").Value) Then

                                grdStavke.Rows(I).Cells("MPC_RABAT").Value = grdStavke.Rows(I).Cells("MPC_RABAT").Value - dDiff
                                Exit For

                            End If
                        Next
                    End If
                End If
                frm_HELP_NUMERIC_orig.Dispose()
            ElseIf G_Postavke_DB.FIN_MP_POPUST_INDEX = 2 Then
                Dim frm_HELP_NUMERIC_orig As New frm_HELP_NUMERIC_orig("Unesite željeni iznos računa ( " & G_Postavke_DB.BASE_VALUTA_ISO & " )!", dTotal, True, 2, False)

                Dim dkol As Double

                If frm_HELP_NUMERIC_orig.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim I As Integer


                    Dim dTotal_PopustP As Double
                    ' Example: target 150, dTotal 180, dPopust 20 gives (1 - 150 / 200) * 100 =
                    ' 25%.
                    dTotal_PopustP = (1 - frm_HELP_NUMERIC_orig.CHOSED_VALUE / (dPopust + dTotal)) * 100

                    dTotal_PopustP = Math.Round(dTotal_PopustP, 2)
                    For I = 0 To grdStavke.Rows.Count - 1

                        If grdStavke.Rows.Count > I Then
                            grdStavke.Rows(I).Cells("RABAT").Value = dTotal_PopustP
                        End If
                    Next

                    ' The remainder is spread over a row's quantity and rounded per unit. Example:
                    ' dDiff -30 and quantity 3 lowers MPC_RABAT by 10.00. Rows with quantity 0 are
                    ' skipped, because dividing by them is not possible.
                    Dim dDiff As Double = Math.Round(frm_HELP_NUMERIC_orig.CHOSED_VALUE - dTotal, 2)

                    If dDiff <> 0 Then
                        For I = 0 To grdStavke.Rows.Count - 1

                            dkol = grdStavke.Rows(I).Cells("QUANTITY").Value

                            If (grdStavke.Rows(I).Cells("MPC_RABAT").Value + dDiff) < grdStavke.Rows(I).Cells("MPC").Value Then

                                If dkol <> 0 Then
                                    grdStavke.Rows(I).Cells("MPC_RABAT").Value = grdStavke.Rows(I).Cells("MPC_RABAT").Value + (Math.Round(dDiff / dkol, 2))
                                End If
                                dDiff = Math.Round(frm_HELP_NUMERIC_orig.CHOSED_VALUE - dTotal, 2)
                                If dDiff = 0 Then
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
                frm_HELP_NUMERIC_orig.Dispose()


            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub lblRezervacija_Click(sender As Object, e As EventArgs) Handles lblRezervacija.Click
        ShowRezervationeDetail(m_Bill.REZERVACIJA_ID)
    End Sub


    ''' <summary>
    ''' Lets the user choose another warehouse. The bill and label change only on OK with an active
    ''' row whose SKL_ID differs from the current one.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim frm_RM_SkladisteLista As New frm_RM_SkladisteLista(True, 2)
            Dim result As DialogResult
            result = frm_RM_SkladisteLista.ShowDialog
            If result = Windows.Forms.DialogResult.OK Then
                If Not frm_RM_SkladisteLista.grdItems.ActiveRow Is Nothing Then
                    If Not (m_Bill.SKLADISTE_ID = GetValue(frm_RM_SkladisteLista.grdItems.ActiveRow, "SKL_ID")) Then
                        m_Bill.SKLADISTE = GetValue(frm_RM_SkladisteLista.grdItems.ActiveRow, "SKL_NAME")
                        m_Bill.SKLADISTE_ID = GetValue(frm_RM_SkladisteLista.grdItems.ActiveRow, "SKL_ID")
                        lblSkladiste.Text = m_Bill.SKLADISTE

                    End If
                End If
            End If
            frm_RM_SkladisteLista.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the margin view for the bill. It returns at once when the user may not see purchase
    ''' prices and the local minimum-quantity alert is also off.
    ''' </summary>
    Private Sub btnRUC_Click(sender As Object, e As EventArgs) Handles btnRUC.Click
        Try
            If G_Korisnik_Logged.CanViewNabavnaCijena = False And G_Postavke_LOCAL.ALERT_MIN_KOLICINA = False Then
                Exit Sub
            End If

            Dim EnableEdit As Boolean

            ' The margin dialog may edit lines only when the grid itself allows new rows.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then
                EnableEdit = False
            Else
                EnableEdit = True
            End If

            ' The date picker value and the grid's data are copied into the bill first, so the
            ' margin is worked out on what is on screen. An unset date (DateTime.MinValue) is
            ' replaced by the current time.
            m_Bill.DATE_DOCUMENT = dtDateDocument.Value

            m_Bill.dtImput = m_dtDataSource

            If m_Bill.DATE_DOCUMENT.Equals(DateTime.MinValue) Then
                m_Bill.DATE_DOCUMENT = Now
            End If


            Dim frm_FIN_RUC As New frm_FIN_RUC(m_Bill, EnableEdit, False, False)
            frm_FIN_RUC.ShowDialog()
            frm_FIN_RUC.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try


    End Sub

   
End Class

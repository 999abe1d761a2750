' Keyboard shortcuts, bill-grid navigation, barcode input and several toolbar commands for the
' vertical touch POS bill form, all acting on the shared bill object m_Bill and the items grid
' grdStavke. Function keys on the form are routed to the same handlers the buttons use, called
' with Nothing arguments. Most of those handlers open a modal dialog and copy the chosen values
' into m_Bill and the labels. Scanner input arrives either char by char through the PS2 listener
' or as an XML payload whose hex data is replayed as keystrokes with SendKeys. The constructor and
' the control-centre reload run the same display refresh calls after settings load.
Imports DRATATO
Imports DRATATO.Mod_Main.MODUL_NAMES_ENUM
Imports DRATATO.Mod_Main.ERR_CODES
Imports DRATATO.mod_Global
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False

    Private m_UnFiscalCount As Integer = -1

    Public V_razmakMedjuBotunima As Integer = 5

    ''' <summary>
    ''' Passed to the article list only when that form is first created; it is set to False after
    ''' the first showing, and later openings reuse the cached form through SetTXT_Filter.
    ''' </summary>
    Private ART_LIST_SHOW_FIRST As Boolean = True
    Private m_SAVE_ACTIVE As Boolean = True

    ''' <summary>
    ''' Each of the four labels receives its text and turns red when its error flag is set,
    ''' otherwise khaki, so a single call redraws the whole fiscalisation status block.
    ''' </summary>
    Public Sub SetFiskalizacijaInfo(inFiskText As String, inFiskError As Boolean, _
                                    inCertText As String, inCertError As Boolean, _
                                    inPoslProsText As String, inPoslProsError As Boolean, _
                                    inNapUredajText As String, inNapUredajError As Boolean)
        Try
            lbl_fiskalizacija_settings.Text = inFiskText
            If inFiskError = True Then lbl_fiskalizacija_settings.ForeColor = Drawing.Color.Red Else lbl_fiskalizacija_settings.ForeColor = Drawing.Color.Khaki
            lbl_certifikat_settings.Text = inCertText
            If inCertError = True Then lbl_certifikat_settings.ForeColor = Drawing.Color.Red Else lbl_certifikat_settings.ForeColor = Drawing.Color.Khaki
            lbl_nap_posl_prostor_settings.Text = inPoslProsText
            If inPoslProsError = True Then lbl_nap_posl_prostor_settings.ForeColor = Drawing.Color.Red Else lbl_nap_posl_prostor_settings.ForeColor = Drawing.Color.Khaki
            lbl_nap_uredaj_settings.Text = inNapUredajText
            If inNapUredajError = True Then lbl_nap_uredaj_settings.ForeColor = Drawing.Color.Red Else lbl_nap_uredaj_settings.ForeColor = Drawing.Color.Khaki
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetNacinPlacanjaInfo()
        Try
            ' An ID of zero or less means no default payment type is configured, so the label is
            ' blanked rather than showing a stale name.
            If varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID > 0 Then
                lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            Else
                lblPaymentType.Text = ""
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both F5 and End close the bill. Any key not mapped here goes to ShowPrecaci, and because
    ''' UC_KeyDown also handles Me.KeyDown, Enter reaches both that fallback and the barcode
    ''' listener.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal Sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.F5 Or e.KeyCode = Keys.End) Then
            Call btn_Zakljucak_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F3) Then
            Call btnArtikli_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F4) Then
            Call btnUsluge_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.Delete) Then
            Call btnDeleteAll_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F6) Then
            Call btnR1_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F7) Then
            Call btnbtnKontakt_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F8) Then
            Call StartOptionChangePaymentType()
        ElseIf (e.KeyCode = Keys.F9) Then
            Call btnNapomena_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F10) Then
            Call btnKontrolniCentar_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F11) Then
            Call btnLadica_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F12) Then
            Call btnLogin_Click(Nothing, Nothing)
        Else
            Call ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is fed to the barcode listener while the scanner is enabled. Errors are
    ''' only written to the error file with a fixed code prefix, so a failure never interrupts
    ''' typing.
    ''' </summary>
    Public Sub UC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If varConfig_BARCODE_SCANNER.BarCode_IsUsed = True Then
                PS2_barcode_lisener.NewCharReceived(e.KeyChar)
            End If
        Catch ex As Exception
            ErrorFileWrite("20080330" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub UC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If varConfig_BARCODE_SCANNER.BarCode_IsUsed = True Then
                ' Enter is passed to the listener as the end of a scanned code.
                If e.KeyData = System.Windows.Forms.Keys.Enter Then
                    PS2_barcode_lisener.EnterReceived()
                End If
            End If
        Catch ex As Exception
            ErrorFileWrite("20080331" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown
        ' With no active row there is nothing to navigate, and every later branch reads
        ' ActiveCell, so the NAZIV cell is made active as a fallback.
        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        If grdStavke.ActiveCell Is Nothing Then grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("NAZIV")

        ' The OPIS cell keeps every key except Tab for its own editing, so arrows and Enter are
        ' not turned into grid navigation there.
        If grdStavke.ActiveCell.Column.Key = "OPIS" Then
            If e.KeyCode <> System.Windows.Forms.Keys.Tab Then
                e.Handled = False
                Exit Sub
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            ' Enter on the DELETE column only flags the row as DELETED and recalculates totals;
            ' the row itself stays in the grid.
            If grdStavke.ActiveCell.Column.Key = "DELETE" Then

                grdStavke.ActiveRow.Cells("DELETED").Value = True
                Recalculate_Bill()
                grdStavke.Focus()

            Else

                ' When KOLICINA_ON_ENTER_PRESS is on, Enter on a name, code or barcode cell jumps
                ' to the quantity field of the same row, or to the package count when packages are
                ' shown. Exiting and re-entering edit mode starts editing in the newly activated
                ' cell.
                If (grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                    If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL = True Then
                        grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PAK_NUM")
                    Else
                        grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                    End If
                    grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                Else
                    grdStavke.PerformAction(UltraGridAction.BelowCell)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                    ' Landing on the add row needs its own edit-mode setup through
                    ' EnterEditModeOnAddRow.
                    If grdStavke.ActiveRow.IsAddRow Then Call EnterEditModeOnAddRow()
                End If


            End If

        ElseIf e.KeyCode = Keys.Down Then
            ' On the name, code and barcode columns Up and Down are left unhandled, so the cell's
            ' default handling receives them instead of moving rows.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD" Then
                e.Handled = False
            Else
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.BelowCell)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                If grdStavke.ActiveRow.IsAddRow Then Call EnterEditModeOnAddRow()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD" Then
                e.Handled = False
            Else
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.AboveCell)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            End If

        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Tab Then
            ' In mode 2, Tab keeps the grid's default behaviour.
            If m_mode = 2 Then Exit Sub
            e.Handled = True

            grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell = grdStavke.ActiveCell
            ' Cells that cannot enter edit mode are skipped one by one. The loop ends at the first
            ' editable cell, or when NextCellByTab returns False at the end of the tab order.
            While Not cell Is Nothing AndAlso Not cell.IsInEditMode
                If Not grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then Exit While
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                cell = grdStavke.ActiveCell
            End While
        End If
    End Sub


    ''' <summary>
    ''' Both copy menu items share this handler. It copies the text of the control the context menu
    ''' was opened on, and the False argument means the clipboard data is not kept after the
    ''' application exits. Errors are ignored silently.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim mni As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(mni.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
        Try
            Dim frm As New frm_GRID_SETTINGS(True)

            ' The grid appearance is reapplied only when the settings dialog returns OK.
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Call SetDataGridAppearence()
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs)
        Try
            ' Printing is allowed only in mode 2. With the preview setting on, the report is built
            ' into a kept form and shown; otherwise it is built into a standalone LocalReport and
            ' printed directly as one copy. In both cases the file-save worker starts only when
            ' FIN_ISPIS_Racun succeeds.
            If m_mode <> 2 Then Exit Sub
            If My.Settings.ShowReportPreview = True Then
                m_frmRep = New frm_Report
                If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                    m_frmRep.ShowDialog()
                    bwFileSave = New System.ComponentModel.BackgroundWorker()
                    bwFileSave.RunWorkerAsync()
                End If
            Else
                Dim rpt As New Microsoft.Reporting.WinForms.LocalReport
                Dim frm As New frm_Report
                If frm.FIN_ISPIS_Racun(rpt, m_Bill, False, False, False) Then
                    Dim PrintREP As New BASE_PrintReport
                    PrintREP.PrintReport(rpt, 1, "", "")
                    bwFileSave = New System.ComponentModel.BackgroundWorker()
                    bwFileSave.RunWorkerAsync()
                End If
                frm.Dispose()

            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub New()

        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            SetMode(3)
            ' Runs after SetMode(3). Exceptions in these steps are swallowed so the form is still
            ' constructed, possibly with stale or empty info labels.
            Call DisplayFiskalizacijaInfo()
            SetNacinPlacanjaInfo()
            DisplayTitleCaptation()
            SetArticleListIntoTabs()
            SetSkeners()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional ByVal iSearchFild As Int32 = 3, Optional ByVal sSearchTxt As String = "", Optional ByVal iArtType As Int32 = 4)
        Try
            ' The article list form is created once and then reused; later calls only reset its
            ' filter and options. The third argument is True whenever the bill grid allows adding
            ' rows.
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, Not grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", True, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, Not grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No, ExitAfterSelect, iArtType)
            End If

            m_FRM_LIST_ARTICALS.ShowDialog()
            ' The product value list is reloaded only when the list form reports changes, which
            ' keeps grid lookups in step with edited articles.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If
            ART_LIST_SHOW_FIRST = False

            ' With a fixed add row on top, focus goes back into that row so the next item can be
            ' entered right away.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then
                EnterEditModeOnAddRow()
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub ReloadALLSettings()
        Try

            ' Any exception is shown, and a failing step skips every step after it.
            LoadPostavkeLocal()
            Call Load_Postavke_RM()
            Call Init_Config_CERTIFIKAT()
            Call Init_Config_GetCertificate()
            Call Init_Config_Fiskalizacija()
            Call Init_Config_BARCODE_SCANNER()
            Call Init_Config_IZGLED_RACUNA()
            Call Init_Config_DISPLAY_KUPAC()
            Call Init_Config_POS_printer_MAIN()
            Call Init_Config_Maloprodaja()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKontrolniCentar_Click(sender As Object, e As EventArgs) Handles btnKontrolniCentar.Click
        ' The appearance is applied before the dialog opens, and again after a settings reload.
        Call SetDataGridAppearence()
        Try
            Dim frm As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R()
            frm.ShowDialog()

            ' The settings are reloaded first, so the info labels, title, grid appearance, article
            ' tabs and scanners that follow are rebuilt from the new configuration.
            If frm.m_RELOAD_SETTINGS = True Then
                Call ReloadALLSettings()
                Call DisplayFiskalizacijaInfo()
                SetNacinPlacanjaInfo()
                DisplayTitleCaptation()

                SetDataGridAppearence()
                Call SetArticleListIntoTabs()
                Call SetSkeners()
            End If

            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnR1_Click(sender As Object, e As EventArgs) Handles btn_H3_R1.Click
        Try
            Dim frm As New DRATATO.frm_BASE_CompanyList(1, True, False)

            ' Nothing changes unless the dialog returns OK with a positive company ID.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Bill.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME & ", " & frm.CHOSED_COMPANY_ADDRESS & ", OIB: " & frm.CHOSED_COMPANY_OIB
                    m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID

                    ' A company with a head company uses the head company's discount when
                    ' automatic discount is on. Otherwise the chosen company's own discount is
                    ' used.
                    If frm.HEAD_COMPANY_ID > 0 And G_Postavke_DB.FIN_AUTO_RABAT = True Then
                        m_COMPANY_RABAT = GetCompanyRbat(frm.HEAD_COMPANY_ID)
                    Else
                        m_COMPANY_RABAT = frm.CHOSED_COMPANY_RABAT
                    End If

                    ' Runs after COMPANY_ID is set on the bill.
                    Call CheckBillType()

                    If m_COMPANY_RABAT > 0 And grdStavke.Rows.Count > 0 Then
                        ' Accepting overwrites RABAT on every existing row with the company
                        ' discount. Each row is set in its own Try, so one failing row does not
                        ' stop the others.
                        If MessageBox.Show("Za firmu je odobren popust od " & DoubleToString(m_COMPANY_RABAT) & " %." & vbCrLf & "Želite li unesenim stavkama dodjeliti popust? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.None) = System.Windows.Forms.DialogResult.Yes Then
                            For x As Integer = 0 To grdStavke.Rows.Count - 1
                                Try
                                    grdStavke.Rows(x).Cells("RABAT").Value = m_COMPANY_RABAT
                                Catch ex As Exception

                                End Try
                            Next
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The text between the datalabel tags is read as space-separated hex codes and turned into
    ''' characters. SendKeys special characters are wrapped in braces so they are typed literally.
    ''' For example, 0x41 0x2B becomes A+, then A{+}, and the appended CRLF is sent as Enter to the
    ''' focused control.
    ''' </summary>
    Private Sub OnBarcodeEvent(ByVal eventType As Short, ByRef pscanData As String)
        Try
            Dim sData As String = GetBetween(pscanData, "<datalabel>", "</datalabel>")

            sData = GetAsciFromHexSting(sData)
            sData = System.Text.RegularExpressions.Regex.Replace(sData, "[+^%~(){}\[\]]", "{$0}")
            sData += vbCrLf

            System.Windows.Forms.SendKeys.SendWait(sData)

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the first occurrence of before and searches for after only from the end of it. If
    ''' either is missing the result is an empty string. Example: for a&lt;x&gt;b&lt;/x&gt;,
    ''' startIndex 1 and endIndex 4 give nextIndex 5, so Substring(4, 1) returns b.
    ''' </summary>
    Public Shared Function GetBetween(ByVal [this] As String, ByVal before As String, ByVal after As String) As String
        Dim startIndex As Integer = [this].IndexOf(before)
        Dim endIndex As Integer = startIndex + before.Length
        Dim nextIndex As Integer = If(startIndex = -1, -1, [this].IndexOf(after, endIndex))
        If startIndex = -1 OrElse nextIndex = -1 Then
            Return ""
        End If
        Return [this].Substring(endIndex, nextIndex - endIndex)
    End Function

    Public Shared Function GetAsciFromHexSting(ByVal sImput As String) As String
        Dim sOut As String = ""

        Try

            ' Every 0x prefix is removed and the rest is split on single spaces. Each token is
            ' parsed as base 16 and its code point appended: 0x48 0x69 gives 48 and 69, that is 72
            ' and 105, which is Hi. If a token fails to parse, the exception is swallowed and the
            ' characters converted so far are returned.
            sImput = sImput.Replace("0x", "")

            Dim HEX_Arr() As String = sImput.Split(" "c) 'HEX code


            For i = 0 To HEX_Arr.Length - 1
                sOut = sOut & ChrW(Convert.ToInt32(HEX_Arr(i), 16)) 'ASCII code
            Next
        Catch ex As Exception

        End Try
        Return sOut

    End Function

    Private Sub UltraButton1_Click(sender As Object, e As EventArgs) Handles btn_H5_NP.Click
        Call StartOptionChangePaymentType()
    End Sub

    ''' <summary>
    ''' Returns True only when the dialog returns OK with a positive payment type ID. The same
    ''' fiscal sign is written to both PAYMENT_TYPE_FISKAL_SIGN and Fisk_fis_np, and the label is
    ''' updated together with the bill.
    ''' </summary>
    Public Function StartOptionChangePaymentType() As Boolean
        Dim IsChenged As Boolean = False
        Try
            Dim frm As New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_PT_ID > 0 Then
                    m_Bill.PAYMENT_TYPE = frm.CHOSED_PT_NAME
                    lblPaymentType.Text = frm.CHOSED_PT_NAME
                    m_Bill.PAYMENT_TYPE_ID = frm.CHOSED_PT_ID
                    m_Bill.PAYMENT_TYPE_FISKAL_SIGN = frm.CHOSED_PT_FISKAL_SIGN
                    m_Bill.Fisk_fis_np = frm.CHOSED_PT_FISKAL_SIGN

                    IsChenged = True
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return IsChenged
    End Function

    Private Sub btnLogin_Click(sender As Object, e As EventArgs)
        ' F12 reaches this handler from frm_KeyDown. Logging off is left to whoever handles the
        ' Logoff event.
        RaiseEvent Logoff()
    End Sub

    Private Sub btn_Zakljucak_Click(sender As Object, e As EventArgs) Handles btn_Zakljucak.Click
        Call StartOption_ZAKLJUCIVANJE_RACUNA()
    End Sub


End Class

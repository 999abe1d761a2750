' Fills the point-of-sale status labels, routes keyboard input to the barcode listener and to
' function-key shortcuts, and steers cell movement in the bill grid. The labels cover the sales
' point name, fiscalization state, certificate, premises, payment device, warehouse, price level
' and payment type. The constructor runs the display methods once after the controls are built.
' DisplayFiskalizacijaInfo works out each label's text and an error flag, then
' SetFiskalizacijaInfo colours each label red on error and khaki otherwise. Scanner events arrive
' as tagged hex text, which GetBetween and GetAsciFromHexSting turn into characters that SendKeys
' replays. The article list form is created on the first OpenArticalList call and reused on later
' calls.
Imports Infragistics.Win.UltraWinGrid
Imports BarcodeScanner
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language


Partial Public Class frm_POS
    Inherits System.Windows.Forms.Form


#Region "UPIS I POSTAVKE PROGRAMA NA POS MIJESTO"

    ''' <summary>
    ''' Prikaz naziva prodajnog mjesta
    ''' </summary>
    Sub DisplayTitleCaptation()
        Try
            ' An empty premises name falls back to the company name from the settings database.
            ' Any exception is swallowed, so the label keeps its previous text.
            If G_POSLOVNI_PROSTOR_MP.NAZIV_POSLOVNOG_PROSTORA = "" Then
                lbl_Maloprodaja_Name.Text = G_Postavke_DB.COMPANY.CompanyName
            Else
                lbl_Maloprodaja_Name.Text = G_POSLOVNI_PROSTOR_MP.NAZIV_POSLOVNOG_PROSTORA
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prikaz postavki fiskalizacije
    ''' </summary>
    Sub DisplayFiskalizacijaInfo()
        Try
            Dim TEXT As String = ""
            Dim bError As Boolean
            ' Each of the four blocks below builds one label text plus a flag, and a true flag
            ' later turns that label red. Inactive fiscalization counts as an error.
            If G_Postavke_DB.FIN_FISKAL_ACTIVE = True Then
                TEXT = frmMAIN_Fisk & ": " & frmMAIN_DA
                bError = False
            Else
                TEXT = frmMAIN_Fisk & ": " & frmMAIN_NE
                bError = True
            End If

            Dim TEXT_Cert As String = ""
            Dim bError_Cert As Boolean
            ' Any non-empty certificate error message shows the certificate as failed, but the
            ' message itself is not displayed.
            If G_CERTIFIKAT.v_ERROR_Msg = "" Then
                TEXT_Cert = frmMAIN_CERT_OK
                bError_Cert = False
            Else
                TEXT_Cert = frmMAIN_CERT_ERROR
                bError_Cert = True
            End If

            Dim TEXT_PosProstor As String
            Dim bError_PosProstor As Boolean
            ' An empty premises code is shown as a dash and flagged as an error.
            If G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora = "" Then
                TEXT_PosProstor = frmMAIN_POSL_PROSTOR & " -"
                bError_PosProstor = True
            Else
                TEXT_PosProstor = frmMAIN_POSL_PROSTOR & " " & G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                bError_PosProstor = False
            End If

            Dim TEXT_Napratni As String
            Dim bError_Napratni As Boolean
            ' An empty device code is shown as a dash and flagged, in the same way as the premises
            ' code.
            If G_NAPLATNI_UREDJAJ_MP.OZNAKA = "" Then
                TEXT_Napratni = frmMAIN_NAP_UREDAJ & " -"
                bError_Napratni = True
            Else
                TEXT_Napratni = frmMAIN_NAP_UREDAJ & " " & G_NAPLATNI_UREDJAJ_MP.OZNAKA
                bError_Napratni = False
            End If

            ' The sequencing value is appended to the payment-device text so both share one label.
            ' For example, device code 2 gives the device caption, " 2", four spaces, then the
            ' sequencing caption and value.
            TEXT_Napratni &= "    " & frmMAIN_SLIJ & " " & G_POSLOVNI_PROSTOR_MP.SLJEDIVOST
            SetFiskalizacijaInfo(TEXT, bError, TEXT_Cert, bError_Cert, TEXT_PosProstor, bError_PosProstor, TEXT_Napratni, bError_Napratni)

            ' The warehouse and price-level labels are refreshed here as well, so one call updates
            ' the whole status area.
            SetSkladisteInfo()
            SetNivoCijenaInfo()

            'postavke fiskalizacije

            lblUnfiscal.Visible = varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK
            ' Calls the progress handler directly with null sender and arguments, so it runs once
            ' now instead of waiting for the first timer interval.
            bwUnsigned_ProgressChanged(Nothing, Nothing)
            If varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK Then StartUnsignedThread()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' pokretanje timera
    ''' </summary>
    Sub StartUnsignedThread()
        Try

            ' 600000 ms is 10 minutes between ticks.
            TimerUnsigned.Interval = 600000
            TimerUnsigned.Start()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' setiraj info
    ''' </summary>
    Sub SetFiskalizacijaInfo(inFiskText As String, inFiskError As Boolean, inCertText As String, inCertError As Boolean, inPoslProsText As String, inPoslProsError As Boolean, inNapUredajText As String, inNapUredajError As Boolean)
        Try
            lbl_fiskalizacija_settings.Text = inFiskText
            ' Each of the four labels takes its text as given and its colour from the matching
            ' flag: red for an error, khaki otherwise.
            If inFiskError Then
                lbl_fiskalizacija_settings.ForeColor = Color.Red
            Else
                lbl_fiskalizacija_settings.ForeColor = Color.Khaki
            End If

            lbl_certifikat_settings.Text = inCertText
            If inCertError Then
                lbl_certifikat_settings.ForeColor = Color.Red
            Else
                lbl_certifikat_settings.ForeColor = Color.Khaki
            End If

            lbl_nap_posl_prostor_settings.Text = inPoslProsText
            If inPoslProsError Then
                lbl_nap_posl_prostor_settings.ForeColor = Color.Red
            Else
                lbl_nap_posl_prostor_settings.ForeColor = Color.Khaki
            End If

            lbl_nap_uredaj_settings.Text = inNapUredajText
            If inNapUredajError Then
                lbl_nap_uredaj_settings.ForeColor = Color.Red
            Else
                lbl_nap_uredaj_settings.ForeColor = Color.Khaki
            End If

            ' Only index 0 (A4) and index 1 (POS) change the print button caption. Any other value
            ' leaves the previous text.
            If varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0 Then
                btnPrint.Text = "A4"
            ElseIf varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1 Then
                btnPrint.Text = "POS"
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prikaz aktivnog skladišta za prodaju
    ''' </summary>
    Sub SetSkladisteInfo()
        Try
            ' Warehouse ID 0 is treated as no warehouse selected and is shown in red.
            If G_MP_SKLADISTE.ID = 0 Then
                lblSkladiste.ForeColor = Color.Red
                lblSkladiste.Text = "Skladište: " & "NE"
            Else
                lblSkladiste.Text = "Skladište: " & G_MP_SKLADISTE.NAZIV
                lblSkladiste.ForeColor = Color.Khaki
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prikaz aktivnog nivoa cijena
    ''' </summary>
    Sub SetNivoCijenaInfo()
        Try
            ' The price level index is stored zero-based and shown one-based. For example, index 0
            ' shows "Nivo 1" and index 2 shows "Nivo 3".
            lbl_NivoCijena.Text = "Nivo cijena: " & "Nivo " & (G_Postavke_DB.FIN_CIJENE_NIVO_INDEX + 1).ToString
            lbl_NivoCijena.ForeColor = Color.Khaki

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Prikaz trenutnog nacina placanja
    ''' </summary>
    Sub SetNacinPlacanjaInfo()
        Try
            ' A positive ID means a payment type is chosen. Zero or a negative ID clears the
            ' label.
            If varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID > 0 Then
                lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            Else
                lblPaymentType.Text = ""
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private m_UnFiscalCount As Integer = -1

    '' BARCODE SCANNER
    Public Sub UC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            ' Each typed character is passed to the PS/2 listener only when the scanner is
            ' enabled. e.Handled is not touched, so the character still reaches the focused
            ' control.
            If varConfig_BARCODE_SCANNER.BarCode_IsUsed = True Then PS2_barcode_lisener.NewCharReceived(e.KeyChar)
        Catch ex As Exception
            ' Errors are written to the error file with a fixed code prefix instead of being
            ' shown, so typing is not interrupted by a message box.
            ErrorFileWrite("20080330" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '' BARCODE SCANNER
    Public Sub UC_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Both this method and frm_KeyDown handle the form's KeyDown, so both run for every key.
        ' Enter therefore also reaches frm_KeyDown, where it falls to ShowPrecaci.
        Try
            If varConfig_BARCODE_SCANNER.BarCode_IsUsed = True Then
                ' Enter tells the listener that the characters collected so far form one complete
                ' code.
                If e.KeyData = Keys.Enter Then PS2_barcode_lisener.EnterReceived()
            End If

        Catch ex As Exception
            ErrorFileWrite("20080331" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Function keys call the same handlers as the toolbar buttons, passing Nothing for sender and
    ''' args, so those handlers must not depend on them. End works like F5 and Delete clears all
    ''' items. Keys with no mapping go to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown


        If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.End Then
            btn_Zakljucak_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArtikli_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            btnUsluge_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Delete Then
            btnDeleteAll_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            btnR1_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F7 Then
            btnbtnKontakt_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F8 Then
            StartOptionChangePaymentType()
        ElseIf e.KeyCode = Keys.F9 Then
            btnNapomena_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F10 Then
            btnKontrolniCentar_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F11 Then
            btnLadica_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F12 Then
            btnLogin_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If


    End Sub

#Region "GRID"

    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown

        ' With no active row nothing is done. A missing active cell defaults to NAZIV, so the
        ' Column.Key checks below always have a cell to read.
        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        If grdStavke.ActiveCell Is Nothing Then grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("NAZIV")
        ' In the OPIS column every key except Tab is left to the cell editor, so Enter and the
        ' arrow keys edit the text instead of moving between cells.
        If grdStavke.ActiveCell.Column.Key = "OPIS" Then
            If (Not e.KeyCode = Keys.Tab) Then
                e.Handled = False
                Exit Sub
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the DELETE cell only marks the row as deleted, then recalculates the bill
            ' and gives focus back to the grid.
            If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                grdStavke.ActiveRow.Cells("DELETED").Value = True
                Recalculate_Bill()
                grdStavke.Focus()
                Exit Sub
            End If

            ' When KOLICINA_ON_ENTER_PRESS is set, Enter on NAZIV, CODE or ART_BAR_KOD jumps to
            ' the same row's package count or quantity cell. Edit mode is entered and left at
            ' once, so the target cell ends up active but not in edit mode.
            If (grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                grdStavke.Focus()
                If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL = True Then
                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PAK_NUM")
                Else
                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                End If
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
            Else
                ' Otherwise Enter moves one cell down. If that lands on the add-row template,
                ' editing starts on the new row.
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                If grdStavke.ActiveRow.IsAddRow Then EnterEditModeOnAddRow()
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' On the article-identifying columns Down is left unhandled, so the grid still
            ' processes it, and edit mode is started on the add row.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD" Then
                e.Handled = False
                EnterEditModeOnAddRow()
            Else
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                If grdStavke.ActiveRow.IsAddRow Then EnterEditModeOnAddRow()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up from an article-identifying column moves to the row above and activates its
            ' quantity cell. When FOCUS_PRICE_NO_VALUE_LIST is set and KOLICINA_ON_ENTER_PRESS is
            ' not, the price cell is activated instead. e.Handled stays false on this path.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD" Then
                If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                Else
                    If G_Postavke_LOCAL.FOCUS_PRICE_NO_VALUE_LIST = True Then
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)

                        ' MPC takes precedence when it is editable. Otherwise the discounted price
                        ' cell MPC_RABAT is used.
                        If grdStavke.ActiveRow.Cells("MPC").Activation = Activation.AllowEdit Then
                            grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("MPC")
                        Else
                            grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("MPC_RABAT")
                        End If
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    Else
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                        grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    End If
                End If
            Else
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                If grdStavke.ActiveRow.IsAddRow Then EnterEditModeOnAddRow()
            End If
        ElseIf e.KeyCode = Keys.Right Then
            ' Right and Left step through the grid's tab order and end editing, so the arrows move
            ' between cells rather than moving the text caret.
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)

        ElseIf e.KeyCode = Keys.Tab Then
            ' In mode 2 Tab is not handled here and keeps its default behaviour.
            If m_mode = 2 Then Exit Sub ' U MODU PREGLEDA NISAM DONIO

            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            Dim C As UltraGridCell = grdStavke.ActiveCell
            ' Keeps tabbing until a cell actually enters edit mode, which only happens on an
            ' editable cell. The loop also stops when tabbing fails at the last cell or no cell is
            ' active.
            Do Until C Is Nothing OrElse C.IsInEditMode
                ''Force non-editable cells to be skipped until you find an editable cell.
                If grdStavke.PerformAction(UltraGridAction.NextCellByTab) = False Then Exit Do

                ''Make sure the newly activated cell is in edit mode
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                ''Get a reference to the newly activated cell
                C = grdStavke.ActiveCell

                ''The loop continues until an editable cell is activated
            Loop

        End If
    End Sub

#End Region


#Region "KOPIRANJE"

    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click

        Try
            ' Get the ContextMenuStrip.     
            Dim menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            ' The strip's SourceControl is the control that was right-clicked, and its Text is
            ' what gets copied. Passing False means the clipboard data is not kept after the
            ' application exits. Any exception, such as a sender not owned by a ContextMenuStrip,
            ' is swallowed.
            Dim strip As ContextMenuStrip = CType(menu.Owner, ContextMenuStrip)
            ' Get the control that is displaying this context menu
            Dim sourceControl As Control = strip.SourceControl
            Clipboard.SetDataObject(sourceControl.Text, False)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnGridSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim FGS As New frm_GRID_SETTINGS(False)
            ' The grid appearance is reapplied only when the dialog returns OK. The dialog is
            ' disposed either way unless an exception occurs.
            If FGS.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
            FGS.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region

#Region "PISANE GRESKE NA FORMI"
    ''' <summary>
    ''' True until the article list has been opened once. It is passed to the article form's
    ''' constructor and then cleared by OpenArticalList.
    ''' </summary>
    Dim ART_LIST_SHOW_FIRST As Boolean = True
    Dim m_SAVE_ACTIVE As Boolean = True

    ''' <summary>
    ''' The decoded label is typed into the focused control with a trailing new line, so a scan acts
    ''' like keyboard input followed by Enter. The characters SendKeys reads as key commands (+ ^ % ~
    ''' braces and parentheses) are enclosed in braces so they are typed as literal text.
    ''' </summary>
    Private Sub OnBarcodeEvent(ByVal eventType As Int16, ByRef pscanData As String)
        Try
            ' The text between the datalabel tags holds space-separated hex values, which are
            ' turned into characters before being escaped and typed.
            Dim T As String = GetAsciFromHexSting(GetBetween(pscanData, "<datalabel>", "</datalabel>"))
            T = System.Text.RegularExpressions.Regex.Replace(T, "[+^%~{}()]", "{$0}")
            T &= vbNewLine
            SendKeys.SendWait(T)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Shared Function GetBetween(ByVal [this] As String, ByVal before As String, ByVal after As String) As String
        ' Returns the text between the first occurrence of before and the next occurrence of
        ' after. For example, "<a>xy</a>" with "<a>" and "</a>" gives num=0, num2=3, num3=5 and
        ' returns "xy". If either marker is missing, the result is "".
        Dim num As Integer = [this].IndexOf(before)
        If num = -1 Then
            Return ""
        End If
        Dim num2 As Integer = num + before.Length
        ' The search for the closing marker starts after the opening marker, so a closing marker
        ' that appears earlier is never matched.
        Dim num3 As Integer = [this].IndexOf(after, num2)
        If num = -1 OrElse num3 = -1 Then
            Return ""
        End If

        Return [this].Substring(num2, num3 - num2)
    End Function


    ''' <summary>
    ''' Takes space-separated hex values, each optionally prefixed with 0x. For example, "0x41 0x42"
    ''' becomes "AB". A part that fails to parse ends the loop, and the characters converted so far
    ''' are returned.
    ''' </summary>
    Public Shared Function GetAsciFromHexSting(ByVal sImput As String) As String
        Dim L As String = ""

        Try

            sImput = sImput.Replace("0x", "")
            Dim hexParts() As String = sImput.Split(" ")
            For i As Integer = 0 To hexParts.Length - 1
                ' Each value becomes one UTF-16 character, so values above FFFF throw and stop the
                ' conversion.
                L &= ChrW(Convert.ToInt32(hexParts(i), 16))
            Next
        Catch ex As Exception

        End Try

        Return L
    End Function

#End Region

    Private Sub TimerTime_Tick(sender As System.Object, e As System.EventArgs) Handles TimerTime.Tick
        Try
            ' Refreshes the clock labels on each tick, using day.month.year and 24-hour time.
            lbl_date.Text = Now.ToString("dd.MM.yyyy")
            lbl_Time.Text = Now.ToString("HH:mm:ss")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The article list form is built once with the full parameter set. Later calls only reset its
    ''' filter, search text, article type and add permission through SetTXT_Filter. The add
    ''' permission comes from whether the grid allows new rows. The product value list is reloaded
    ''' only if the list reports a change.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "", Optional iArtType As Integer = 4)
        Try
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, Not (grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No), -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", True, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, Not (grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No), ExitAfterSelect, iArtType)
            End If
            m_FRM_LIST_ARTICALS.ShowDialog()
            If m_FRM_LIST_ARTICALS.ISChanged = True Then LoadProductsValueList()
            ART_LIST_SHOW_FIRST = False

            ' Focus is adjusted only when the grid has a bottom add-row template. With
            ' ExitAfterSelect it moves to the price cell, the quantity cell or the add row,
            ' following the same settings as the Up key. Without ExitAfterSelect it always goes to
            ' the add row.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom Then
                If ExitAfterSelect = True Then
                    If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                        If G_Postavke_LOCAL.FOCUS_PRICE_NO_VALUE_LIST = True Then

                            If grdStavke.ActiveRow.Cells("MPC").Activation = Activation.AllowEdit Then
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("MPC")
                            Else
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("MPC_RABAT")
                            End If
                            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                            grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)

                        Else
                            If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                                grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                            Else
                                EnterEditModeOnAddRow()

                            End If
                        End If

                    Else
                        If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                            grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                            grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                        Else
                            EnterEditModeOnAddRow()
                        End If
                    End If
                Else
                    EnterEditModeOnAddRow()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs)
        Try
            ' The bill is printed only in mode 2. With preview enabled the report opens in a
            ' dialog. Otherwise it is filled into a LocalReport and sent straight to the printer
            ' through BASE_PrintReport.
            If m_mode = 2 Then
                If My.Settings.ShowReportPreview Then
                    m_frmRep = New frm_Report
                    If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                        m_frmRep.ShowDialog()
                        ' A new background worker is created and started after every successful
                        ' report fill, in both the preview and direct print branches.
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                Else
                    Dim ir As New Microsoft.Reporting.WinForms.LocalReport
                    Dim ifisk As New frm_Report
                    If ifisk.FIN_ISPIS_Racun(ir, m_Bill, False, False, False) Then
                        Dim iPrintReport As New BASE_PrintReport
                        iPrintReport.PrintReport(ir, 1, "", "")
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                    ifisk.Dispose()
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            pan1.BackColor = mod_Global.Var_Color_FormBackground
            ' The colours are set after InitializeComponent so they override the designer values.
            pan3.BackColor = mod_Global.Var_Color_PanelBackground
            Me.BackColor = mod_Global.Var_Color_FormBackground


            ' The tooltips are fixed strings set here rather than in the designer.
            Me.ttInfo.SetToolTip(Me.btnBillList, "Zadnji račun")
            Me.ttInfo.SetToolTip(Me.btnGridSettings, "Postavke vidljivosti kolona")
            Me.ttInfo.SetToolTip(Me.btnDiscount, "Popust na sve stavke")

            ' Sets mode 3 first, then fills the status labels, the payment type and the title,
            ' then calls SetSkeners. An exception skips the remaining steps and is shown in a
            ' message box, but the form is still constructed.
            SetMode(3)
            DisplayFiskalizacijaInfo()
            SetNacinPlacanjaInfo()
            DisplayTitleCaptation()
            SetSkeners()
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class

' Runs the keyboard and command side of a touch point-of-sale form. Form key presses become
' shortcut commands or are routed into the search box, and grid key presses move between item
' cells. Scanner input is turned into typed keystrokes. Buttons open dialogs for the company, the
' payment type, the article list and the control centre, and each writes its choice into m_Bill
' and the on-screen labels. Several paths share m_mode, m_Bill and the reused article-list form,
' and a settings reload re-runs the same display setup the constructor performs.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports DRATATO.mod_Language
Imports DRATATO
Imports System.ComponentModel
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports Microsoft.Reporting.WinForms
Imports DRATATO.mod_Log

Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False 'VARIBLA KOJA KAZUJE NA PROMJENE U FORMI

    Private m_UnFiscalCount As Integer = -1
    Public V_razmakMedjuBotunima As Integer = 5
    ''' <summary>
    ''' Only the first construction of the article list reads this flag, and OpenArticalList clears
    ''' it after the first dialog closes.
    ''' </summary>
    Private ART_LIST_SHOW_FIRST As Boolean = True 'podrazomjeva se da prvi puta prikazujem formu lisu articala :)
    Private m_SAVE_ACTIVE As Boolean = True


    ''' <summary>
    ''' Fills four status labels in pairs: each text is shown as given, in red when its error flag
    ''' is set and in khaki otherwise.
    ''' </summary>
    Public Sub SetFiskalizacijaInfo(ByVal inFiskText As String, ByVal inFiskError As Boolean, ByVal inCertText As String, ByVal inCertError As Boolean, ByVal inPoslProsText As String, ByVal inPoslProsError As Boolean,
                                    ByVal inNapUredajText As String, ByVal inNapUredajError As Boolean)
        Try
            Me.lbl_fiskalizacija_settings.Text = inFiskText
            If inFiskError Then Me.lbl_fiskalizacija_settings.ForeColor = Color.Red Else Me.lbl_fiskalizacija_settings.ForeColor = Color.Khaki
            Me.lbl_certifikat_settings.Text = inCertText
            If inCertError Then Me.lbl_certifikat_settings.ForeColor = Color.Red Else Me.lbl_certifikat_settings.ForeColor = Color.Khaki

            Me.lbl_nap_posl_prostor_settings.Text = inPoslProsText
            If inPoslProsError Then Me.lbl_nap_posl_prostor_settings.ForeColor = Color.Red Else Me.lbl_nap_posl_prostor_settings.ForeColor = Color.Khaki

            Me.lbl_nap_uredaj_settings.Text = inNapUredajText
            If inNapUredajError Then Me.lbl_nap_uredaj_settings.ForeColor = Color.Red Else Me.lbl_nap_uredaj_settings.ForeColor = Color.Khaki
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the configured default payment name only when its ID is positive; zero or negative
    ''' leaves the label blank.
    ''' </summary>
    Public Sub SetNacinPlacanjaInfo()
        Try
            If varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID > 0 Then
                Me.lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            Else
                Me.lblPaymentType.Text = ""
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes each typed character to the PS2 barcode listener, but only while the scanner is
    ''' enabled in config; failures go to the error file under a fixed tag and are never shown to
    ''' the user.
    ''' </summary>
    Public Sub UC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If varConfig_BARCODE_SCANNER.BarCode_IsUsed Then Me.PS2_barcode_lisener.NewCharReceived(e.KeyChar)
        Catch ex As Exception
            ErrorFileWrite("20080330" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Also handles Me.KeyDown, alongside frm_KeyDown, so Enter both completes a scanner read here
    ''' and goes through the shortcut routing there.
    ''' </summary>
    Public Sub UC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If varConfig_BARCODE_SCANNER.BarCode_IsUsed Then
                If e.KeyData = Keys.Enter Then
                    Me.PS2_barcode_lisener.EnterReceived()
                End If
            End If
        Catch ex As Exception
            ErrorFileWrite("20080331" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Function keys map to button handlers called with Nothing arguments, so those handlers must
    ''' not rely on sender or e.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
        ElseIf Not e.Control And Not Me.txtSearch.Focused Then
            Me.ActiveControl = Me.txtSearch

            ' Keys values equal the character codes here, so Keys.A (65) gives "A"; letters always
            ' arrive upper case.
            If e.KeyValue >= Keys.A And e.KeyValue <= Keys.Z Then
                Me.txtSearch.Text = Chr(e.KeyValue)
            ElseIf e.KeyValue >= Keys.D0 And e.KeyValue <= Keys.D9 Then
                ' Keys.D0 is 48, so D7 (55) gives Math.Abs(48 - 55) = 7; NumPad0 is 96, so NumPad7
                ' (103) gives 7.
                Me.txtSearch.Text = Math.Abs(48 - e.KeyValue).ToString
            ElseIf e.KeyValue >= Keys.NumPad0 And e.KeyValue <= Keys.NumPad9 Then
                Me.txtSearch.Text = Math.Abs(96 - e.KeyValue).ToString
            End If
            ' Puts the caret after the inserted character so the next keystrokes append instead of
            ' overwrite.
            Me.txtSearch.Select(Me.txtSearch.Text.Length, 0)
        Else
            ' Reached when Ctrl is held or the search box already has focus.
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        If Me.grdStavke.ActiveRow IsNot Nothing Then
            ' A row can be active with no active cell, and reading Column.Key below would then
            ' fail, so NAZIV becomes the default cell.
            If Me.grdStavke.ActiveCell Is Nothing Then Me.grdStavke.ActiveCell = Me.grdStavke.ActiveRow.Cells("NAZIV")

            ' In the OPIS column every key except Tab is left to the grid's own handling.
            If Me.grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso Not e.KeyCode = Keys.Tab Then
                e.Handled = False
                Exit Sub
            Else
                If e.KeyCode = Keys.Enter Then
                    e.Handled = True
                    If Me.grdStavke.ActiveCell.Column.Key = "DELETE" Then
                        ' Enter on the DELETE column only marks the row as deleted, and the totals
                        ' are then recalculated.
                        Me.grdStavke.ActiveRow.Cells("DELETED").Value = True
                        Recalculate_Bill()
                        Me.grdStavke.Focus()
                    ElseIf (Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Or Me.grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                        If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL Then
                            Me.grdStavke.ActiveCell = Me.grdStavke.ActiveRow.Cells("PAK_NUM")
                        Else
                            Me.grdStavke.ActiveCell = Me.grdStavke.ActiveRow.Cells("QUANTITY")
                        End If
                        Me.grdStavke.PerformAction(CType(35, UltraGridAction), False, False)
                        Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    Else
                        ' Otherwise Enter acts like moving down one cell, and reaching the add row
                        ' starts editing there.
                        Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
                        Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        If Me.grdStavke.ActiveRow.IsAddRow Then
                            EnterEditModeOnAddRow()
                        End If
                    End If

                ElseIf e.KeyCode = Keys.Down Then
                    ' Up and Down in the name and code columns stay with the grid's default
                    ' handling rather than moving cells.
                    If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Or Me.grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD" Then
                        e.Handled = False
                        Exit Sub
                    Else
                        e.Handled = True
                        Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
                        Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        If Me.grdStavke.ActiveRow.IsAddRow Then
                            EnterEditModeOnAddRow()
                        End If
                    End If

                ElseIf e.KeyCode = Keys.Up Then
                    If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Or Me.grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD" Then
                        e.Handled = False
                        Exit Sub
                    Else
                        e.Handled = True
                        Me.grdStavke.PerformAction(UltraGridAction.AboveCell)
                        Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                    End If

                ElseIf e.KeyCode = Keys.Right Then
                    e.Handled = True
                    Me.grdStavke.PerformAction(UltraGridAction.NextCell)
                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                ElseIf e.KeyCode = Keys.Left Then
                    e.Handled = True
                    Me.grdStavke.PerformAction(UltraGridAction.PrevCell)
                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                ElseIf e.KeyCode = Keys.Tab Then
                    If m_mode = 2 Then Exit Sub 'u modu pretrage necemo imati tab na grdStavke --> ima kupca .....
                    e.Handled = True
                    Me.grdStavke.PerformAction(UltraGridAction.NextCell)
                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                    Dim ac As UltraGridCell = Me.grdStavke.ActiveCell
                    ' Tab keeps stepping forward until a cell actually enters edit mode, skipping
                    ' cells that refuse editing. It stops when NextCell returns False at the last
                    ' cell or when no cell is active.
                    While ac IsNot Nothing AndAlso Not ac.IsInEditMode
                        If Not Me.grdStavke.PerformAction(UltraGridAction.NextCell) Then Exit While
                        Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        ac = Me.grdStavke.ActiveCell
                    End While

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the text of whichever control the context menu was opened on; any failure, such as a
    ''' sender that is not a menu item, is ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, _
        KopirajToolStripMenuItem2.Click
        Try
            Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim sourceControl As ContextMenuStrip = CType(tsmi.Owner(), ContextMenuStrip)
            ' False means the clipboard data is not kept after the application exits.
            Clipboard.SetDataObject(sourceControl.SourceControl.Text, False)
        Catch
        End Try
    End Sub

    Private Sub btnGridSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Acts only when m_mode is 2. The bill goes either to a preview dialog or straight to the
    ''' printer, depending on the ShowReportPreview setting.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If m_mode = 2 Then
                If My.Settings.ShowReportPreview Then
                    m_frmRep = New frm_Report
                    ' Nothing is shown, printed or saved unless FIN_ISPIS_Racun returns True.
                    If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                        m_frmRep.ShowDialog()
                        ' A new BackgroundWorker is created and started after each successful
                        ' preview or print.
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                Else
                    Dim report As New LocalReport()
                    Dim rep As New frm_Report
                    If rep.FIN_ISPIS_Racun(report, m_Bill, False, False, False) Then
                        Dim rp As New BASE_PrintReport
                        rp.PrintReport(report, 1, "", "")
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The form scales to the screen's font (AutoScaleMode Font), but Mono's SplitContainer keeps its splitter in the
    ''' designer's pixels: the fixed top panel is scaled here as its children are, so ZAKLJUČAK (anchored top and bottom)
    ''' keeps its height under the totals.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        ' The distance is scaled by the height factor, for example 100 px at factor 1.25 becomes
        ' 125 px; CInt rounds to the nearest integer.
        SplitContainer1.SplitterDistance = CInt(SplitContainer1.SplitterDistance * factor.Height)
    End Sub

    Public Sub New()

        ' Runs the same display steps as a settings reload from the control centre, apart from
        ' SetDataGridAppearence.
        Try
            InitializeComponent()
            ' The mode is set before the info labels and article tabs are filled. Any exception
            ' here is shown, leaving the form as far as it got.
            SetMode(3)
            Me.DisplayFiskalizacijaInfo()
            Me.SetNacinPlacanjaInfo()
            Me.DisplayTitleCaptation()
            Me.SetArticleListIntoTabs()
            Me.SetSkeners()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The article-list form is created once and then reused; later calls only reset its filter,
    ''' add-new flag, exit-after-select flag and article type through SetTXT_Filter.
    ''' </summary>
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional ByVal iSearchFild As Integer = 3, Optional ByVal sSearchTxt As String = "", Optional ByVal iArtType As Integer = 4)
        Try
            If m_FRM_LIST_ARTICALS Is Nothing Then
                ' The third argument is True whenever the item grid allows adding rows.
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, Not Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", True, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, Not Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No, ExitAfterSelect, iArtType)
            End If

            m_FRM_LIST_ARTICALS.ShowDialog()
            ' The product value list is reloaded only when the article list reports a change.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                Me.LoadProductsValueList()
            End If
            ART_LIST_SHOW_FIRST = False
            ' With a fixed add row on top, focus goes back to editing that row, ready for the next
            ' item.
            If Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then
                EnterEditModeOnAddRow()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any exception is shown, and a failing step skips every step after it.
    ''' </summary>
    Public Sub ReloadALLSettings()

        Try
            DRATATO.mod_Functions.LoadPostavkeLocal()
            Load_Postavke_RM()
            Init_Config_CERTIFIKAT()
            Init_Config_GetCertificate()
            Init_Config_Fiskalizacija()
            Init_Config_BARCODE_SCANNER()
            Init_Config_IZGLED_RACUNA()
            Init_Config_DISPLAY_KUPAC()
            Init_Config_POS_printer_MAIN()
            Init_Config_Maloprodaja()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKontrolniCentar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKontrolniCentar.Click
        ' This runs before the Try, so an exception here propagates instead of being shown by the
        ' message box below.
        Me.SetDataGridAppearence()

        Try
            Dim Kont_Centar As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
            Kont_Centar.ShowDialog()
            ' The settings are reloaded and the labels, grid, article tabs and scanners rebuilt
            ' only when the control centre asks for a reload.
            If Kont_Centar.m_RELOAD_SETTINGS = True Then
                ReloadALLSettings()

                Me.DisplayFiskalizacijaInfo()
                Me.SetNacinPlacanjaInfo()
                Me.DisplayTitleCaptation()
                Me.SetDataGridAppearence()
                Me.SetArticleListIntoTabs()
                Me.SetSkeners()
            End If
            Kont_Centar.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a scanner event into keystrokes so a scanned code goes through the same keyboard
    ''' handling as typed input.
    ''' </summary>
    Private Sub OnBarcodeEvent(ByVal eventType As Short, ByRef pscanData As String)
        Try
            Dim sBarCode As String = GetBetween(pscanData, "<datalabel>", "</datalabel>")
            ' Each SendKeys special character is wrapped in braces so it is typed literally, and
            ' CRLF adds a final Enter. For example, "0x41 0x2B" becomes "A+", which is sent as
            ' "A{+}" followed by Enter.
            sBarCode = System.Text.RegularExpressions.Regex.Replace(GetAsciFromHexSting(sBarCode), "[+^%~(){}\[\]]", "{$0}") & vbCrLf   'nakon stavljamo enter odnosno prelazimo u novi red

            SendKeys.SendWait(sBarCode)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text between the first "before" and the first "after" found after it. For
    ''' example, "x&lt;a&gt;12&lt;/a&gt;" with "&lt;a&gt;" and "&lt;/a&gt;" gives start 1, finish 4
    ''' and end 6, returning "12". If either marker is missing, the result is an empty string.
    ''' </summary>
    Public Shared Function GetBetween(ByVal [this] As String, ByVal before As String, ByVal after As String) As String
        Dim start As Integer = [this].IndexOf(before)
        Dim finish As Integer = start + before.Length
        Dim [end] As Integer = If(start = -1, -1, [this].IndexOf(after, finish))

        If start = -1 OrElse [end] = -1 Then
            Return ""
        Else
            Return [this].Substring(finish, [end] - finish)
        End If
    End Function

    ''' <summary>
    ''' Reads space-separated hex tokens, with or without "0x", as character codes. If a token fails
    ''' to parse, for instance an empty token from a double space, the loop stops and the characters
    ''' converted so far are returned.
    ''' </summary>
    Public Shared Function GetAsciFromHexSting(ByVal sImput As String) As String
        Dim sOutput As String = ""

        Try
            sImput = sImput.Replace("0x", "")
            Dim arrayHex As String() = sImput.Split(" "c)

            For i As Integer = 0 To arrayHex.Length - 1
                sOutput = sOutput & ChrW(Convert.ToInt32(arrayHex(i), 16))
            Next


        Catch ex As Exception
        End Try
        Return sOutput
    End Function

    ''' <summary>
    ''' Company details are applied only when the picker returns OK with a positive company ID.
    ''' </summary>
    Private Sub btnR1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_H3_R1.Click
        Try
            Dim chl As New frm_BASE_CompanyList(1, True, False)
            If chl.ShowDialog = Windows.Forms.DialogResult.OK Then
                If chl.CHOSED_COMPANY_ID > 0 Then
                    m_Bill.COMPANY_NAME = chl.CHOSED_COMPANY_NAME
                    Me.lblCompany.Text = chl.CHOSED_COMPANY_NAME & ", " & chl.CHOSED_COMPANY_ADDRESS & ", OIB: " & chl.CHOSED_COMPANY_OIB
                    m_Bill.COMPANY_ID = chl.CHOSED_COMPANY_ID


                    ' When a head company exists and FIN_AUTO_RABAT is on, the discount comes from
                    ' the head company; otherwise the chosen company's own discount is used.
                    If chl.HEAD_COMPANY_ID > 0 And mod_Global.G_Postavke_DB.FIN_AUTO_RABAT Then
                        m_COMPANY_RABAT = GetCompanyRbat(chl.HEAD_COMPANY_ID)
                    Else
                        m_COMPANY_RABAT = chl.CHOSED_COMPANY_RABAT
                    End If

                    ' The bill type is rechecked after the company is set on m_Bill.
                    CheckBillType()

                    ' Existing items are offered the discount only if it is positive and the grid
                    ' has rows; new items are not touched here.
                    If m_COMPANY_RABAT > 0 And Me.grdStavke.Rows.Count > 0 Then
                        If MessageBox.Show("Za firmu je odobren popust od " & DoubleToString(m_COMPANY_RABAT) & " %." & vbCrLf & "Želite li unesenim stavkama dodjeliti popust? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.None) = Windows.Forms.DialogResult.Yes Then
                            Dim iCounstRow As Integer
                            For iCounstRow = 0 To Me.grdStavke.Rows.Count - 1
                                Try
                                    ' A failure on one row is ignored so the remaining rows still
                                    ' receive the discount.
                                    Me.grdStavke.Rows(iCounstRow).Cells("RABAT").Value = m_COMPANY_RABAT
                                Catch ex As Exception

                                End Try

                            Next

                        End If

                    End If


                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_H5_NP.Click
        StartOptionChangePaymentType()
    End Sub

    ''' <summary>
    ''' Returns True only when a payment type with a positive ID is chosen. Both callers in this
    ''' form, F8 and the NP button, ignore the result.
    ''' </summary>
    Public Function StartOptionChangePaymentType() As Boolean
        StartOptionChangePaymentType = False
        Try
            Dim chl As New frm_BASE_PaymentTypeista(True, False, False, False, False)
            If chl.ShowDialog = Windows.Forms.DialogResult.OK Then
                If chl.CHOSED_PT_ID > 0 Then
                    m_Bill.PAYMENT_TYPE = chl.CHOSED_PT_NAME
                    Me.lblPaymentType.Text = chl.CHOSED_PT_NAME
                    m_Bill.PAYMENT_TYPE_ID = chl.CHOSED_PT_ID
                    m_Bill.PAYMENT_TYPE_FISKAL_SIGN = chl.CHOSED_PT_FISKAL_SIGN
                    ' The same fiscal sign is stored in both PAYMENT_TYPE_FISKAL_SIGN and
                    ' Fisk_fis_np.
                    m_Bill.Fisk_fis_np = chl.CHOSED_PT_FISKAL_SIGN
                    StartOptionChangePaymentType = True

                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Function

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reached through F12; the form only raises Logoff and leaves the handling to its
        ' subscribers.
        RaiseEvent Logoff()
    End Sub

    Private Sub btn_Zakljucak_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Zakljucak.Click
        ' Shared by the button and the F5 and End keys.
        StartOption_ZAKLJUCIVANJE_RACUNA()
    End Sub

End Class

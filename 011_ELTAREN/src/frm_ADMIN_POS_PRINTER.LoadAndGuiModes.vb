' Shows and edits the main POS printer settings, with the form starting in read-only mode.
' LoadData switches the form to mode 2. It makes sure the shared main printer config object exists
' and copies its fields into the controls, showing blanks where the object holds -1 or 0. Edit is
' allowed only for an admin user and moves SetMode to mode 1, which unlocks the controls. Save
' runs ValidateFields, SetData, SaveNewConfigParams, a config reload and LoadData in that order,
' so after a successful save the form is back in read-only mode showing the reloaded values. The
' interface combo is bound to a table of codes 10 to 40 built in the constructor, and LoadData
' uses the same codes to choose which panels are visible.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Log
Imports DRATATO.Mod_Main

Partial Public Class frm_ADMIN_POS_PRINTER
    Inherits System.Windows.Forms.Form

    '============================================================================================
    Public str_frm_SelListSmall_Caption_BILL_PRINT_SELECT As String = "Odabir ispisa računa"
    Public FormClose_OK As Boolean = False
    Public ISChanged As Boolean = False
    '============================================================================================


    Public Sub LoadData()
        ' Any exception here is shown in a message box, which can leave the controls only partly
        ' filled.
        Try
            ' Read-only mode is applied before any values are copied, so a reload after Save
            ' always ends with the controls locked and the read-only caption shown.
            SetMode(2) 'read only
            ' The shared config is initialised only when it has not been built yet; afterwards the
            ' existing object is reused.
            If varConfig_InfoObjPrintMain Is Nothing Then
                Init_Config_POS_printer_MAIN()
            End If
            CurPrintInfoObject = varConfig_InfoObjPrintMain
            ' If initialisation still produced no object, the method stops and the controls keep
            ' whatever they showed before.
            If CurPrintInfoObject Is Nothing Then Exit Sub

            'SELECT PRINTER INTERFACE
            Select Case CurPrintInfoObject.CurrentPRINTER_INTERFACE

                ' These codes match Interface_Const in Get_PrinterInterface_DataTable. Codes 10
                ' and 20 show the old-printer panel, 30 shows only the folder button, and 40 shows
                ' the Windows driver panel. Any other code leaves the combo text and panel
                ' visibility unchanged.
                Case 10
                    cmbSucelje.Text = str_Podes_Tiskaci_Interface_COM
                    Me.panel_old_printer.Visible = True
                    Me.panel_windows_printer.Visible = False
                    Me.btnMapaIspisa.Visible = False

                Case 20
                    cmbSucelje.Text = str_Podes_Tiskaci_Interface_LPT
                    Me.panel_old_printer.Visible = True
                    Me.panel_windows_printer.Visible = False
                    Me.btnMapaIspisa.Visible = False

                Case 30
                    cmbSucelje.Text = str_Podes_Tiskaci_Interface_FILE
                    Me.panel_old_printer.Visible = False
                    Me.panel_windows_printer.Visible = False
                    Me.btnMapaIspisa.Visible = True

                Case 40
                    cmbSucelje.Text = str_Podes_Tiskaci_Interface_DRIVER
                    Me.panel_old_printer.Visible = False
                    Me.panel_windows_printer.Visible = True
                    Me.btnMapaIspisa.Visible = False

            End Select


            'PORT NUMBER
            If CurPrintInfoObject.CurrentPRINTER_PORT = -1 Then
                ' A port of -1 means unset and is shown blank, so ValidateFields treats it as
                ' missing for the COM and LPT interfaces.
                txt_port_nr.Text = ""
            Else
                txt_port_nr.Text = CurPrintInfoObject.CurrentPRINTER_PORT
            End If

            'SELECT SPEED
            If CurPrintInfoObject.CurrentPRINTER_PORT_SPEED = -1 Then
                cmbPortSpeed.Text = ""
            Else
                ' Setting Text on the bound speed combo picks the row whose displayed value
                ' matches, for example 9600; -1 is shown blank and then fails COM validation.
                cmbPortSpeed.Text = CurPrintInfoObject.CurrentPRINTER_PORT_SPEED
            End If

            'pisac ID i naziv
            If CurPrintInfoObject.CurrentPRINTER_ID = -1 Then
                ' With ID -1 the ID label still shows -1, but the name and description are
                ' cleared. The empty name label then makes ValidateFields ask for a printer type
                ' under COM or LPT.
                lbl_pisac_ID.Text = CurPrintInfoObject.CurrentPRINTER_ID
                lblPisac_COM_LPT.Text = ""
                lbl_printer_description.Text = ""
            Else
                lbl_pisac_ID.Text = CurPrintInfoObject.CurrentPRINTER_ID
                lblPisac_COM_LPT.Text = CurPrintInfoObject.CurrentPRINTER_NAME
                lbl_printer_description.Text = CurPrintInfoObject.CurrentPRINTER_OPIS
            End If

            'priner delay
            If CurPrintInfoObject.CurrentPRINTER_PrintDelay_ms = 0 Then
                ' For the print delay, 0 means unset and is shown blank, unlike most other fields
                ' here, which use -1.
                txt_kasnjenje_tiska.Text = ""
            Else
                txt_kasnjenje_tiska.Text = CurPrintInfoObject.CurrentPRINTER_PrintDelay_ms
            End If

            'KODNA STRANICA
            If CurPrintInfoObject.CurrentPRINTER_KODNA_STRANICA = -1 Then
                txt_kodna_stranica.Text = ""
            Else
                txt_kodna_stranica.Text = CurPrintInfoObject.CurrentPRINTER_KODNA_STRANICA
            End If

            'IZBACI SPECIJALNE ZNAKOVE opcija ispis
            cbSpecCharCorrection.Checked = CurPrintInfoObject.CurrentPRINTER_CORRECT_CHARS

            ' The D/N label stands in for the checkbox in read-only mode, because the checkbox is
            ' visible only in edit mode.
            If CurPrintInfoObject.CurrentPRINTER_CORRECT_CHARS Then
                lblSpecCharCorrection.Text = str_D
            Else
                lblSpecCharCorrection.Text = str_N
            End If


            'BROJ PRAZNIH LINIJA
            If CurPrintInfoObject.CurrentPRINTER_BR_PRAZNIH_LINIJA = -1 _
                    Or CurPrintInfoObject.CurrentPRINTER_BR_PRAZNIH_LINIJA = 0 Then
                ' Both -1 and 0 blank lines are shown as an empty box, so a stored 0 cannot be
                ' told apart from unset.
                txt_BrojPraznihLinija.Text = ""
            Else
                txt_BrojPraznihLinija.Text = CurPrintInfoObject.CurrentPRINTER_BR_PRAZNIH_LINIJA
            End If

            ' The driver printer name is written straight into the combo text, so it shows even
            ' when it is not one of the bound rows.
            cmbNnazivPrinteraDriver.Text = CurPrintInfoObject.WinCurrentPRINTER_Name


            txt_font_normal.Text = CurPrintInfoObject.WinCurrentPRINTER_FontNormal_NAME
            ' A font size of -1 is shown blank; under the driver interface, a blank size makes
            ' ValidateFields fail.
            If Not (CurPrintInfoObject.WinCurrentPRINTER_FontNormal_Size = -1) Then
                txt_size_font_normal.Text = CurPrintInfoObject.WinCurrentPRINTER_FontNormal_Size
            Else
                txt_size_font_normal.Text = ""
            End If

            txt_font_bold_1.Text = CurPrintInfoObject.WinCurrentPRINTER_FontBold1_NAME
            If Not (CurPrintInfoObject.WinCurrentPRINTER_FontBold1_Size = -1) Then
                txt_size_font_bold_1.Text = CurPrintInfoObject.WinCurrentPRINTER_FontBold1_Size
            Else
                txt_size_font_bold_1.Text = ""
            End If

            txt_font_bold_2.Text = CurPrintInfoObject.WinCurrentPRINTER_FontBold2_NAME
            If Not (CurPrintInfoObject.WinCurrentPRINTER_FontBold2_Size = -1) Then
                txt_size_font_bold_2.Text = CurPrintInfoObject.WinCurrentPRINTER_FontBold2_Size
            Else
                txt_size_font_bold_2.Text = ""
            End If

            ' For width and left margin, 0 means unset and is shown blank.
            If CurPrintInfoObject.FOOL_WIDTH_DRIVER_POS <> 0 Then
                txtWidth.Text = CurPrintInfoObject.FOOL_WIDTH_DRIVER_POS
            Else
                txtWidth.Text = ""
            End If
            If CurPrintInfoObject.LEFT_MARGIN_DRIVER <> 0 Then
                txtLeftMargin.Text = CurPrintInfoObject.LEFT_MARGIN_DRIVER
            Else
                txtLeftMargin.Text = ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' In read-only mode the second split panel is expanded and only Edit and Close are visible.
    ''' Every text box and combo gets False as its first argument, where edit mode passes True.
    ''' </summary>
    Public Sub SetGUIMode_ReadOnly()
        ' Focus goes to Close, so pressing Enter in this mode acts on a button that exists here.
        ActiveControl = btnClose
        Me.SplitContainer1.Panel2Collapsed = False

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnFontBold1.Visible = False
        btnFontBold2.Visible = False
        btnFontNormal.Visible = False
        btnListPrinters.Visible = False

        cbSpecCharCorrection.Visible = False
        lblSpecCharCorrection.Visible = True

        SET_GUI_TEXTBOX(Me.txt_BrojPraznihLinija, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_font_bold_1, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_font_bold_2, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_font_normal, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_kasnjenje_tiska, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_kodna_stranica, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_port_nr, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_size_font_bold_1, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_size_font_bold_2, False, False, False)
        SET_GUI_TEXTBOX(Me.txt_size_font_normal, False, False, False)
        SET_GUI_TEXTBOX(Me.txtWidth, False, False, False)
        SET_GUI_TEXTBOX(Me.txtLeftMargin, False, False, False)


        SET_GUI_COMBO(Me.cmbNnazivPrinteraDriver, False, False)
        SET_GUI_COMBO(Me.cmbPortSpeed, False, False)
        SET_GUI_COMBO(Me.cmbSucelje, False, False)

    End Sub


    ''' <summary>
    ''' Edit mode mirrors read-only mode: the second split panel is collapsed, Save, Cancel and the
    ''' picker buttons appear, and every text box and combo gets True as its first argument.
    ''' </summary>
    Public Sub SetGUIMode_Edit()
        ActiveControl = cmbSucelje
        Me.SplitContainer1.Panel2Collapsed = True

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnFontBold1.Visible = True
        btnFontBold2.Visible = True
        btnFontNormal.Visible = True
        btnListPrinters.Visible = True

        cbSpecCharCorrection.Visible = True
        lblSpecCharCorrection.Visible = False

        SET_GUI_TEXTBOX(Me.txt_BrojPraznihLinija, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_font_bold_1, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_font_bold_2, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_font_normal, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_kasnjenje_tiska, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_kodna_stranica, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_port_nr, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_size_font_bold_1, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_size_font_bold_2, True, False, False)
        SET_GUI_TEXTBOX(Me.txt_size_font_normal, True, False, False)
        SET_GUI_TEXTBOX(Me.txtWidth, True, False, False)
        SET_GUI_TEXTBOX(Me.txtLeftMargin, True, False, False)

        SET_GUI_COMBO(Me.cmbNnazivPrinteraDriver, True, False)
        SET_GUI_COMBO(Me.cmbPortSpeed, True, False)
        SET_GUI_COMBO(Me.cmbSucelje, True, False)
    End Sub


    ''' <summary>
    ''' The mode is stored before branching so btnEdit_Click can check it later. Mode 3, or any
    ''' value other than 1 or 2, changes only the stored mode and leaves the controls as they are.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            If mode = 3 Then
                'EMPTY MODE
                'NEED TO BE SET MANUALLY
            ElseIf mode = 2 Then
                'READ ONLY MODE
                SetGUIMode_ReadOnly()
                Me.Text = "Detalji postavki POS printera"
            ElseIf mode = 1 Then
                'EDIT MODE
                SetGUIMode_Edit()
                Me.Text = "Izmjena postavki POS printera"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Sub ClearData()

    End Sub

    ''' <summary>
    ''' Starts as True and is set to False by the first failing check for the selected interface.
    ''' Within COM and LPT, only the first missing field is reported and focused. The FILE interface
    ''' and any unlisted text pass with no checks.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        ValidateFields = True
        Try

            Dim str1 As String = ""

            Select Case cmbSucelje.Text

                Case str_Podes_Tiskaci_Interface_COM
                    ' A blank printer-name label, filled by LoadData or by picking a printer,
                    ' counts as no printer type chosen.
                    If lblPisac_COM_LPT.Text.Trim = "" Then
                        str1 = "Odaberite tip pisača."
                        btnListPrinters.Focus()
                        ValidateFields = False

                    ElseIf Me.txt_port_nr.Text.Trim = "" Then
                        str1 = "Odaberite broj COM porta."
                        Me.txt_port_nr.Focus()
                        ValidateFields = False
                    ElseIf Me.cmbPortSpeed.Text.Trim = "" Then
                        str1 = "Odaberite brzinu pisača."
                        Me.cmbPortSpeed.Focus()
                        ValidateFields = False
                    End If


                Case str_Podes_Tiskaci_Interface_LPT
                    If lblPisac_COM_LPT.Text.Trim = "" Then
                        str1 = "Odaberite tip pisača."
                        btnListPrinters.Focus()
                        ValidateFields = False
                    ElseIf txt_port_nr.Text.Trim = "" Then
                        str1 = "Odaberite broj COM porta."
                        txt_port_nr.Focus()
                        ValidateFields = False
                    End If

                Case str_Podes_Tiskaci_Interface_DRIVER
                    If cmbNnazivPrinteraDriver.Text.Trim = "" _
                            Or txt_font_normal.Text.Trim = "" _
                            Or txt_size_font_normal.Text.Trim = "" _
                            Or txt_font_bold_1.Text.Trim = "" _
                            Or txt_size_font_bold_1.Text.Trim = "" _
                            Or txt_font_bold_2.Text.Trim = "" _
                            Or txt_size_font_bold_2.Text.Trim = "" Then
                        str1 = str_Podes_Tiskaci_Msgbox_ERROR_DRIVER
                        ' Focus goes to the first empty control in the listed order. For example,
                        ' with printer name and normal font filled but normal size blank,
                        ' txt_size_font_normal gets focus.
                        For Each ctl As Control In New Control() {cmbNnazivPrinteraDriver, txt_font_normal, txt_size_font_normal, txt_font_bold_1, txt_size_font_bold_1, txt_font_bold_2, txt_size_font_bold_2}
                            If ctl.Text.Trim = "" Then
                                ctl.Focus()
                                Exit For
                            End If
                        Next
                        ValidateFields = False
                    End If

                Case str_Podes_Tiskaci_Interface_FILE

            End Select

            ' The message is shown only when a check set str1; an exception takes the Catch path
            ' instead.
            If ValidateFields = False And str1 <> "" Then

                MessageBox.Show(str1, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If


        Catch ex As Exception
            ' An exception counts as invalid, so btnSave_Click skips saving.
            ValidateFields = False
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function


    'GUI LABELS

    Public Sub SetAllStaticStrings()
        Try

            ' SetMode also writes Me.Text, so the caption shown is whichever of the two ran last.
            Me.Text = str_Podes_Tiskaci_Caption_GLAVNI_TISKAC
            GroupBoxMain.Text = str_Podes_Tiskaci_Gbox_Main_GLAVNI_TISKAC

            lbl_stat_1.Text = str_Podes_Tiskaci_LblStat_1
            lbl_stat_2.Text = str_Podes_Tiskaci_LblStat_2
            lbl_stat_3.Text = str_Podes_Tiskaci_LblStat_3
            lbl_stat_4.Text = str_Podes_Tiskaci_LblStat_4
            lbl_stat_5.Text = str_Podes_Tiskaci_LblStat_5 '   "Izbaci specijalne znakove:" 
            lbl_stat_6.Text = str_Podes_Tiskaci_LblStat_6
            lbl_stat_7.Text = str_Podes_Tiskaci_LblStat_7
            lbl_stat_8.Text = str_Podes_Tiskaci_LblStat_8
            lbl_stat_9.Text = str_Podes_Tiskaci_LblStat_9
            lbl_stat_10.Text = str_Podes_Tiskaci_LblStat_10
            lbl_stat_11.Text = str_Podes_Tiskaci_LblStat_11
            lbl_stat_12.Text = str_Podes_Tiskaci_LblStat_12
            lbl_stat_13.Text = str_Podes_Tiskaci_LblStat_13
            lbl_stat_14.Text = str_Podes_Tiskaci_LblStat_14
            lbl_stat_15.Text = str_Podes_Tiskaci_LblStat_15
            lbl_stat_16.Text = str_Podes_Tiskaci_LblStat_16
            btnTestPrint.Text = str_Podes_Tiskaci_Btn_Test_Print

        Catch ex As Exception
            ' Errors here are only written to the error file under this code, with no message box.
            ErrorFileWrite("1200303" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' The lookup tables are built after InitializeComponent because the combos must exist before
    ''' they are bound. An exception is only logged, which can leave combos unbound.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ComSpeed_DTable = Get_COM_Speed_DataTable()
            PrinterTarget_DTable = Get_PrinterInterface_DataTable()
            Printers_Windows_DTable = Get_WindowsPrinters_DataTable()

            Me.cmbPortSpeed.DataSource = ComSpeed_DTable
            Me.cmbSucelje.DataSource = PrinterTarget_DTable

            ' LoadData and ValidateFields work with the combo's Text, which comes from
            ' Interface_name, so the display names must stay the same as the strings compared
            ' there.
            Me.cmbSucelje.ValueMember = "Interface_Const"
            Me.cmbSucelje.DisplayMember = "Interface_name"

            Me.cmbNnazivPrinteraDriver.DataSource = Printers_Windows_DTable

        Catch ex As Exception
            ErrorFileWrite("1200300" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Load fills captions and labels, applies the shared colours and styles the title and value
    ''' labels; errors are logged under their own code.
    ''' </summary>
    Private Sub frm_Service_Podesavanje_Tiskaci_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SetAllStaticStrings()

            Me.pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            Me.SplitContainer1.Panel1.BackColor = Var_Color_PanelBackground
            Me.SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground

            SET_GUI_TITLE_MAIN(Me.lblTitle)
            SET_GUI_LABEL_VALUE(Me.lbl_printer_description, False)
            SET_GUI_LABEL_VALUE(Me.lblSpecCharCorrection, False)
            SET_GUI_LABEL_VALUE(Me.lblPisac_COM_LPT, False)

        Catch ex As Exception
            ErrorFileWrite("1200301" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Builds a one-column integer table of eight baud rates from 1200 to 115200 for the speed
    ''' combo. The return value is assigned before the Try, so on error the caller still gets a
    ''' table, possibly with only some rows.
    ''' </summary>
    Public Function Get_COM_Speed_DataTable() As DataTable

        Get_COM_Speed_DataTable = New DataTable

        Try
            'COM SPEEDS
            Get_COM_Speed_DataTable.Columns.Add("COMspeed", Type.GetType("System.Int32"))

            Get_COM_Speed_DataTable.Rows.Add(1200)
            Get_COM_Speed_DataTable.Rows.Add(2400)
            Get_COM_Speed_DataTable.Rows.Add(4800)
            Get_COM_Speed_DataTable.Rows.Add(9600)
            Get_COM_Speed_DataTable.Rows.Add(19200)
            Get_COM_Speed_DataTable.Rows.Add(38400)
            Get_COM_Speed_DataTable.Rows.Add(57600)
            Get_COM_Speed_DataTable.Rows.Add(115200)

        Catch ex As Exception
            ErrorFileWrite("1200307" & vbNewLine & ex.ToString)
        End Try

    End Function


    ''' <summary>
    ''' Pairs each interface code (10 COM, 20 LPT, 30 FILE, 40 DRIVER) with its display name.
    ''' LoadData's Select Case uses these codes, and ValidateFields compares against the same names.
    ''' </summary>
    Public Function Get_PrinterInterface_DataTable() As DataTable

        Get_PrinterInterface_DataTable = New DataTable

        Try
            'PISAC INTERFACE = TYPE OF PRINTER CONNECTION
            Get_PrinterInterface_DataTable.Columns.Add("Interface_Const", Type.GetType("System.Int32"))
            Get_PrinterInterface_DataTable.Columns.Add("Interface_name", Type.GetType("System.String"))

            Get_PrinterInterface_DataTable.Rows.Add(10, str_Podes_Tiskaci_Interface_COM)
            Get_PrinterInterface_DataTable.Rows.Add(20, str_Podes_Tiskaci_Interface_LPT)
            Get_PrinterInterface_DataTable.Rows.Add(30, str_Podes_Tiskaci_Interface_FILE)
            Get_PrinterInterface_DataTable.Rows.Add(40, str_Podes_Tiskaci_Interface_DRIVER)

        Catch ex As Exception
            ErrorFileWrite("1200308" & vbNewLine & ex.ToString)
        End Try

    End Function


    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' A non-admin user gets a message and the form stays in its current mode.
        If Not G_Korisnik_Logged.IsAdmin Then
            MessageBox.Show("Korisnik nije administrator!" & vbNewLine _
                  & " Za postavke printera obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Edit switches only from read-only mode (2) to edit mode (1); in any other mode the click
        ' does nothing.
        If m_mode = 2 Then
            m_mode = 1
            SetMode(m_mode)
        End If
    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            ' Nothing is written unless validation passes. After saving, the config is rebuilt
            ' before LoadData, so the form shows the reloaded values and returns to read-only mode
            ' through LoadData's SetMode(2).
            If ValidateFields() = True Then
                SetData()
                SaveNewConfigParams()
                Init_Config_POS_printer_MAIN()
                LoadData()
                MessageBox.Show("Promjene uspješno pohranjene.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Errors from any save step go through GetErrorMessage before they are shown, and the
            ' form stays in edit mode.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel uses the Close handler, so unsaved edits are dropped without being written back.
        btnClose_Click(Nothing, Nothing)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Setting DialogResult closes the form when it was opened with ShowDialog and returns
        ' Cancel to the caller.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class

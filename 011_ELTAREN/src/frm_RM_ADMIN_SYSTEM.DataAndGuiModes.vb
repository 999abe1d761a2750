' Shows and edits a set of system settings on an administration form that switches between a
' read-only view and an edit view. On load, LoadData takes the shared G_RM_POSTAVKE settings,
' loading them first if they are Nothing, and keeps them in m_Postavke. It then fills a checkbox
' and a text label for each flag, labels for warehouse names and paths, and a calendar combo for a
' date. SetMode picks which control of each pair is visible through SetGUI_ReadOnlyMode or
' SetGUI_EditMode, and SetData copies the checkbox and date values back into m_Postavke. LoadData,
' SetData, SetMode and ValidateFields catch their own exceptions and report them through
' SHOW_EXCEPTION_MESSAGE instead of passing them on.
Imports DRATATO


Partial Public Class frm_RM_ADMIN_SYSTEM
    Inherits System.Windows.Forms.Form

#Region "VARIABLES AND PROPERTIES"

    ''' <summary>
    ''' Calendar combo for the SER_DATE_IZD_REPRO setting: LoadData fills it through CheckDate,
    ''' SetData reads it back, and it is enabled only by SetGUI_EditMode.
    ''' </summary>
    Private WithEvents dtSER_DATE_IZD_REPRO As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo

#End Region

#Region "EVENTS"

    ''' <summary>
    ''' Form Load handler. LoadData runs before the labels are passed to SET_GUI_LABEL_VALUE, so
    ''' those calls see labels that already hold the loaded text, and the form is already in
    ''' read-only mode.
    ''' </summary>
    Private Sub uctrlNewTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadStaticStrings()

        LoadData()
        ' Colours are applied after LoadData, from the shared Var_Color_* values, so the panels
        ' and the form follow the program-wide colour settings.
        Me.pabT1.BackColor = Var_Color_PanelBackground
        Me.pabT2.BackColor = Var_Color_PanelBackground
        Me.pabT3.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        ' Each label that shows a setting value in read-only mode is passed with False; all
        ' eighteen calls use the same helper and argument.
        SET_GUI_LABEL_VALUE(lblSER_SKLAD_ID_GOTOVI_PROIZVODI, False)
        SET_GUI_LABEL_VALUE(lblSER_SKLAD_ID_KOMISIJA, False)
        SET_GUI_LABEL_VALUE(lblSER_SKLAD_ID_REPRO_MATERIAL, False)
        SET_GUI_LABEL_VALUE(lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA, False)
        SET_GUI_LABEL_VALUE(lblDefaultVELEPRODAJA, False)
        SET_GUI_LABEL_VALUE(lblSP_PRICE_JED_PRODAJNI_CHANGE, False)
        SET_GUI_LABEL_VALUE(lblSP_ODJAVA_WITH_DISCOUNT, False)
        SET_GUI_LABEL_VALUE(lblSP_CHECK_AVAILABILITY, False)
        SET_GUI_LABEL_VALUE(lblStatus_ND, False)
        SET_GUI_LABEL_VALUE(lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL, False)
        SET_GUI_LABEL_VALUE(lblSP_RECALCULATE_NC_FROM_TOTAL, False)
        SET_GUI_LABEL_VALUE(lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA, False)
        SET_GUI_LABEL_VALUE(lblSP_IMPORT_MPC_PRIMKA, False)
        SET_GUI_LABEL_VALUE(lblTemplateNarDob, False)
        SET_GUI_LABEL_VALUE(lblPC_IN_OTPREMNICA_MANDATOTY, False)
        SET_GUI_LABEL_VALUE(lbl_PRINT_OTPREMNICA_PRICE, False)
        SET_GUI_LABEL_VALUE(lblSP_DOCUMENT_PATH, False)
        SET_GUI_LABEL_VALUE(lblIspisSifre, False)


    End Sub

    ''' <summary>
    ''' Escape closes the form without calling SetData; any other key is handed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            'zatvaranje forme
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub


#End Region


#Region "FUNCTIONS"
    ''' <summary>
    ''' labele
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Called by SetMode only in Add mode, before the edit layout is shown.
    ''' </summary>
    Sub ClearAllTextBoxes()

    End Sub
    ''' <summary>
    ''' The result starts as True and turns False only when an exception is caught. The message box
    ''' appears only when the result is False and strErrMsg is non-empty, so any check added here
    ''' must set both.
    ''' </summary>
    Function ValidateFields() As Boolean
        ValidateFields = True
        Try
            Dim strErrMsg As String = ""

            If ValidateFields = False And strErrMsg <> "" Then
                System.Windows.Forms.MessageBox.Show(strErrMsg, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ValidateFields = False
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Sets up the GUI of the form, based on what is the current operation (add/ edit)
    ''' </summary>
    Sub SetMode(ByVal mode As Integer)
        ' m_mode is set before the Try, so it holds the requested value even if the GUI switch
        ' below throws. A value that matches none of the three branches changes only m_mode.
        m_mode = mode

        Try
            ' Add and Edit share the edit layout: Add clears fields first and leaves Cancel
            ' disabled, while Edit enables it. Enabled is set after the layout call because the
            ' layout methods touch only Visible.
            If mode = enumStateMode.Add Then
                ClearAllTextBoxes()

                Call SetGUI_EditMode()
                btnCancel.Enabled = False

            ElseIf mode = enumStateMode.Display Then

                Call SetGUI_ReadOnlyMode()
                btnCancel.Enabled = False

            ElseIf mode = enumStateMode.Edit Then
                Call SetGUI_EditMode()

                btnCancel.Enabled = True
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub LoadData()
        Try
            ' Forcing Display first means every load or refresh leaves the form read-only, with
            ' labels rather than checkboxes shown.
            SetMode(enumStateMode.Display)

            ' The shared settings are loaded lazily: Load_Postavke_RM runs only when G_RM_POSTAVKE
            ' is Nothing. RefreshData instead reloads through Load_RM_Settings before calling this
            ' method.
            If (G_RM_POSTAVKE Is Nothing) Then
                Call Load_Postavke_RM()
            End If

            m_Postavke = G_RM_POSTAVKE
            lblDefaultVELEPRODAJA.Text = m_Postavke.DEFAULT_SKL_ROBNO
            lblStatus_ND.Text = m_Postavke.STATUS_ND
            ' Each flag is written twice: to its checkbox for edit mode, and as DA or NE to its
            ' label for read-only mode. For example, CHECK_AVAILABILITY = False gives an unchecked
            ' box and the label text NE. A new flag needs both lines here, its pair in both layout
            ' methods and a line in SetData.
            cbSP_PRICE_JED_PRODAJNI_CHANGE.Checked = m_Postavke.PRICE_JED_PRODAJNI_CHANGE
            If m_Postavke.PRICE_JED_PRODAJNI_CHANGE = True Then
                lblSP_PRICE_JED_PRODAJNI_CHANGE.Text = "DA"
            Else
                lblSP_PRICE_JED_PRODAJNI_CHANGE.Text = "NE"
            End If
            cbSP_ODJAVA_WITH_DISCOUNT.Checked = m_Postavke.ODJAVA_WITH_DISCOUNT
            If m_Postavke.ODJAVA_WITH_DISCOUNT = True Then
                lblSP_ODJAVA_WITH_DISCOUNT.Text = "DA"
            Else
                lblSP_ODJAVA_WITH_DISCOUNT.Text = "NE"
            End If

            cbSP_CHECK_AVAILABILITY.Checked = m_Postavke.CHECK_AVAILABILITY
            If m_Postavke.CHECK_AVAILABILITY = True Then
                lblSP_CHECK_AVAILABILITY.Text = "DA"
            Else
                lblSP_CHECK_AVAILABILITY.Text = "NE"

            End If

            cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL.Checked = m_Postavke.SET_PRM_MS_TIME_BEFORE_FIRST_BILL
            If m_Postavke.SET_PRM_MS_TIME_BEFORE_FIRST_BILL = True Then
                lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL.Text = "DA"
            Else
                lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL.Text = "NE"
            End If

            cbSP_RECALCULATE_NC_FROM_TOTAL.Checked = m_Postavke.RECALCULATE_NC_FROM_TOTAL
            If m_Postavke.RECALCULATE_NC_FROM_TOTAL = True Then
                lblSP_RECALCULATE_NC_FROM_TOTAL.Text = "DA"
            Else
                lblSP_RECALCULATE_NC_FROM_TOTAL.Text = "NE"
            End If

            cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA.Checked = m_Postavke.HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA
            If m_Postavke.HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA = True Then
                lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA.Text = "DA"
            Else
                lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA.Text = "NE"
            End If

            cbSP_IMPORT_MPC_PRIMKA.Checked = m_Postavke.SP_IMPORT_MPC_PRIMKA
            If m_Postavke.SP_IMPORT_MPC_PRIMKA = True Then
                lblSP_IMPORT_MPC_PRIMKA.Text = "DA"
            Else
                lblSP_IMPORT_MPC_PRIMKA.Text = "NE"
            End If

            lblTemplateNarDob.Text = m_Postavke.TEMPLATE_PATH_NARUDZBA_DOBAVLJACA

            cb_PRINT_OTPREMNICA_PRICE.Checked = m_Postavke.PRINT_OTPREMNICA_PRICE
            If m_Postavke.PRINT_OTPREMNICA_PRICE = True Then
                lbl_PRINT_OTPREMNICA_PRICE.Text = "DA"
            Else
                lbl_PRINT_OTPREMNICA_PRICE.Text = "NE"
            End If

            cbPC_IN_OTPREMNICA_MANDATOTY.Checked = m_Postavke.PC_IN_OTPREMNICA_MANDATOTY
            If m_Postavke.PC_IN_OTPREMNICA_MANDATOTY = True Then
                lblPC_IN_OTPREMNICA_MANDATOTY.Text = "DA"
            Else
                lblPC_IN_OTPREMNICA_MANDATOTY.Text = "NE"
            End If

            cbIspisSifre.Checked = m_Postavke.RM_SIFRA_ISPIS
            If m_Postavke.RM_SIFRA_ISPIS = True Then
                lblIspisSifre.Text = "DA"
            Else
                lblIspisSifre.Text = "NE"
            End If

            lblTemplateNarDob.Text = m_Postavke.TEMPLATE_PATH_NARUDZBA_DOBAVLJACA

            ' Warehouse settings hold IDs. GetSkladisteName_BySklad_ID turns each ID into a name
            ' for display, and SetData does not write these values back.
            lblSER_SKLAD_ID_GOTOVI_PROIZVODI.Text = GetSkladisteName_BySklad_ID(m_Postavke.SER_SKLAD_ID_GOTOVI_PROIZVODI)
            lblSER_SKLAD_ID_KOMISIJA.Text = GetSkladisteName_BySklad_ID(m_Postavke.SER_SKLAD_ID_KOMISIJA)
            lblSER_SKLAD_ID_REPRO_MATERIAL.Text = GetSkladisteName_BySklad_ID(m_Postavke.SER_SKLAD_ID_REPRO_MATERIAL)
            lblSER_SKLAD_ID_TRANZIT_PROIZVODNJA.Text = GetSkladisteName_BySklad_ID(m_Postavke.SER_SKLAD_ID_TRANZIT_PROIZVODNJA)

            ' CheckDate is applied to the stored date before it goes into the calendar combo.
            dtSER_DATE_IZD_REPRO.Value = CheckDate(m_Postavke.SER_DATE_IZD_REPRO)

            lblSP_DOCUMENT_PATH.Text = m_Postavke.SP_DOCUMENT_PATH


        Catch ex As Exception
            ' An exception stops the fill at the failing line. Fields after it keep their previous
            ' values, while earlier ones are already updated.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the edit-mode controls back into m_Postavke. Only the checkbox flags and the date are
    ''' written; the label-only values (DEFAULT_SKL_ROBNO, STATUS_ND, the warehouse IDs, and the
    ''' template and document paths) are left as they are. This method does not store the settings
    ''' anywhere else itself.
    ''' </summary>
    Sub SetData()
        Try
            m_Postavke.PRICE_JED_PRODAJNI_CHANGE = cbSP_PRICE_JED_PRODAJNI_CHANGE.Checked
            m_Postavke.ODJAVA_WITH_DISCOUNT = cbSP_ODJAVA_WITH_DISCOUNT.Checked
            m_Postavke.CHECK_AVAILABILITY = cbSP_CHECK_AVAILABILITY.Checked
            m_Postavke.SET_PRM_MS_TIME_BEFORE_FIRST_BILL = cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL.Checked
            m_Postavke.RECALCULATE_NC_FROM_TOTAL = cbSP_RECALCULATE_NC_FROM_TOTAL.Checked

            m_Postavke.HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA = cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA.Checked
            m_Postavke.SP_IMPORT_MPC_PRIMKA = cbSP_IMPORT_MPC_PRIMKA.Checked
            ' Check_DBNULL runs before CDate. If the conversion still fails, the catch below skips
            ' the three flags assigned after this line, so the order of these assignments matters.
            Dim dateSER_DATE_IZD_REPRO As Date = CDate(Check_DBNULL(dtSER_DATE_IZD_REPRO.Value))
            m_Postavke.SER_DATE_IZD_REPRO = DateToMinHour(dateSER_DATE_IZD_REPRO)

            m_Postavke.PRINT_OTPREMNICA_PRICE = cb_PRINT_OTPREMNICA_PRICE.Checked
            m_Postavke.PC_IN_OTPREMNICA_MANDATOTY = cbPC_IN_OTPREMNICA_MANDATOTY.Checked
            m_Postavke.RM_SIFRA_ISPIS = cbIspisSifre.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Read-only layout: hides Save, Cancel and all pick buttons, disables the date, and for each
    ''' flag hides the checkbox and shows its label. SetGUI_EditMode sets the exact opposite for
    ''' every one of these controls, so the two methods must stay in step.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()

        Me.CancelToolStripMenuItem.Enabled = False
        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True
        Me.btnListSkladistaRobno.Visible = False
        Me.btnListFactureStatus.Visible = False
        Me.btnTemplateNarDob.Visible = False
        Me.btnListSER_SKLAD_ID_GOTOVI_PROIZVODI.Visible = False
        Me.btnListSER_SKLAD_ID_KOMISIJA.Visible = False
        Me.btnListSER_SKLAD_ID_REPRO_MATERIAL.Visible = False
        Me.btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA.Visible = False
        Me.btnSP_DOCUMENT_PATH.Visible = False
        Me.dtSER_DATE_IZD_REPRO.Enabled = False
        Me.cbSP_PRICE_JED_PRODAJNI_CHANGE.Visible = False
        Me.lblSP_PRICE_JED_PRODAJNI_CHANGE.Visible = True
        Me.cbSP_ODJAVA_WITH_DISCOUNT.Visible = False
        Me.lblSP_ODJAVA_WITH_DISCOUNT.Visible = True
        Me.cbSP_CHECK_AVAILABILITY.Visible = False
        Me.lblSP_CHECK_AVAILABILITY.Visible = True
        Me.cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL.Visible = False
        Me.lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL.Visible = True
        Me.cbSP_RECALCULATE_NC_FROM_TOTAL.Visible = False
        Me.lblSP_RECALCULATE_NC_FROM_TOTAL.Visible = True
        Me.cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA.Visible = False
        Me.lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA.Visible = True
        Me.cbSP_IMPORT_MPC_PRIMKA.Visible = False
        Me.lblSP_IMPORT_MPC_PRIMKA.Visible = True

        Me.cb_PRINT_OTPREMNICA_PRICE.Visible = False
        Me.lbl_PRINT_OTPREMNICA_PRICE.Visible = True

        Me.cbPC_IN_OTPREMNICA_MANDATOTY.Visible = False
        Me.lblPC_IN_OTPREMNICA_MANDATOTY.Visible = True

        Me.cbIspisSifre.Visible = False
        Me.lblIspisSifre.Visible = True
    End Sub

    ''' <summary>
    ''' Edit layout: Save, Cancel, the pick buttons and the checkboxes become visible, and the date
    ''' is enabled. The DA/NE labels, Edit and Close are hidden.
    ''' </summary>
    Sub SetGUI_EditMode()
        Me.CancelToolStripMenuItem.Enabled = True

        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False
        Me.btnListSkladistaRobno.Visible = True
        Me.btnListFactureStatus.Visible = True
        Me.btnTemplateNarDob.Visible = True

        Me.btnListSER_SKLAD_ID_GOTOVI_PROIZVODI.Visible = True
        Me.btnListSER_SKLAD_ID_KOMISIJA.Visible = True
        Me.btnListSER_SKLAD_ID_REPRO_MATERIAL.Visible = True
        Me.btnListSER_SKLAD_ID_TRANZIT_PROIZVODNJA.Visible = True
        Me.btnSP_DOCUMENT_PATH.Visible = True

        Me.dtSER_DATE_IZD_REPRO.Enabled = True

        Me.cbSP_PRICE_JED_PRODAJNI_CHANGE.Visible = True
        Me.lblSP_PRICE_JED_PRODAJNI_CHANGE.Visible = False

        Me.cbSP_ODJAVA_WITH_DISCOUNT.Visible = True
        Me.lblSP_ODJAVA_WITH_DISCOUNT.Visible = False

        Me.cbSP_CHECK_AVAILABILITY.Visible = True
        Me.lblSP_CHECK_AVAILABILITY.Visible = False

        Me.cbSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL.Visible = True
        Me.lblSP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL.Visible = False

        Me.cbSP_RECALCULATE_NC_FROM_TOTAL.Visible = True
        Me.lblSP_RECALCULATE_NC_FROM_TOTAL.Visible = False


        Me.cbSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA.Visible = True
        Me.lblSP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA.Visible = False

        Me.cbSP_IMPORT_MPC_PRIMKA.Visible = True
        Me.lblSP_IMPORT_MPC_PRIMKA.Visible = False

        Me.cb_PRINT_OTPREMNICA_PRICE.Visible = True
        Me.lbl_PRINT_OTPREMNICA_PRICE.Visible = False

        Me.cbPC_IN_OTPREMNICA_MANDATOTY.Visible = True
        Me.lblPC_IN_OTPREMNICA_MANDATOTY.Visible = False

        Me.cbIspisSifre.Visible = True
        Me.lblIspisSifre.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads only when Load_RM_Settings returns True. On False, the form keeps showing its
    ''' previous values and mode.
    ''' </summary>
    Public Sub RefreshData()
        If Load_RM_Settings() = True Then
            LoadData()
        End If
    End Sub


#End Region

#Region "PRIVATE SUBs AND FUNCTIONs"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns
        ' Cancel to the caller. No data is written back here.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region


End Class

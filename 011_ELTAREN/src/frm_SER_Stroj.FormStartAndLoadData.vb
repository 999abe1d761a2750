' Shows one equipment record as a card form and moves its values between a SER_STROJEVIOPREMA
' object held in M_Stroj and the form's controls. LoadData copies the object's fields into the
' editors and labels, and SetData copies the editor values back into M_Stroj. The constructor
' resets the close flags and sets the button captions, and the Load handler applies the shared
' theme colours. SetGUIMode_ReadOnly locks every editor and shows only the Edit and Close buttons.
' Closing the form asks for confirmation unless m_mode is 2 or FormClose_OK is set.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports DRATATO.mod_Language
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.mod_grid_Functions
Imports DRATATO.mod_Filter_Settings
Imports DRATATO.Mod_Main


Partial Public Class frm_SER_Stroj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up a readable public property with the given name first, and if there is none, a
    ''' public parameterless method named "Get" plus the name. For example, "Data" returns the Data
    ''' property, or else the result of GetData(). It returns Nothing when neither exists, and a
    ''' write-only property also falls through to the method lookup.
    ''' </summary>
    Public Function GetPropertyValue(ByVal propertyName As String) As Object

        Dim PropertyInfo As PropertyInfo = Me.GetType().GetProperty(propertyName)
        If PropertyInfo IsNot Nothing AndAlso PropertyInfo.CanRead Then
            Return PropertyInfo.GetValue(Me, Nothing)
        Else
            Dim MethodInfo = Me.GetType().GetMethod("Get" + propertyName, New Type() {})
            If (MethodInfo IsNot Nothing) Then
                Return MethodInfo.Invoke(Me, Nothing)
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The flags are reset before InitializeComponent, and LoadStaticStrings runs only after it,
    ''' because it writes to buttons that InitializeComponent creates.
    ''' </summary>
    Public Sub New(ByVal bCAN_ADMINISTRATE As Boolean)
        FormClose_OK = False
        ISChanged = False
        InitializeComponent()
        m_CAN_ADMINISTRATE = bCAN_ADMINISTRATE
        LoadStaticStrings()
    End Sub
    ''' <summary>
    ''' Applies the global theme colours to the panels, the tab control and the form. It then styles
    ''' the read-only value labels through SET_GUI_LABEL_VALUE.
    ''' </summary>
    Private Sub frm_BASE_PaymentType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_LABEL_VALUE(lblCompanyManufactured, False)
        SET_GUI_LABEL_VALUE(lblAktivnost, False)
        SET_GUI_LABEL_VALUE(lblCompanyDobavljac, False)
        SET_GUI_LABEL_VALUE(lblUserAsigned, False)
        SET_GUI_LABEL_VALUE(labLokacija, False)
        SET_GUI_LABEL_VALUE(labVrsta, False)

    End Sub
    ''' <summary>
    ''' In mode 2 the form closes without a prompt. Otherwise, unless FormClose_OK is True, choosing
    ''' Cancel in the dialog sets e.Cancel and keeps the form open.
    ''' </summary>
    Private Sub frm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If m_mode = 2 Then Exit Sub
        If FormClose_OK = False Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape goes through Close, so the FormClosing confirmation still applies to it; any other
    ''' key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

#Region "Mine Form Functions"
    Public Sub LoadStaticStrings()
        ' Any failure while setting the captions is shown in a message box and not rethrown, so
        ' construction of the form continues.
        Try
            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "SER_Stroj functions Data Objects"

    ''' <summary>
    ''' M_Stroj must already reference an object, normally the one set by LoadData. Date values pass
    ''' through Check_DBNULL, just as they do when loading.
    ''' </summary>
    Public Sub SetData()
        Try
            M_Stroj.SO_NAZIV = txtNaziv.Text
            M_Stroj.SO_OZNAKA = txtOznaka.Text
            M_Stroj.SO_INVENTARSKI_BR = txtInventurskiBroj.Text
            M_Stroj.SO_SERIJSKI_BROJ = txtSerijskiBroj.Text
            M_Stroj.SO_DATUM_NABAVA = Check_DBNULL(dtDateNabava.Value)
            M_Stroj.SO_DATUM_RAZDUZENJA = Check_DBNULL(dtRazduzenje.Value)
            M_Stroj.SO_DATUM_ZADUTENJA = Check_DBNULL(dtZaduzenje.Value)
            M_Stroj.SO_DATUM_NEXT_NADZOR = Check_DBNULL(dtDATUM_NEXT_NADZOR.Value)
            M_Stroj.SO_DATUM_NEXT_VALIDACIJA = Check_DBNULL(dtDATUM_NEXT_VALIDACIJA.Value)

            M_Stroj.SO_NAPOMENA = txtNapomena.Text
            M_Stroj.SO_URA = txtURA.Text

            M_Stroj.SO_ACTIVE = cbAktivnost.Checked
            M_Stroj.SO_PRICE_NABAVA = nePriceNabava.Value
            M_Stroj.SO_NAPOMENA = txtNapomena.Text

            M_Stroj.SO_PRICE_SAT_VPC = nePriceHourCalculated.Value
            M_Stroj.SO_PRICE_SAT_NABAVA = nePriceHour.Value
            M_Stroj.SO_GODINA_PROIZVODNJE = neGODINA_PROIZVODNJE.Value
            M_Stroj.SO_PLAN_ODRZAVANJA = txtPLAN_ODRZAVANJA.Text
            M_Stroj.SO_SASTAVNI_DJELOVI = txtSASTAVNI_DJELOVI.Text


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the record in M_Stroj, calls SetMode(2) and then fills each control from the record's
    ''' fields. Dates are passed through Check_DBNULL before they reach the calendar controls.
    ''' </summary>
    Public Sub LoadData(ByVal oStroj As SER_STROJEVIOPREMA)
        Try

            M_Stroj = oStroj

            SetMode(2)
            ' SOT_NAZIV appears both in the title and in labVrsta.
            lblTitle.Text = "Kartica - " & M_Stroj.SOT_NAZIV
            Me.Text = "ID: " & M_Stroj.SO_ID.ToString
            txtNaziv.Text = M_Stroj.SO_NAZIV
            txtInventurskiBroj.Text = M_Stroj.SO_INVENTARSKI_BR
            txtNapomena.Text = M_Stroj.SO_NAPOMENA
            txtOznaka.Text = M_Stroj.SO_OZNAKA
            txtSerijskiBroj.Text = M_Stroj.SO_SERIJSKI_BROJ
            txtURA.Text = M_Stroj.SO_URA
            txtPLAN_ODRZAVANJA.Text = M_Stroj.SO_PLAN_ODRZAVANJA
            txtSASTAVNI_DJELOVI.Text = M_Stroj.SO_SASTAVNI_DJELOVI
            dtDateNabava.Value = Check_DBNULL(M_Stroj.SO_DATUM_NABAVA)
            dtRazduzenje.Value = Check_DBNULL(M_Stroj.SO_DATUM_RAZDUZENJA)
            dtZaduzenje.Value = Check_DBNULL(M_Stroj.SO_DATUM_ZADUTENJA)

            dtDATUM_NEXT_NADZOR.Value = Check_DBNULL(M_Stroj.SO_DATUM_NEXT_NADZOR)
            dtDATUM_NEXT_VALIDACIJA.Value = Check_DBNULL(M_Stroj.SO_DATUM_NEXT_VALIDACIJA)

            lblUserAsigned.Text = M_Stroj.USER_ASSIGNED

            lblCompanyManufactured.Text = M_Stroj.COMPANY_PROIZVEO

            lblCompanyDobavljac.Text = M_Stroj.COMPANY_DOBAVLJAC
            labLokacija.Text = M_Stroj.SOL_NAZIV
            labVrsta.Text = M_Stroj.SOT_NAZIV

            nePriceNabava.Value = M_Stroj.SO_PRICE_NABAVA

            nePriceHourCalculated.Value = M_Stroj.SO_PRICE_SAT_VPC
            nePriceHour.Value = M_Stroj.SO_PRICE_SAT_NABAVA
            neGODINA_PROIZVODNJE.Value = M_Stroj.SO_GODINA_PROIZVODNJE


            ' The checkbox holds the value for editing, while lblAktivnost shows it read-only as
            ' "DA" in green or "NE" in red.
            cbAktivnost.Checked = M_Stroj.SO_ACTIVE
            If M_Stroj.SO_ACTIVE = True Then
                lblAktivnost.Text = "DA"
                lblAktivnost.ForeColor = Color.Green
            Else
                lblAktivnost.Text = "NE"
                lblAktivnost.ForeColor = Color.Red
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "GUI Settings"
    ''' <summary>
    ''' Shows the detail panel and puts focus on Close. It also swaps the buttons so that only Edit
    ''' and Close are visible.
    ''' </summary>
    Public Sub SetGUIMode_ReadOnly()
        SplitContainer1.Panel2Collapsed = False
        Me.ActiveControl = btnClose

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        ' A single False drives every list button, text box, calendar and numeric editor, so one
        ' change here switches them all together.
        Dim bValue As Boolean = False
        btnListCompPro.Visible = bValue
        btnListCompDob.Visible = bValue
        btnListUsers.Visible = bValue
        btnListLokacija.Visible = bValue
        btnListVrsta.Visible = bValue
        CancelToolStripMenuItem.Enabled = bValue

        SET_GUI_TEXTBOX(txtNapomena, bValue, False, False)
        SET_GUI_TEXTBOX(txtSerijskiBroj, bValue, False, False)
        SET_GUI_TEXTBOX(txtInventurskiBroj, bValue, False, False)
        SET_GUI_TEXTBOX(txtURA, bValue, False, False)
        SET_GUI_TEXTBOX(txtNaziv, bValue, False, False)
        SET_GUI_TEXTBOX(txtOznaka, bValue, False, False)

        SET_GUI_TEXTBOX(txtPLAN_ODRZAVANJA, bValue, False, False)
        SET_GUI_TEXTBOX(txtSASTAVNI_DJELOVI, bValue, False, False)

        SET_GUI_FORM_CALENDAR_COMBO(dtZaduzenje, bValue)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateNabava, bValue)
        SET_GUI_FORM_CALENDAR_COMBO(dtRazduzenje, bValue)
        SET_GUI_FORM_CALENDAR_COMBO(dtDATUM_NEXT_NADZOR, bValue)
        SET_GUI_FORM_CALENDAR_COMBO(dtDATUM_NEXT_VALIDACIJA, bValue)

        ' The price editors pass True and 2 as their last arguments, while the year editor passes
        ' False and 0.
        SET_GUI_NUMERIC_EDITOR(nePriceNabava, bValue, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceHour, bValue, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePriceHourCalculated, bValue, True, 2)
        SET_GUI_NUMERIC_EDITOR(neGODINA_PROIZVODNJE, bValue, False, 0)

        ' Inverts bValue so that the read-only label replaces the checkbox while the form is
        ' locked.
        lblAktivnost.Visible = Not bValue
        cbAktivnost.Visible = bValue
    End Sub




#End Region

End Class

' Shows and edits one incoming bill held in m_Bill, with m_mode recording whether the form is
' adding, editing or read-only. LoadData puts a bill into m_Bill, switches to read-only mode and
' fills the controls from it. SetData copies the editable control values back into m_Bill.
' ValidateFields checks both m_Bill and the controls before the bill is accepted. SetMode changes
' m_mode and the GUI, and in add mode replaces m_Bill with a new bill carrying default values.
' FormClosing reads m_mode to decide whether leaving needs confirmation.
Imports Infragistics.Win.Misc
Imports DRATATO
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports System.Net.Mail
Imports System.ComponentModel
Imports DRATATO.mod_GUI
Imports ELTAREN.mod_Print

Partial Public Class frm_FIN_UlazniRacun
    Inherits System.Windows.Forms.Form

#Region "System Forms"

    Dim WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

#End Region

#Region "Form events"

    ''' <summary>
    ''' In add or edit mode, closing asks for confirmation, and any answer other than OK sets
    ''' e.Cancel so the form stays open; read-only mode closes without asking.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode <> MOD_READ_ONLY Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Styles panels, titles, link labels, value labels and the three numeric editors through the
    ''' shared GUI helpers; it fills no data.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Call LoadStaticStrings()
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            pan3.BackColor = Var_Color_PanelBackground
            pan4.BackColor = Var_Color_PanelBackground

            Me.BackColor = Var_Color_FormBackground

            SET_GUI_TITLE_MAIN(lblTitle)
            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_TITLE_SMALL(lblTitle3)
            SET_GUI_TITLE_SMALL(lblTitle4)
            SET_GUI_TITLE_SMALL(lblTitle5)

            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_LINK(lblContact, False)
            SET_GUI_LABEL_LINK(lblSklDoc, False)
            SET_GUI_LABEL_LINK(lblSN_Label, False)


            SET_GUI_LABEL_VALUE(lblBillType, False)
            SET_GUI_LABEL_VALUE(lblPaymentType, False)
            SET_GUI_LABEL_VALUE(lblBROJ_RACUNA, False)
            SET_GUI_LABEL_VALUE(lblOtvoreno, False)
            SET_GUI_LABEL_VALUE(lblProfitniCentar, False)

            SET_GUI_NUMERIC_EDITOR(nePRM_NABAVA, False, True, 2)
            SET_GUI_NUMERIC_EDITOR(nePRM_ZAV_TROS, False, True, 2)
            SET_GUI_NUMERIC_EDITOR(nePRM_ZAV_TROS_NO_BILL, False, True, 2)

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Order matters: the grid needs focus and an active cell (NAZIV on the template add row)
    ''' before the EnterEditMode and AppendCharacter actions can act on that cell; any failure just
    ''' leaves without editing.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            grdStavke.Focus()
            grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
            grdStavke.PerformAction(UltraGridAction.AppendCharacter, False, False)
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub


#End Region

#Region "Subs"

    Public Sub LoadStaticStrings()
        Try
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Called to show an existing bill; the bill is stored before SetMode, and SetMode only
    ''' replaces m_Bill in MOD_ADD, so the READ_ONLY call keeps the bill just passed in.
    ''' </summary>
    Public Sub LoadData(ByVal oImput As FIN_UlazniRacun)
        Try

            m_Bill = oImput
            Call ClearControls()
            ' Resets the stored e-bill XML so nothing from a previously shown bill remains.
            m_e_bill_xml = Nothing

            ' Putting the form in read-only mode also sets m_mode, so closing after only viewing a
            ' bill asks no question.
            SetMode(MOD_READ_ONLY)

            lblTitle.Text = "Ulazni račun broj:" & m_Bill.BROJRACUNA
            lblBROJ_RACUNA.Text = m_Bill.BROJRACUNA

            Me.Text = "ID: " & m_Bill.ID.ToString

            dtDateDocument.Value = m_Bill.DATE_DOCUMENT
            dtDateValuta.Value = m_Bill.DATE_VALUTA
            dtDateDelivered.Value = m_Bill.DATE_DELIVERED
            dtDateKnjizenja.Value = m_Bill.DATE_KNJIZENJA

            lblCompany.Text = m_Bill.COMPANY_NAME
            lblContact.Text = m_Bill.CONTACT_NAME
            lblBillType.Text = m_Bill.BILL_VRSTA


            txtDescription.Text = m_Bill.DESCRIPTION
            txtPartnerNumber.Text = m_Bill.PARTNER_BROJ
            txtPOZIV_NA_BROJ.Text = m_Bill.POZIV_NA_BROJ

            lblPaymentType.Text = m_Bill.PAYMENT_TYPE

            lblOtvoreno.Text = DoubleToString(m_Bill.URA_OTVORENO)

            ' The grid shows the bill's own article table rather than a copy built here.
            grdStavke.DataSource = m_Bill.dtArticals
            lblSklDoc.Text = m_Bill.SKL_DOC_LABEL
            nePriceEUR.Value = m_Bill.TOTAL_MPC_EUR

            lblSN_Label.Text = m_Bill.SN_LABEL

            lblProfitniCentar.Text = m_Bill.PROFITNI_CENTAR

            nePRM_NABAVA.Value = m_Bill.PRM_NABAVA_TOTAL
            nePRM_ZAV_TROS.Value = m_Bill.PRM_ZAV_TROS_TOTAL
            nePRM_ZAV_TROS_NO_BILL.Value = m_Bill.PRM_ZAV_TROS_NO_BILL

            SET_USKLADJENO_LABEL()

            Call CheckFiles()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Only in MOD_ADD are the creating user and creation time stamped; in edit mode the original
    ''' values stay. Partner, bill type, payment type and profit centre are not read from controls
    ''' here; ValidateFields checks them on m_Bill directly.
    ''' </summary>
    Public Sub SetData()
        Try

            If m_mode = MOD_ADD Then
                m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
                m_Bill.DATE_CREATED = Now()
            End If


            m_Bill.DATE_DOCUMENT = dtDateDocument.Value
            m_Bill.DATE_VALUTA = dtDateValuta.Value
            m_Bill.DATE_DELIVERED = dtDateDelivered.Value
            m_Bill.DATE_KNJIZENJA = dtDateKnjizenja.Value

            m_Bill.DESCRIPTION = txtDescription.Text
            m_Bill.PARTNER_BROJ = txtPartnerNumber.Text
            m_Bill.POZIV_NA_BROJ = txtPOZIV_NA_BROJ.Text
            m_Bill.TOTAL_MPC_EUR = nePriceEUR.Value ' OVO MORA CJEO DOK NEMAMO DOMACU VALUTU

            Exit Sub

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The ElseIf chain stops at the first failing rule, so at most one message is prepared and
    ''' only that control gets focus; rule order sets which problem the user sees first.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bCheck = True
            Dim sMsg As String = ""


            ' A locked document fails with an empty sMsg, so the message box below is skipped for
            ' it.
            If mod_Functions.IsDodumentLocked(m_Bill) Then
                dtDateKnjizenja.Focus()
                bCheck = False

            ElseIf m_Bill.COMPANY_ID = 0 And m_Bill.CONTACT_ID.Equals(System.Guid.Empty) Then
                sMsg = "Odaberite partnera!"
                btnListComp.Focus()
                bCheck = False


            ElseIf m_Bill.BILL_VRSTA_ID = 0 Then
                sMsg = "Odaberite vrstu računa!"
                btnListBillType.Focus()
                bCheck = False


            ElseIf m_Bill.PAYMENT_TYPE_ID = 0 Then
                sMsg = "Odaberite način plaćanja"
                btnListPaymentType.Focus()
                bCheck = False


            ElseIf Mod_Main.Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                sMsg = "Unesite datum računa!"
                dtDateDocument.Focus()
                bCheck = False

            ElseIf Mod_Main.Check_DBNULL(dtDateValuta.Value) Is Nothing Then
                sMsg = "Unesite datum valute računa!"
                dtDateValuta.Focus()
                bCheck = False

            ElseIf Mod_Main.Check_DBNULL(dtDateKnjizenja.Value) Is Nothing Then
                sMsg = "Unesite datum knjiženja računa!"
                dtDateKnjizenja.Focus()
                bCheck = False

            ElseIf Mod_Main.DateToMinHour(dtDateValuta.Value) < Mod_Main.DateToMinHour(dtDateDocument.Value) Then
                sMsg = "Datum valute ne može biti manji od datuma računa!"
                dtDateValuta.Focus()
                bCheck = False

            ElseIf Mod_Main.DateToMinHour(dtDateDelivered.Value) > Mod_Main.DateToMinHour(dtDateDocument.Value) Then
                sMsg = "Datum isporuke ne može biti veći od datuma računa!"
                dtDateDelivered.Focus()
                bCheck = False

            ElseIf txtPartnerNumber.Text.Trim() = "" Then
                sMsg = "Unesite partnerov broj računa!"
                txtPartnerNumber.Focus()
                bCheck = False

            ElseIf m_Bill.PROFITNI_CENTAR_ID = 0 And G_Postavke_DB.FIN_PROFITNI_CENTAR_URA_MANDATOTY Then
                sMsg = "Unesite 'Profitni centar'!"
                btnListProfitniCentri.Focus()
                bCheck = False

            End If

            ' Runs outside the ElseIf chain, so the company data check also runs after an earlier
            ' rule has failed. In that case the user may see its message and the company detail as
            ' well as the first message.
            If m_Bill.COMPANY_ID > 0 Then

                Dim sRes As String = ""
                Dim oComp As New BASE_Company(m_Bill.COMPANY_ID, "")

                If G_Postavke_DB.FIN_BILL_COMPANY_CHECK Then

                    If Not mod_Functions.CheckCompanyData(sRes, oComp) Then

                        MessageBox.Show(sRes, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowCompanyDetail(m_Bill.COMPANY_ID)
                        bCheck = False

                    End If

                End If


            End If


            ' Only failures that carry text show a message here; the company check has already
            ' shown its own, and the locked-document case shows none.
            If bCheck = False And Not sMsg = "" Then
                MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
                ' The click handler is called directly with Nothing arguments when lblCompany is
                ' the control that ended up focused.
                If lblCompany.Focused = True Then Call lblCompany_Click(Nothing, Nothing)
            End If


            Return bCheck


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears only these labels, the description and the dates. Partner number, payment reference,
    ''' grid and totals are left alone; SetMode(MOD_ADD) resets those itself, and LoadData
    ''' overwrites them.
    ''' </summary>
    Public Sub ClearControls()

        txtDescription.Text = ""
        lblBROJ_RACUNA.Text = ""
        lblCompany.Text = ""
        lblContact.Text = ""
        lblPaymentType.Text = ""
        dtDateDocument.Value = Nothing
        dtDateDelivered.Value = Nothing
        dtDateValuta.Value = Nothing
        dtDateKnjizenja.Value = Nothing


    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        ' m_mode is assigned before the Try, so the mode changes even if the GUI switching below
        ' throws.
        m_mode = mode
        Try
            ' Add mode discards the current m_Bill for a new one. It sets the bill type and
            ' payment type IDs from local settings and also shows their names in the labels.
            If mode = MOD_ADD Then

                ClearControls()
                m_Bill = New FIN_UlazniRacun()
                m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                txtPartnerNumber.Text = ""
                txtPOZIV_NA_BROJ.Text = ""
                nePriceEUR.Value = m_Bill.TOTAL_MPC_EUR
                grdStavke.DataSource = m_Bill.dtArticals

                'defaultne vrijednosti
                m_Bill.BILL_VRSTA_ID = G_Postavke_LOCAL.POC_FIN_UL_VRSTA_RN_ID
                m_Bill.PAYMENT_TYPE_ID = G_Postavke_LOCAL.POC_FIN_UL_NACIN_PLACANJA_ID
                lblBillType.Text = GetBillSpecificationNameByID(G_Postavke_LOCAL.POC_FIN_UL_VRSTA_RN_ID)
                lblPaymentType.Text = GetPaymentTypeNameByID(G_Postavke_LOCAL.POC_FIN_UL_NACIN_PLACANJA_ID)

                lblTitle.Text = "Unos ulaznog računa"
                Call SetGUI_EditMode()

            ElseIf mode = MOD_EDIT Then

                Call SetGUI_EditMode()

            ElseIf mode = MOD_READ_ONLY Then

                Call SetGUI_ReadOnlyMode()
            End If

            ' Runs for every mode value, including one matching none of the three branches, where
            ' the GUI is left as it was.
            Call SetFormPosition()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

#End Region

End Class

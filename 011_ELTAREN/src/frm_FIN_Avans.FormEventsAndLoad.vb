' Sets up the advance-payment form's look on load and guards its closing. When the form is in any
' mode other than PREGLED, closing asks the user to confirm leaving without saving. Load first
' calls LoadStaticStrings, then applies the shared colours and title and label styles from
' mod_Global and mod_GUI. Finally it sets up the EUR preview button from the database settings.
Imports DRATATO

Partial Public Class frm_FIN_Avans
    Inherits System.Windows.Forms.Form

    Private WithEvents Label21 As System.Windows.Forms.Label

    ''' <summary>
    ''' A mode check comes first, so a form in PREGLED mode closes with no prompt at all.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not (m_mode = MyGlobal.myFormMode.PREGLED) Then
            ' Choosing OK leaves the empty branch, and the close goes ahead. Choosing Cancel falls
            ' to Else.
            If MessageBox.Show(DRATATO.mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Else
                ' Setting Cancel keeps the form open with its unsaved edits intact.
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ucitaj sve statičke kataloge
        LoadStaticStrings()

        pan1.BackColor = mod_Global.Var_Color_PanelBackground
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        pan3.BackColor = mod_Global.Var_Color_PanelBackground
        pan4.BackColor = mod_Global.Var_Color_PanelBackground

        Me.BackColor = mod_Global.Var_Color_FormBackground

        lbl_RACUN_INFO.Appearance.BackColor = mod_Global.Var_Color_TitleBackground

        Call mod_GUI.SET_GUI_TITLE_MAIN(lblTitle)
        Call mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)
        Call mod_GUI.SET_GUI_TITLE_SMALL(lblTitle2)
        Call mod_GUI.SET_GUI_TITLE_SMALL(lblTitle3)
        Call mod_GUI.SET_GUI_TITLE_SMALL(lblTitle4)
        Call mod_GUI.SET_GUI_TITLE_SMALL(lblTitle5)

        ' Every label-value and label-link style call passes False as the second argument.
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblZastitniKod, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblJIR, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblBL_FISK2_ID, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblBL_FISK2_STATUS, False)


        Call mod_GUI.SET_GUI_LABEL_LINK(lblCompany, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblUserFactured, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblUserCreated, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblSellerOrder, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblPonuda, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblServisniNalog, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblRezervacija, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblDateCreated, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblPaymentType, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblBilSpec, False)
        Call mod_GUI.SET_GUI_LABEL_VALUE(lblProfitniCentar, False)
        Call mod_GUI.SET_GUI_LABEL_LINK(lblBillPaidBy, False)

        btnPrintPreviewEUR.Enabled = G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA
        ' The comparison is exact and case-sensitive, so a base currency of "HRK" gives the EUR
        ' caption. Any other value, even "hrk", gives the ENG caption.
        If G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
            btnPrintPreviewEUR.Text = "Pregled dok. - EUR"
        Else
            btnPrintPreviewEUR.Text = "Pregled dok. - ENG"
        End If
        btnPrintPreviewEUR.Enabled = G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA
    End Sub
    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class

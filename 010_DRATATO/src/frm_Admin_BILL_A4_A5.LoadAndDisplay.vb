' Shows the bill print settings from G_Postavke_DB and G_Postavke_LOCAL and switches the form
' between viewing and editing. LoadData fills the check boxes, text fields, colour and logo from
' the two settings objects. It then calls ShowFlags, which copies each check box state into its
' DA/NE label. FlagPairs is the single list of check box and label pairs. SetGUI uses it to show
' the check boxes in edit mode and the labels in view mode.
Partial Public Class frm_Admin_BILL_A4_A5
    Inherits System.Windows.Forms.Form

    ' Bill print settings: shown from G_Postavke_DB (DB_SETTINGS) and G_Postavke_LOCAL; each flag has a
    ' check box for editing and a DA/NE label for viewing.

    Private Sub frm_Admin_BILL_A4_A5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        ' LoadData reads both of these fields, so they must be set before it runs.
        m_Postavke = G_Postavke_DB
        m_Postavke_Local = G_Postavke_LOCAL
        LoadData()
        SetMode(2)
    End Sub

    Private Sub LoadData()
        Try
            With m_Postavke
                txtCompanyHeader.Text = .COMPANY_DATA_B1
                txtCompanyFooter.Text = .COMPANY_DATA_B2
                txtFIN_BILL_DESCRIPTION.Text = .BILL_DESCRIPTION
                txtFIN_BILL_DESCRIPTION_EUR.Text = .FIN_BILL_DESCRIPTION_EUR
                cbLogoPrint.Checked = .FIN_PRINT_LOGO
                cbBarkodPrint.Checked = .FIN_PRINT_BARCODE
                cbFIN_ALLOW_PRINT_CONTACT_BILL.Checked = .FIN_ALLOW_PRINT_CONTACT_BILL
                cbFIN_BILL_PRINT_BILL_TYPE.Checked = .FIN_BILL_PRINT_BILL_TYPE
                cbFIN_BILL_PRINT_BILL_LOCATION.Checked = .FIN_BILL_PRINT_BILL_LOCATION
                cb_FIN_SHOW_ON_BILL_BARCOD.Checked = .FIN_SHOW_ON_BILL_BARCOD
                cb_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA.Checked = .FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA
                cbFIN_PODRUZNICA_PRINT.Checked = .FIN_PODRUZNICA_PRINT
                numFIN_DESC_FONT_SIZE.Value = .FIN_DESC_FONT_SIZE
                ' Val turns an empty or non-numeric text into 0, which shows white. Any other
                ' number is taken as a packed ARGB integer.
                m_COLL_ZAGLAVLJE = CInt(Val(.BOJA_ZAGLAVLJA))
                lblColorZaglavlje.BackColor = If(m_COLL_ZAGLAVLJE = 0, Color.White, Color.FromArgb(m_COLL_ZAGLAVLJE))
                Dim IMG As Image = Nothing
                Byte2Image(IMG, .COMPANY_LOGO)
                ' The placeholder image is shown whenever no logo image comes back from the stored
                ' bytes.
                PictureBoxMAIN.Image = If(IMG Is Nothing, My.Resources.NO_IMAGE, IMG)
            End With
            ' Without local settings, the local check boxes and labels keep the values they
            ' already have.
            If Not m_Postavke_Local Is Nothing Then
                With m_Postavke_Local
                    cb_FIN_PRINT_CONTACT_OIB.Checked = .FIN_PRINT_CONTACT_OIB
                    cb_FIN_PRINT_CONTACT_PHONE.Checked = .FIN_PRINT_CONTACT_PHONE
                    cb_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL.Checked = .FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL
                    lblTemplateBill_MP.Text = .TEMPLATE_BILL_MP
                    lblTemplateBill_VP.Text = .TEMPLATE_BILL_VP
                    lblTemplateBill_VP_EUR.Text = .TEMPLATE_BILL_VP_EUR
                    lblTEMPLATE_AVANS.Text = .TEMPLATE_AVANS
                    ' These three local flags appear only as DA/NE labels and have no check box on
                    ' this form.
                    lbl_ISPIS_PREUZEO.Text = YesNo(.FIN_BILL_PREUZEO_SHOW)
                    lbl_COPPY_DISPLAY.Text = YesNo(.FIN_BILL_PRINT_COPPY)
                    lbl_FIN_PRINT_POZIV_NA_BROJ.Text = YesNo(.FIN_PRINT_POZIV_NA_BROJ)
                End With
            End If
            ' This runs after the check boxes are filled, so the labels match them. It is skipped
            ' if anything above throws, which also leaves later controls unfilled.
            ShowFlags()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function YesNo(ByVal bValue As Object) As String
        ' CBool of Nothing is False, so a missing value shows "NE". A value CBool cannot convert
        ' throws, and LoadData's handler catches it.
        Return If(CBool(bValue), "DA", "NE")
    End Function

    ''' <summary>The check box of each flag beside its DA/NE label.</summary>
    Private Function FlagPairs() As Tuple(Of CheckBox, Label)()
        ' A new array is built on each call. Adding a pair here gives that flag both the label
        ' update and the view/edit visibility switch.
        Return New Tuple(Of CheckBox, Label)() {
            Tuple.Create(cbLogoPrint, lblLogoPrint), Tuple.Create(cbBarkodPrint, lblBarkodPrint),
            Tuple.Create(cbFIN_ALLOW_PRINT_CONTACT_BILL, lblFIN_ALLOW_PRINT_CONTACT_BILL),
            Tuple.Create(cbFIN_BILL_PRINT_BILL_TYPE, lblFIN_BILL_PRINT_BILL_TYPE),
            Tuple.Create(cbFIN_BILL_PRINT_BILL_LOCATION, lblFIN_BILL_PRINT_BILL_LOCATION),
            Tuple.Create(cb_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL, lbl_FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL),
            Tuple.Create(cb_FIN_SHOW_ON_BILL_BARCOD, lbl_FIN_SHOW_ON_BILL_BARCOD),
            Tuple.Create(cb_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA, lbl_FIN_SHOW_ON_BILL_OZNAKA_DOBAVLJACA),
            Tuple.Create(cbFIN_PODRUZNICA_PRINT, lblFIN_PODRUZNICA_PRINT)}
    End Function

    Private Sub ShowFlags()
        For Each p In FlagPairs()
            p.Item2.Text = YesNo(p.Item1.Checked)
        Next
    End Sub

    Private Sub SetGUI(ByVal bEdit As Boolean)
        btnEdit.Visible = Not bEdit
        btnClose.Visible = Not bEdit
        btnSave.Visible = bEdit
        btnCancel.Visible = bEdit
        btnImageADD.Visible = bEdit
        btnImageDelete.Visible = bEdit
        btnColorDialogOK.Enabled = bEdit
        btnTemplateMP.Enabled = bEdit
        btnTemplateVP.Enabled = bEdit
        btnTemplateVP_EUR.Enabled = bEdit
        btnTEMPLATE_AVANS.Enabled = bEdit
        For Each txt As Infragistics.Win.UltraWinEditors.UltraTextEditor In New Infragistics.Win.UltraWinEditors.UltraTextEditor() {txtCompanyHeader, txtCompanyFooter, txtFIN_BILL_DESCRIPTION, txtFIN_BILL_DESCRIPTION_EUR}
            SET_GUI_TEXTBOX(txt, bEdit, False, False)
        Next
        SET_GUI_NUMERIC_EDITOR(numFIN_DESC_FONT_SIZE, bEdit, False)
        ' These two local options are not in FlagPairs, so they stay visible and are only enabled
        ' or disabled.
        cb_FIN_PRINT_CONTACT_OIB.Enabled = bEdit
        cb_FIN_PRINT_CONTACT_PHONE.Enabled = bEdit
        ' The labels are refreshed from the check boxes before visibility switches, so leaving
        ' edit mode shows the check boxes' current states.
        ShowFlags()
        For Each p In FlagPairs()
            p.Item1.Visible = bEdit
            p.Item2.Visible = Not bEdit
        Next
    End Sub

    Private Sub SetGUI_EditMode()
        SetGUI(True)
    End Sub

    Private Sub SetGUI_ReadOnlyMode()
        SetGUI(False)
    End Sub

End Class

''' <summary>
''' Shows the current licence on a form: full hardware ID, computer ID, serial number, user name and
''' the registered modules. On load it sets colours, fills the static labels from mod_language, then
''' calls FrmLicence_RedisplayLicenceData. That method is public, so it can be called again to
''' refresh the values. All shown data comes from shared module-level state (var_lic_full_HW_ID,
''' var_lic_computer_id_calculated, mod_licenca.var_licence_structure and G_LicenceStruct), which
''' must be filled before the form loads. The form ends through Escape or the close button.
''' </summary>
Public Class frm_BASE_licence

    '----------------------------------------------------------------
    '    INIT MODULA
    '----------------------------------------------------------------

    ''' <summary>
    ''' LOADING forme licence
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frm_licence_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any exception here is caught and dropped. The steps after the failing one are skipped,
        ' but the form still opens with whatever was set so far.
        Try
            Me.BackColor = Var_Color_PanelBackground
            ' The hardware ID box and the warning text get the read-only colour, which marks them
            ' as display-only fields.
            Me.txt_PC_id_full.BackColor = var_color_mode_readonly
            Me.text_warning.BackColor = var_color_mode_readonly

            ' Static labels get their language strings first. The following call then fills the
            ' licence values.
            Call FrmLicence_SetAllStaticStrings()

            '--------------------------------------------------------------
            '---  POZOVI DA INICIJALLIZIRA PODATKE
            '--------------------------------------------------------------
            Call FrmLicence_RedisplayLicenceData()

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' KEYDOWN
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' Escape closes the form without setting DialogResult. It returns so the key is not also
        ' passed to the shortcut handler.
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
            Exit Sub
        End If

        ' Every key other than Escape is forwarded to the shared shortcut handler in Mod_Main.
        Mod_Main.ShowPrecaci(e) '--------------------------> OBAVEZNO DODAJ

    End Sub

    '----------------------------------------------------------------
    '
    '       SET LANGUAGE
    '
    '----------------------------------------------------------------

    Sub FrmLicence_SetAllStaticStrings()

        ' Texts are read from mod_language at call time, so calling this again after those strings
        ' change relabels the form.
        Me.lab_static1.Text = mod_language.var_frm_lic_string_stat1
        Me.lab_static2.Text = mod_language.var_frm_lic_string_stat2
        Me.lab_static3.Text = mod_language.var_frm_lic_string_stat3
        Me.lab_static4.Text = mod_language.var_frm_lic_string_stat4
        Me.lab_static5.Text = mod_language.var_frm_lic_string_stat5
        Me.lab_static7.Text = mod_language.var_frm_lic_string_stat7

        Me.text_warning.Text = mod_language.var_frm_lic_string_warning

        Me.btn_CLOSE.Text = mod_language.var_frm_lic_string_btn_close

        Me.Text = mod_language.var_frm_lic_caption

    End Sub

    '----------------------------------------------------------
    '    REDISPLAY STRING
    '----------------------------------------------------------
    Public Sub FrmLicence_RedisplayLicenceData()

        '--------------------------------------------------
        '---  PROVJERA LICENCE
        '--------------------------------------------------
        Me.txt_PC_id_full.Text = var_lic_full_HW_ID

        '-------------------------------------------------
        Me.lab_pc_id.Text = var_lic_computer_id_calculated

        '-------------------------------------------------
        Me.lab_lic_code.Text = mod_licenca.var_licence_structure.serial_number

        '-------------------------------------------------
        Me.lab_lic_name.Text = mod_licenca.var_licence_structure.user_name

        ' The module list reads G_LicenceStruct, which is a different source from
        ' var_licence_structure used for the serial number and name above. When licence_valid is
        ' not True nothing below runs, and txtModules keeps whatever text it already had.
        Dim DsiplayForm As LicenceInformation = G_LicenceStruct

        '----------------------------------------------------
        If (DsiplayForm.licence_valid = True) Then

            '----------------------------------------------------
            Dim IspisModul As String = ""

            '-----------------------------------------------
            If (DsiplayForm.IS_MAIN_PACKAGE_Registered = True) Then
                ' Each set flag passes the text built so far and a fixed label to SetIspis and
                ' keeps the result. The checks run in this fixed order, so labels are added in it.
                ' For example, with only CRM and HOTEL set, SetIspis is called with "" and "CRM
                ' MODUL", then with that result and "HOTEL". These labels are written here in
                ' code, not taken from mod_language.
                IspisModul = SetIspis(IspisModul, "OSNOVNI MODUL")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_CRM_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "CRM MODUL")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_Campaigns_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "KAMPANJE")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_PutniNalozi_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "PUTNI NALOZI")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_Prodaja_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "PRODAJA")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_ProjectManagment_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "MODUL ZA VOĐENJE PROJEKATA")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_Servis_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "SERVIS")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_Clanarine_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "ČLANARINE")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_Blagajna_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "BLAGAJNA")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_Proizvodnja_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "PROIZVODNJA")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_BackOffice_Registered = True) Then
                ' The IS_BackOffice_Registered flag is shown under the label "MATERIJALNO".
                IspisModul = SetIspis(IspisModul, "MATERIJALNO")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_Robno_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "ROBNO")
            End If

            '-----------------------------------------------
            If (DsiplayForm.IS_Maloprodaja_Registered = True) Then
                IspisModul = SetIspis(IspisModul, "MALOPRODAJA")
            End If

            '-----------------------------------------------
            '---  HOTEL
            '-----------------------------------------------
            If (DsiplayForm.IS_HOTEL_Registered = True) Then
                ' HOTEL is checked last, so its label is the final one passed to SetIspis.
                IspisModul = SetIspis(IspisModul, "HOTEL")
            End If

            '-----------------------------------------------
            '---  DISPLAY
            '-----------------------------------------------
            Me.txtModules.Text = IspisModul

        End If

    End Sub

    '----------------------------------------------------
    '   BTN Close pressed
    '----------------------------------------------------
    Private Sub btn_CLOSE_Click(sender As Object, e As EventArgs) Handles btn_CLOSE.Click

        ' When the form is shown as a modal dialog, setting DialogResult ends it and returns OK to
        ' the caller. Escape instead closes it without this result.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class

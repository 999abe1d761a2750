''' <summary>
''' Card of a business premises of the fiscalisation (FIS_PoslovniProstor): marking, name, the taxpayer's OIB,
''' address or other type of premises, working hours, start date, the software maker's OIB, the numbering
''' (sljedivost P per premises / N per device) and closing mark. Snimi stores it and sets ISChanged; with
''' fiscalisation on it also registers the premises with the tax authority.
''' </summary>
Public Class frm_FIS_PoslovniProstor

    ''' <summary>
    ''' The caller reads this after the form closes. It becomes True once the premises is stored,
    ''' before any tax-authority send, so a failed send still reports a change.
    ''' </summary>
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' The caller's object is edited in place and stored through its own Insert or Update.
    ''' </summary>
    Private m_Prostor As FIS_PoslovniProstor

    Public Sub LoadData(ByVal oProstor As FIS_PoslovniProstor)
        m_Prostor = oProstor
        With m_Prostor
            txtOznaka.Text = .v_oznaka_poslovnog_prostora
            txtNaziv.Text = .NAZIV_POSLOVNOG_PROSTORA
            txtOIB.Text = .v_oib_obveznika
            txtUlica.Text = .v_adresa_ulica
            txtKucniBroj.Text = .v_adresa_broj
            txtDodatak.Text = .v_adresa_dodatak_broju
            txtPosta.Text = .v_adresa_broj_poste
            txtNaselje.Text = .v_adresa_naselje
            txtOpcina.Text = .v_adresa_opcina
            txtOstaliTip.Text = .v_adresa_OSTALI_TIPOVI
            txtRadnoVrijeme.Text = .v_radno_vrijeme
            ' A date before 1900 is taken as unset and today is shown instead, for example a
            ' default Date of year 1.
            dtDatumPocetka.Value = If(.v_datum_pocetka_primjene_date.Year < 1900, Today, .v_datum_pocetka_primjene_date)
            txtSpecNamjena.Text = .v_specificna_namjena
            ' An empty sequence mark is shown as P. CheckInput accepts only P or N.
            txtSljedivost.Text = If(String.IsNullOrEmpty(.SLJEDIVOST), "P", .SLJEDIVOST)
            txtZatvaranje.Text = .v_zatvaranje_prostora
            chkActive.Checked = .IS_ACTIVE
        End With
        ' The ID is read through Val. Zero or non-numeric text means a new premises.
        Me.Text = If(Val(m_Prostor.ID) > 0, "Poslovni prostor " & m_Prostor.v_oznaka_poslovnog_prostora, "Novi poslovni prostor")
    End Sub

    ''' <summary>The checks the tax authority makes on a premises: the message on the first one failed, else "".</summary>
    Private Function CheckInput() As String
        ' The mark must be 1 to 20 ASCII letters or digits after trimming. PP1 passes; PP-1 fails
        ' on the hyphen, and 21 characters fail on length.
        If txtOznaka.Text.Trim = "" OrElse txtOznaka.Text.Trim.Length > 20 OrElse Not System.Text.RegularExpressions.Regex.IsMatch(txtOznaka.Text.Trim, "^[0-9A-Za-z]+$") Then
            Return "Oznaka poslovnog prostora: do 20 slova i brojki."
        End If
        ' Exactly 11 digits are required. A 10-digit value or one with inner spaces fails.
        If Not System.Text.RegularExpressions.Regex.IsMatch(txtOIB.Text.Trim, "^[0-9]{11}$") Then Return "OIB obveznika mora imati 11 brojki."
        ' Either an other-type description, or both street and settlement, is required. House
        ' number, post and municipality stay optional here.
        If txtOstaliTip.Text.Trim = "" AndAlso (txtUlica.Text.Trim = "" OrElse txtNaselje.Text.Trim = "") Then
            Return "Upišite adresu (ulica, naselje) ili ostali tip poslovnog prostora."
        End If
        ' The post number is optional. When filled, it must be 1 to 5 digits.
        If txtPosta.Text.Trim <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(txtPosta.Text.Trim, "^[0-9]{1,5}$") Then Return "Broj pošte: do 5 brojki."
        If txtRadnoVrijeme.Text.Trim = "" Then Return "Upišite radno vrijeme."
        ' Compared case-insensitively. The save stores it upper-cased, so p is accepted and saved
        ' as P.
        If txtSljedivost.Text.Trim.ToUpper <> "P" AndAlso txtSljedivost.Text.Trim.ToUpper <> "N" Then Return "Sljedivost je P (na razini prostora) ili N (na razini uređaja)."
        ' z is accepted too and is saved as Z.
        If txtZatvaranje.Text.Trim <> "" AndAlso txtZatvaranje.Text.Trim.ToUpper <> "Z" Then Return "Oznaka zatvaranja je Z ili prazno."
        Return ""
    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim sErr As String = CheckInput()
            If sErr <> "" Then
                MessageBox.Show(sErr, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            With m_Prostor
                .v_oznaka_poslovnog_prostora = txtOznaka.Text.Trim
                .NAZIV_POSLOVNOG_PROSTORA = txtNaziv.Text.Trim
                .v_oib_obveznika = txtOIB.Text.Trim
                .v_adresa_ulica = txtUlica.Text.Trim
                .v_adresa_broj = txtKucniBroj.Text.Trim
                .v_adresa_dodatak_broju = txtDodatak.Text.Trim
                .v_adresa_broj_poste = txtPosta.Text.Trim
                .v_adresa_naselje = txtNaselje.Text.Trim
                .v_adresa_opcina = txtOpcina.Text.Trim
                .v_adresa_OSTALI_TIPOVI = txtOstaliTip.Text.Trim
                .v_radno_vrijeme = txtRadnoVrijeme.Text.Trim
                ' .Date drops the time part of the picker value.
                .v_datum_pocetka_primjene_date = dtDatumPocetka.Value.Date
                .v_specificna_namjena = txtSpecNamjena.Text.Trim
                .SLJEDIVOST = txtSljedivost.Text.Trim.ToUpper
                .v_zatvaranje_prostora = txtZatvaranje.Text.Trim.ToUpper
                .IS_ACTIVE = chkActive.Checked
                ' A new upper-case GUID is generated only when none exists, so a premises keeps
                ' its message identifier across later saves.
                If String.IsNullOrEmpty(.v_identifikator_poruke) Then .v_identifikator_poruke = Guid.NewGuid.ToString.ToUpper
                ' The send time is set on every save, before storing. SendToTaxAuthority formats
                ' this same value.
                .v_datum_slanja_date = Now
            End With
            ' The same Val test as in LoadData chooses Update or Insert.
            If Val(m_Prostor.ID) > 0 Then m_Prostor.Update() Else m_Prostor.Insert()
            ISChanged = True
            ' Sending happens only after storing, and only when fiscalisation is active in the
            ' database settings. Errors the wait dialog reports are shown inside
            ' SendToTaxAuthority and the form still closes. An exception instead skips the close
            ' and leaves the form open.
            If G_Postavke_DB.FIN_FISKAL_ACTIVE Then SendToTaxAuthority()
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Registers the stored premises with the tax authority (PoslovniProstorZahtjev, signed with the company
    ''' certificate) through the fiscalisation wait dialog; a failed send or the service's error is shown, the
    ''' premises stays stored.
    ''' </summary>
    Private Sub SendToTaxAuthority()
        ' Both dates are turned into the service's text form just before sending, from the values
        ' set during the save.
        m_Prostor.v_datum_slanja_string = Get_String_DateTime_ForService(m_Prostor.v_datum_slanja_date)
        m_Prostor.v_datum_pocetka_primjene_string = Get_String_Date_ForService(m_Prostor.v_datum_pocetka_primjene_date)
        Dim fis As New frm_PUBLIC_fiskalizacija_please_wait(varConfig_FISKALIZACIJA.v_HostName, G_CERTIFIKAT, WebService_Info.POSLOVNI_PROSTOR_PODACI, m_Prostor)
        fis.ShowDialog()
        ' A send-level error takes precedence. The service's own error text on the object is shown
        ' only when the send itself reported none.
        If fis.Var_ErrorDescription <> "" Then
            MessageBox.Show(str_UC_Touch_Kon_FiskError_SYS_ERROR & " : " & fis.Var_ErrorDescription, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Not String.IsNullOrEmpty(m_Prostor.Fisk_greska) Then
            MessageBox.Show(m_Prostor.Fisk_greska, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The dialog is disposed only after its results are read.
        fis.Dispose()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

End Class

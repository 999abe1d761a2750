' Splits the free-text address returned by the VIES VAT check into street, zip and city, and
' handles the company card's buttons and menu items. ParseViesAddress breaks the address into
' lines and calls ParseZipCity on each line, starting from the last, to find a country-specific
' "zip city" line. btnSudskiRegistar_Click then fills the name, street, town, zip and country from
' that result once the user confirms, or fills the same fields from the court-register
' CompanyDetail. Both fill-in paths set the town, run cmbTown_LostFocus so the zip and country can
' follow from the town, and write the street again afterwards. The other handlers save, reload or
' revert m_Company through the reload dialog, and open the contact, note, user-list and map
' windows.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ISO3166
Imports Newtonsoft.Json
Imports System.Text.RegularExpressions

Partial Public Class frm_BASE_Company_FOOL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parts default to "" and are never Nothing. OriginalAddress keeps the input unchanged.
    ''' </summary>
    Public Class AddressInfo
        Public Property Street As String
        Public Property Zip As String
        Public Property City As String
        Public Property OriginalAddress As String

        ''' <summary>
        ''' The lower-case name is read back by btnSudskiRegistar_Click, which builds the DRZ_CODE
        ''' filter for the country combo from it.
        ''' </summary>
        Public Property countryCode As String
    End Class

    ''' <summary>
    ''' Never returns Nothing, because every early exit hands back info with empty parts. Example:
    ''' "Ilica 1" and "10000 Zagreb" on two lines with "HR" gives lines ["Ilica 1", "10000 Zagreb"].
    ''' The loop matches index 1, so Zip is "10000", City is "Zagreb" and Street is "Ilica 1".
    ''' </summary>
    Public Function ParseViesAddress(ByVal countryCode As String, ByVal address As String) As AddressInfo
        Dim info As New AddressInfo With {
            .OriginalAddress = address,
            .Street = "",
            .Zip = "",
            .City = "",
            .countryCode = countryCode
        }

        ' A blank or Nothing address returns before any Trim call, so the later steps never see
        ' Nothing.
        If String.IsNullOrWhiteSpace(address) Then Return info
        ' Placeholder addresses return empty parts but keep OriginalAddress.
        If address.Trim() = "---" OrElse address.Trim().ToUpperInvariant = "NOT AVAILABLE" Then Return info

        ' Only the lookup uses the trimmed upper-case code; info.countryCode keeps the value as
        ' passed.
        countryCode = If(countryCode, "").Trim().ToUpperInvariant()
        ' CRLF is replaced before lone CR so that each CRLF becomes one LF. After this, Windows,
        ' old Mac and Unix line ends split the same way.
        Dim clean As String = address.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Trim()

        ' Blank and whitespace-only lines are dropped, so empty lines between address parts do not
        ' change which index holds the zip.
        Dim lines As String() = clean _
            .Split(New String() {vbLf}, StringSplitOptions.RemoveEmptyEntries) _
            .Select(Function(x) x.Trim()) _
            .Where(Function(x) x <> "") _
            .ToArray()

        If lines.Length = 0 Then Return info
        ' A single-line address is split on commas instead, so "Ilica 1, 10000 Zagreb" gives two
        ' parts.
        If lines.Length = 1 Then lines = clean.Split(","c)

        ' -1 means no zip line was found. 0 means the zip was on the first line.
        Dim zipLineIndex As Integer = -1

        ' Lines are searched from the last one back, so the last line that looks like "zip city"
        ' wins. Lines after it are dropped and lines before it become the street.
        For i As Integer = lines.Length - 1 To 0 Step -1
            ' ParseZipCity receives the trimmed upper-case code, which matches its upper-case Case
            ' labels. Comma parts are not trimmed here, but ParseZipCity trims its own copy, so "
            ' 10000 Zagreb" still matches.
            Dim parsed = ParseZipCity(countryCode, lines(i))
            If parsed IsNot Nothing Then
                info.Zip = parsed.Item1
                info.City = parsed.Item2
                zipLineIndex = i
                Exit For
            End If
        Next

        ' A zip on the first line leaves Street empty. -1 means no zip was found, so everything
        ' goes to Street and Zip and City stay "".
        If zipLineIndex > 0 Then
            info.Street = String.Join(", ", lines.Take(zipLineIndex))
        ElseIf zipLineIndex = -1 Then
            info.Street = String.Join(", ", lines)
        End If

        Return info
    End Function
    ''' <summary>
    ''' Returns Nothing when the line does not match the country's zip pattern.
    ''' </summary>
    Private Function ParseZipCity(ByVal countryCode As String, ByVal line As String) As Tuple(Of String, String)
        ' A blank line returns Nothing in the same way as a non-matching one, so the caller treats
        ' both alike.
        If String.IsNullOrWhiteSpace(line) Then Return Nothing
        line = line.Trim()

        Dim regExp As String

        ' Every pattern puts the zip in group 1 and the text after at least one whitespace in
        ' group 2. Several patterns allow an optional country prefix followed by a hyphen or
        ' space. For example, "HR-10000 Zagreb" gives Zip "10000" and City "Zagreb".
        Select Case countryCode
            Case "HR" : regExp = "^(?:HR[-\s]?)?(\d{5})\s+(.+)$"
            Case "SI" : regExp = "^(?:SI[-\s]?)?(\d{4})\s+(.+)$"
            Case "DE" : regExp = "^(?:D[-\s]?)?(\d{5})\s+(.+)$"
            Case "AT" : regExp = "^(?:A[-\s]?)?(\d{4})\s+(.+)$"
            Case "IT" : regExp = "^(?:I[-\s]?)?(\d{5})\s+(.+)$"
            Case "FR" : regExp = "^(\d{5})\s+(.+)$"
            Case "BE" : regExp = "^(\d{4})\s+(.+)$"
            ' Example: "1234 AB Amsterdam" gives Zip "1234 AB" and City "Amsterdam".
            Case "NL" : regExp = "^(\d{4}\s?[A-Z]{2})\s+(.+)$"
            Case "LU" : regExp = "^(?:L[-\s]?)?(\d{4})\s+(.+)$"
            ' The five digits may have a space after the third, so "110 00 Praha" gives Zip "110
            ' 00" and City "Praha".
            Case "CZ" : regExp = "^(\d{3}\s?\d{2})\s+(.+)$"
            Case "SK" : regExp = "^(\d{3}\s?\d{2})\s+(.+)$"
            ' The hyphen is required: "00-950 Warszawa" matches, but "00950 Warszawa" does not.
            Case "PL" : regExp = "^(\d{2}-\d{3})\s+(.+)$"
            Case "DK" : regExp = "^(?:DK[-\s]?)?(\d{4})\s+(.+)$"
            Case "SE" : regExp = "^(?:SE[-\s]?)?(\d{3}\s?\d{2})\s+(.+)$"
            Case "FI" : regExp = "^(?:FI[-\s]?)?(\d{5})\s+(.+)$"
            Case "EE" : regExp = "^(\d{5})\s+(.+)$"
            Case "LV" : regExp = "^(?:LV[-\s]?)?(\d{4})\s+(.+)$"
            Case "LT" : regExp = "^(?:LT[-\s]?)?(\d{5})\s+(.+)$"
            Case "RO" : regExp = "^(\d{6})\s+(.+)$"
            Case "BG" : regExp = "^(\d{4})\s+(.+)$"
            Case "HU" : regExp = "^(\d{4})\s+(.+)$"
            ' EL and GR share one pattern, so either form of the code finds the zip.
            Case "EL", "GR" : regExp = "^(\d{3}\s?\d{2})\s+(.+)$"
            Case "PT" : regExp = "^(\d{4}-\d{3})\s+(.+)$"
            Case "ES" : regExp = "^(\d{5})\s+(.+)$"
            ' Seven letters or digits, with an optional space after the third.
            Case "IE" : regExp = "^([A-Z0-9]{3}\s?[A-Z0-9]{4})\s+(.+)$"
            Case "MT" : regExp = "^([A-Z]{3}\s?\d{4})\s+(.+)$"
            Case "CY" : regExp = "^(\d{4})\s+(.+)$"
            ' Unknown codes fall back to an optional prefix of up to 3 letters, a digit, then 2 to
            ' 9 digits, letters, hyphens or spaces before the city.
            Case Else : regExp = "^([A-Z]{0,3}[-\s]?\d[\dA-Z\-\s]{2,9})\s+(.+)$"
        End Select

        ' IgnoreCase lets lower-case prefixes and letter parts match too.
        Dim m = Regex.Match(line, regExp, RegexOptions.IgnoreCase)
        ' A failed match returns Nothing, and ParseViesAddress then tries the line before this
        ' one.
        If Not m.Success Then Return Nothing

        ' Trim only removes outer spaces, so an inner space such as the one in "1234 AB" stays in
        ' the zip.
        Dim zip = m.Groups(1).Value.Trim()
        Dim city = m.Groups(2).Value.Trim()

        ' Item1 is the zip and Item2 the city, which is the order ParseViesAddress reads them in.
        Return Tuple.Create(zip, city)
    End Function

    Private Sub btnCRM_Click(sender As Object, e As EventArgs) Handles btnCRM.Click
        Try
            ' The current m_Company is passed to the CRM trigger. Any exception is shown as a
            ' message instead of leaving the click handler.
            G_BASE_EVENTS.COMPANY_CRM_TRIGER(m_Company)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This is an Async Sub, so errors from the awaited VIES call end up in this Try block.
    ''' </summary>
    Private Async Sub btnSudskiRegistar_Click(sender As Object, e As EventArgs) Handles btnCheckCompany.Click
        Try
            ' The option ids 1, 2 and 9 are the values OptionChosed returns and that the branches
            ' below test.
            Dim chose_form As New frm_BASE_ChoseFORM(True)

            chose_form.ADD_OPTION(1, "VIES servis", 0)
            chose_form.ADD_OPTION(2, "Sudski registar", 0)
            chose_form.ADD_OPTION(9, "Odustani", 0)
            If chose_form.ShowDialog = DialogResult.OK Then
                If chose_form.OptionChosed = 1 Then

                    ' The OIB box and the country combo are sent exactly as typed. The UI thread
                    ' is free during the Await, and the code after it resumes on the UI thread, so
                    ' the controls below can be set directly.
                    Dim viesResult = Await API_VIES.Provjeri_TAX_NUMBER_Async(txtOIB.Text, cmbState.Text)

                    ' Success = False means the service call failed. An invalid number is reported
                    ' separately through Valid.
                    If Not viesResult.Success Then
                        MessageBox.Show(viesResult.ErrorMessage, "VIES greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If viesResult.Valid Then

                        ' 2) Parsiraj adresu u ulica / zip / grad
                        Dim addr = ParseViesAddress(viesResult.CountryCode, viesResult.Address)
                        Dim msg As String
                        ' An empty Street, from a blank address or a zip on the first line, only
                        ' shows the data and offers no fill-in.
                        If addr.Street = "" Then
                            msg =
                        "VAT broj je važeći." & Environment.NewLine & Environment.NewLine &
                        "VAT: " & viesResult.FullVatNumber & Environment.NewLine &
                        "Naziv: " & viesResult.Name & Environment.NewLine &
                        "Adresa: " & viesResult.Address

                            MessageBox.Show(msg, "VIES", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Else

                            ' This message shows the parsed parts, while the other branch shows
                            ' the raw VIES address.
                            msg = "VAT broj je važeći." & Environment.NewLine & Environment.NewLine &
                        "VAT: " & viesResult.FullVatNumber & Environment.NewLine &
                        "Naziv: " & viesResult.Name & Environment.NewLine &
                        "Adresa: " & addr.Street & Environment.NewLine &
                        "Grad: " & addr.City & Environment.NewLine &
                        "Zip: " & addr.Zip


                            ' Nothing is written to the form unless this confirmation dialog
                            ' returns OK.
                            Dim frm As New frm_HELP_EditTxt_ORIG(msg, True, "Želite li unjeti dobivene podatke u sustav?", 2500, False, True, False)
                            If frm.ShowDialog = DialogResult.OK Then
                                Me.txtCompanyName.Text = viesResult.Name

                                Me.txtStreet.Text = addr.Street
                                Me.cmbTown.Text = addr.City
                                ' Calls the Leave handler directly to run the town lookup. That
                                ' lookup fills zip and country only when exactly one row matches
                                ' and the zip box is empty. The next line then writes the parsed
                                ' zip over whatever the lookup set.
                                Me.cmbTown_LostFocus(Nothing, Nothing)
                                Me.cmbZIP.Text = addr.Zip

                                ' obavezno nakon grad postavi ulicu
                                Me.txtStreet.Text = addr.Street


                                'država

                                If Me.cmbState.Text = "" Then
                                    ' The filter stays on the shared G_Country_view after this
                                    ' method ends.
                                    G_Country_view.RowFilter = "DRZ_CODE='" & addr.countryCode & "'"
                                    ' The country is set only when the filter matches exactly one
                                    ' row, and only if no country was entered.
                                    If G_Country_view.Count = 1 Then
                                        Dim drzava As String = G_Country_view.Item(0)("DRZ_NAZIV").ToString
                                        Me.cmbState.Text = drzava
                                    End If
                                End If

                            End If
                            ' A form shown with ShowDialog is not disposed when it closes, so it
                            ' is disposed here.
                            frm.Dispose()

                        End If

                    Else
                        ' Success with Valid = False means the service answered but reported the
                        ' number as not valid.
                        MessageBox.Show("VAT broj " & viesResult.FullVatNumber & " nije važeći.", "VIES", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                ElseIf chose_form.OptionChosed = 2 Then
                    ' Only the length of the trimmed OIB is checked here.
                    If Me.txtOIB.Text.Trim.Length <> 11 Then
                        MessageBox.Show("Neispravan format OIB-a!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Dim PomSUDREG As New cls_SudskiRegistarAPI
                    Dim Detalji_tvrtke As New CompanyDetail
                    ' This call is not awaited, so the form waits on the UI thread until the
                    ' register lookup returns.
                    Detalji_tvrtke = PomSUDREG.GetCompanyDetailFromSudskiRegistar(Me.txtOIB.Text.Trim)
                    Dim SkTvrtka As String = ""
                    Dim email As String = ""
                    Dim ulica_kucni_broj As String = ""
                    Dim grad As String = ""


                    If Detalji_tvrtke.email_adrese IsNot Nothing AndAlso Detalji_tvrtke.email_adrese.Length > 0 Then
                        ' Only the first e-mail address is used.
                        email = Detalji_tvrtke.email_adrese(0).adresa
                    End If

                    If Detalji_tvrtke.skracena_tvrtka IsNot Nothing Then SkTvrtka = Detalji_tvrtke.skracena_tvrtka.ime

                    ' Without a seat record, street and town stay "" but the company can still be
                    ' offered by name. For example, ulica "Ilica", kucni_broj 1 and kucni_podbroj
                    ' "a" give "Ilica 1 a".
                    If Detalji_tvrtke.sjediste IsNot Nothing Then
                        ' Street, house number and sub-number are joined with spaces.
                        ulica_kucni_broj = Detalji_tvrtke.sjediste.ulica & " " & Detalji_tvrtke.sjediste.kucni_broj.ToString & " " & Detalji_tvrtke.sjediste.kucni_podbroj
                        grad = Detalji_tvrtke.sjediste.naziv_naselja
                    End If

                    ' A missing short name counts as no data, even if an address was found.
                    If SkTvrtka = "" Then
                        MessageBox.Show("Nema podataka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    ' All four lines are listed even when some values are empty.
                    Dim poruka As String = "Naziv firme: " & SkTvrtka & vbCrLf &
                                           "Adresa: " & ulica_kucni_broj & vbCrLf &
                                           "Mjesto: " & grad & vbCrLf &
                                           "eMAIL: " & email & vbCrLf

                    Dim frm As New frm_HELP_EditTxt_ORIG(poruka, True, "Želite li unjeti dobivene podatke u sustav?", 2500, False, True, False)
                    If frm.ShowDialog = DialogResult.OK Then
                        Me.txtCompanyName.Text = SkTvrtka
                        Me.txtStreet.Text = ulica_kucni_broj
                        Me.cmbTown.Text = grad
                        ' Unlike the VIES branch, no zip or country is written afterwards. Here
                        ' those two fields come only from the town lookup.
                        Me.cmbTown_LostFocus(Nothing, Nothing)
                        'obavezno poslije grada
                        Me.txtStreet.Text = ulica_kucni_broj
                        Me.txtMail.Text = email
                    End If
                    frm.Dispose()

                ElseIf chose_form.OptionChosed = 9 Then
                    ' Choosing option 9, or closing the dialog without OK, leaves the form
                    ' unchanged.
                    Exit Sub
                End If


            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click
        Try
            Dim item As ToolStripMenuItem = sender
            Dim sourceControl As ContextMenuStrip = item.Owner
            ' The menu's SourceControl is the control the menu was opened on, and its text is
            ' copied. False means the data is not kept on the clipboard after the application
            ' exits. Errors are swallowed.
            Clipboard.SetDataObject(sourceControl.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Edit mode is entered only from VIEW_DATA_STATIC. In any other mode the click does
        ' nothing.
        If m_mode = G_enumFormMode.VIEW_DATA_STATIC Then SetMode(G_enumFormMode.EDIT_DATA)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' A new company has nothing to revert to, so cancel closes the form; an existing one is
            ' read again from the database (action 140, as ShowCompanyDetail does).
            If m_mode = G_enumFormMode.CREATE_NEW_RECORD Then
                Me.Close()
                Exit Sub
            End If
            Dim dlg As New frm_BASE_DB_Get
            dlg.SetAction(140, m_Company.Company_ID)
            dlg.ShowDialog()
            If dlg.isOK Then
                LoadData(dlg.ResObj)
            Else
                ' On failure the form keeps the current control values and shows the dialog's
                ' error text.
                MessageBox.Show(dlg.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            dlg.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            SetData()
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            Dim iID As Integer = DL.BASE_InsertOrUpdateCompany(m_Company)
            ' A positive return is taken as the record id, so a newly inserted company gets its id
            ' before the reload below. A value of 0 or less keeps the current id.
            If iID > 0 Then m_Company.Company_ID = iID
            ' IsChanged is set once the write succeeds, even if the reload that follows fails.
            IsChanged = True
            Dim dlg As New frm_BASE_DB_Get
            dlg.SetAction(140, m_Company.Company_ID)
            dlg.ShowDialog()
            If dlg.isOK Then LoadData(dlg.ResObj)
            dlg.Dispose()
            ' The form closes after any save that threw no exception, whether the company was new
            ' or existing.
            If m_CLOSE_AVTER_INSERT Then Me.Close()
        Catch ex As Exception
            ' Save errors are passed through GetErrorMessage before they are shown.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PonistiToolStripMenuItem.Click
        ' In view mode the menu changes nothing. In other modes only a menu opened on
        ' lblUserAssign clears the assigned user, setting the id to 0 and emptying the label.
        If m_mode = G_enumFormMode.VIEW_DATA_STATIC Then Exit Sub
        Dim owner As ContextMenuStrip = CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip)
        If owner.SourceControl.Equals(lblUserAssign) Then
            m_Company.USER_ASSIGNED_ID = 0
            lblUserAssign.Text = ""
        End If
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frms As New frm_BASE_UserList_1(True, True, False)
            If frms.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The name and id come from the list's active row after OK. Without an active row
                ' nothing is assigned.
                If Not (frms.grdItems.ActiveRow Is Nothing) Then
                    lblUserAssign.Text = CStr(GetValue(frms.grdItems.ActiveRow, "Korisnik"))
                    m_Company.USER_ASSIGNED_ID = CInt(GetValue(frms.grdItems.ActiveRow, "USR_ID"))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnConrespondation_Click(sender As Object, e As EventArgs) Handles btnConrespondation.Click
        Try
            ' The same licence check guards btnNewNote. Without it, neither CRM window opens.
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim n_filter As New BASE_FILTER
            n_filter.CompanyName = m_Company.CompanyName
            n_filter.CompanyID = m_Company.Company_ID
            n_filter.INDEX = -1
            Dim frmNote As New frm_CRM_List_Note(n_filter)
            frmNote.ShowDialog()
            frmNote.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnNewNote_Click(sender As Object, e As EventArgs) Handles btnNewNote.Click
        Try
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim new_Note As New CRM_Note
            new_Note.CompanyID = m_Company.Company_ID
            new_Note.CompanyName = m_Company.CompanyName
            Dim frmNote As New frm_CRM_Note
            frmNote.SetParentNote(new_Note, 1)
            frmNote.ShowDialog()
            frmNote.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnContactAdd_Click(sender As Object, e As EventArgs) Handles btnContactAdd.Click
        Try
            Dim frm As New frm_BASE_Contact_FOOL(True)
            frm.SetMode(G_enumFormMode.CREATE_NEW_RECORD)
            frm.SetCompany(m_Company.Company_ID, m_Company.CompanyName)
            frm.ShowDialog()
            ' The contacts grid is reloaded from the database only when the contact form reports a
            ' change.
            If frm.IsChanged Then grdContacts.DataSource = New DAL_DB_BASE_MODUL(G_ConString).BASE_Contacts_GetByCompanyID(m_Company.Company_ID)
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnContactDetail_Click(sender As Object, e As EventArgs) Handles btnContactDetail.Click
        Try
            If grdContacts.ActiveRow Is Nothing Then Exit Sub
            ' Only a non-Nothing result from ShowContactDetail reloads the contacts grid.
            If ShowContactDetail(GetValue(grdContacts.ActiveRow, "ID")) IsNot Nothing Then grdContacts.DataSource = New DAL_DB_BASE_MODUL(G_ConString).BASE_Contacts_GetByCompanyID(m_Company.Company_ID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnShowLocation_Click(sender As Object, e As EventArgs) Handles btnShowLocation.Click, btnShowLocationDelivery.Click
        Try
            Dim sStreet As String = m_Company.ADDRES_STREET
            Dim sTown As String = m_Company.ADDRESS_CITY
            ' One handler serves both buttons. The delivery button swaps both street and town for
            ' the delivery pair.
            If sender Is btnShowLocationDelivery Then sStreet = m_Company.ADDRES_STREET_DELIVERY : sTown = m_Company.ADDRESS_CITY_DELIVERY
            Dim ADD As String = sStreet.Trim
            ' Street and town are joined with a comma, or either one is used alone. Example:
            ' "Ilica 1" and "Zagreb" give "Ilica 1,Zagreb", which is then sent escaped with
            ' ",hrvatska" appended.
            If sTown.Trim <> "" Then ADD = If(ADD = "", sTown.Trim, ADD & "," & sTown.Trim)
            If ADD <> "" Then ADD = "?q=" & Uri.EscapeDataString(ADD & ",hrvatska")
            ' When both parts are empty, no query is added and only the configured base site
            ' opens.
            Process.Start(My.Settings.WebSite_Location() & ADD)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblTitle_TabIndexChanged(sender As Object, e As EventArgs) Handles lblTitle.TabIndexChanged
        mod_GUI.SET_GUI_LABEL_FONT_SIZE(sender)
    End Sub

    ''' <summary>
    ''' Binds the towns, post codes and countries (loaded once by AutoCompleteCityZipCountry) to the address combos,
    ''' as the user card does; the texts already shown are kept.
    ''' </summary>
    Private Sub SetAutoCompleteCityZipCountry()
        ' A bound cmbZIP shows the combos were already set up, so later calls return at once.
        If cmbZIP.DataSource IsNot Nothing Then Exit Sub
        AutoCompleteCityZipCountry()
        ' The shown texts are saved before binding and written back afterwards, so binding does
        ' not lose values already loaded or typed.
        Dim sTown As String = cmbTown.Text, sZIP As String = cmbZIP.Text, sState As String = cmbState.Text
        cmbZIP.DataSource = G_acscZIP
        cmbZIP.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        cmbState.DataSource = G_acscCountry
        cmbState.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        cmbTown.DataSource = G_acscCity
        cmbTown.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        cmbTown.Text = sTown
        cmbZIP.Text = sZIP
        cmbState.Text = sState
    End Sub

    Private Sub cmbTown_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTown.Leave
        ' Returns without doing anything until the shared zip view exists.
        If G_ZIP_view Is Nothing Then Exit Sub
        ' Apostrophes in the town are doubled to keep the RowFilter string literal valid.
        G_ZIP_view.RowFilter = "CityTown='" + Convert.ToString(cmbTown.Value).Replace("'", "''") + "'"
        ' Fills only on exactly one matching row, an empty zip box and a non-empty town. A town
        ' with two zip rows fills nothing.
        If G_ZIP_view.Count = 1 And cmbZIP.Text = "" And Not cmbTown.Text = "" Then
            cmbZIP.Value = G_ZIP_view.Item(0)("ZipCode").ToString
            cmbState.Value = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

End Class

' Moves one FIN_Recept record (held in m_Recept) between the form's controls and the object, and
' lets keyboard shortcuts drive the form's add, edit and save buttons. LoadData sets the form to
' mode 2, fills every text box, date picker, number box and label from the record, and rebuilds
' the item table m_dtDataSource from the record's dtStavke rows. LoadSO_Data stamps seller-order
' and contact fields onto the current m_Recept. SetData goes the other way, copying control values
' and the item table back into m_Recept, after an optional user-code check that decides
' USER_CREATED_ID. Because LoadData replaces m_Recept, seller-order data from LoadSO_Data survives
' only if LoadSO_Data runs afterwards.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global

Partial Public Class frm_Recept
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False
    ''' <summary>
    ''' Routes shortcut keys according to m_Mode, where mode 2 is the state LoadData puts the form
    ''' in. Escape always closes. F5/Insert (add) and F9 (save) are ignored in mode 2, while F6
    ''' (edit) works only in mode 2. Any other key is passed to ShowPrecaci, and the handler
    ''' returns.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
            If m_Mode = 2 Then Exit Sub
            btnAdd_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If m_Mode <> 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            If m_Mode = 2 Then Exit Sub
            btnSave_Click_1(Nothing, Nothing)
        Else
            ShowPrecaci(e)
            Exit Sub
        End If

    End Sub
    Public Sub New()
        InitializeComponent()

    End Sub

    Public Sub DeleteTask(ByVal iReminderType As Integer)
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it and returns Cancel to the
    ''' caller.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Writes into the m_Recept currently held, so a later LoadData call discards these values. The
    ''' labels show the same order label and contact name that were stored.
    ''' </summary>
    Public Sub LoadSO_Data(ByVal oSO As FIN_SellerOrder)
        m_Recept.SO_ID = oSO.ID
        m_Recept.SO_LABEL = oSO.SO_LABELA
        m_Recept.CONTACT_ID = oSO.CONTACT_ID
        m_Recept.CONTACT_NAME = oSO.CONTACT_NAME
        lblSO.Text = oSO.SO_LABELA
        lblContact.Text = oSO.CONTACT_NAME
    End Sub
    ''' <summary>
    ''' SetMode(2) runs first, so shortcut keys behave as in edit mode from then on. Any exception
    ''' outside the per-row loop is caught and dropped without a message, leaving the controls
    ''' partly filled.
    ''' </summary>
    Public Sub LoadData(ByVal oRecept As FIN_Recept)
        Try
            SetMode(2)
            m_dtDataSource.Rows.Clear()
            m_Recept = oRecept
            Me.Text = m_Recept.LABEL & "  ID: " & m_Recept.ID.ToString
            txtAKTIVNOST_DOPUNSKO.Text = m_Recept.AKTIVNOST_DOPUNSKO
            txtAKTIVNOST_OSNOVNO.Text = m_Recept.AKTIVNOST_OSNOVNO
            txtBROJ_DOPUNSKOG_OSIGURANJA.Text = m_Recept.BROJ_DOPUNSKOG_OSIGURANJA
            txtEU_ISKAZNICA_BROJ.Text = m_Recept.EU_ISKAZNICA_BROJ
            txtIDENTIFIKACIJA_OSIGURANIKA_1.Text = m_Recept.IDENTIFIKACIJA_OSIGURANIKA_1
            txtIDENTIFIKACIJA_OSIGURANIKA_2.Text = m_Recept.IDENTIFIKACIJA_OSIGURANIKA_2
            lblIspostava.Text = m_Recept.ISPOSTAVA_NAME
            txtKATEGORIJA.Text = m_Recept.KATEGORIJA
            txtMATICNI_BROJ_OSIURANIKA.Text = m_Recept.MATICNI_BROJ_OSIURANIKA
            txtNapomena.Text = m_Recept.NAPOMENA
            txtPOTVRDA_BROJ.Text = m_Recept.POTVRDA_BROJ

            ' Both dates pass through CheckDate before reaching the pickers, rather than being
            ' assigned straight from the record.
            dtDATUM_NARUDZBE_POMAGALA.Value = mod_Global.CheckDate(m_Recept.DATUM_NARUDZBE_POMAGALA)
            dtDATUM_IZDAVANJA_POMAGALA.Value = mod_Global.CheckDate(m_Recept.DATUM_IZDAVANJA_POMAGALA)


            neIZNOS_DOPUNSKO.Value = m_Recept.IZNOS_DOPUNSKO
            neIZNOS_DOPUNSKO_PDV.Value = m_Recept.IZNOS_DOPUNSKO_PDV
            neIZNOS_OSIURANE_OSOBE.Value = m_Recept.IZNOS_OSIURANE_OSOBE
            neIZNOS_OSNOVNO.Value = m_Recept.IZNOS_OSNOVNO
            neIZNOS_OSNOVNO_PDV.Value = m_Recept.IZNOS_OSNOVNO_PDV
            neIZNOS_TOTAL.Value = m_Recept.IZNOS_TOTAL
            neFILE_BR_DOK.Value = m_Recept.HZZO_FILE_NUMBER
            neFILE_GODINA.Value = m_Recept.HZZO_FILE_YEAR


            lblContact.Text = m_Recept.CONTACT_NAME
            lblBill.Text = m_Recept.BILL_LABEL
            lblSO.Text = m_Recept.SO_LABEL

            cbOslobodjenje.Checked = m_Recept.IS_FREE

            m_dtDataSource.Rows.Clear()
            Dim oRow As DataRow
            If m_Recept.dtStavke IsNot Nothing Then
                ' Each dtStavke row becomes one grid row, with RS_/PMG_ columns renamed to the
                ' grid's column names. If a row fails, its message is shown and the loop moves on.
                ' The grid row already added by Rows.Add stays in the table, holding whatever
                ' fields were set before the failure.
                For i As Integer = 0 To m_Recept.dtStavke.Rows.Count - 1
                    Try
                        oRow = m_dtDataSource.Rows.Add()
                        oRow.Item("ID") = m_Recept.dtStavke.Rows(i).Item("RS_ID")
                        oRow.Item("POMAGALO_ID") = m_Recept.dtStavke.Rows(i).Item("RS_POMAGALO_ID")
                        oRow.Item("POMAGALO_NAZIV") = m_Recept.dtStavke.Rows(i).Item("PMG_NAZIV")
                        oRow.Item("POMAGALO_SIFRA") = m_Recept.dtStavke.Rows(i).Item("PMG_SIFRA")
                        oRow.Item("KOLICINA") = m_Recept.dtStavke.Rows(i).Item("RS_KOLICINA")
                        ' VPC and MPC_TOTAL are read through GetValue, while the other fields use
                        ' direct Item access.
                        oRow.Item("VPC") = mod_Global.GetValue(m_Recept.dtStavke.Rows(i), "RS_VPC")
                        oRow.Item("MPC") = m_Recept.dtStavke.Rows(i).Item("RS_MPC")
                        oRow.Item("MPC_TOTAL") = mod_Global.GetValue(m_Recept.dtStavke.Rows(i), "RS_IZNOS_STAVKE_MPC")
                        oRow.Item("TAX_VALUE") = m_Recept.dtStavke.Rows(i).Item("TAX_VALUE")
                        oRow.Item("TAX_ID") = m_Recept.dtStavke.Rows(i).Item("RS_TAX_ID")
                        ' New rows start unflagged, and the DELETE column carries the text shown
                        ' in the grid's delete cell.
                        oRow.Item("DELETED") = False
                        oRow.Item("DELETE") = "BRIŠI"


                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                grdStavke.UpdateData()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True unless the user-code check below rejects the save. The field copy after that
    ''' check runs either way, so callers must test the result before persisting m_Recept.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True
        Try
            ' With AUTENTICATE_ON_BILL_CLOSE on, the user types a code. frm_BASE_DB_Get then runs
            ' action 123 with the trimmed code and returns a BASE_User. That user becomes
            ' USER_CREATED_ID only if CanUserLogin and USR_IS_ACTIVE are both True. A cancelled
            ' prompt, a failed lookup (its m_bw_ErrMess is shown), a rejected user or any
            ' exception returns False.
            If mod_Global_FIN.varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True Then
                Try
                    Dim [oF] As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                    If [oF].ShowDialog = DialogResult.OK Then
                        Dim oFB As New DRATATO.frm_BASE_DB_Get

                        oFB.SetAction(123, [oF].CHOSED_VALUE.Trim())
                        oFB.ShowDialog()
                        If oFB.isOK = True Then
                            Dim oBaseUser As BASE_User = oFB.ResObj
                            If oBaseUser.CanUserLogin = True Then
                                If oBaseUser.USR_IS_ACTIVE = True Then
                                    m_Recept.USER_CREATED_ID = oBaseUser.ID
                                Else
                                    MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                SetData = False
                            End If
                        Else
                            MessageBox.Show(oFB.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            SetData = False
                        End If
                        oFB.Dispose()
                    Else
                        SetData = False
                    End If
                Catch ex As Exception
                    SetData = False
                End Try
            Else
                ' Without the check, the logged-in user is recorded as creator.
                m_Recept.USER_CREATED_ID = mod_Global.G_Korisnik_Logged.ID
            End If
            ' DATE_CREATED is reset to the current time on every call, including for a record that
            ' was loaded for editing.
            m_Recept.DATE_CREATED = Now


            ' Text values are trimmed before storing, so leading or trailing spaces typed by the
            ' user are dropped.
            m_Recept.AKTIVNOST_DOPUNSKO = txtAKTIVNOST_DOPUNSKO.Text.Trim
            m_Recept.AKTIVNOST_OSNOVNO = txtAKTIVNOST_OSNOVNO.Text.Trim
            m_Recept.BROJ_DOPUNSKOG_OSIGURANJA = txtBROJ_DOPUNSKOG_OSIGURANJA.Text.Trim
            m_Recept.EU_ISKAZNICA_BROJ = txtEU_ISKAZNICA_BROJ.Text.Trim
            m_Recept.IDENTIFIKACIJA_OSIGURANIKA_1 = txtIDENTIFIKACIJA_OSIGURANIKA_1.Text.Trim
            m_Recept.IDENTIFIKACIJA_OSIGURANIKA_2 = txtIDENTIFIKACIJA_OSIGURANIKA_2.Text.Trim
            m_Recept.KATEGORIJA = txtKATEGORIJA.Text.Trim

            m_Recept.MATICNI_BROJ_OSIURANIKA = txtMATICNI_BROJ_OSIURANIKA.Text.Trim
            m_Recept.NAPOMENA = txtNapomena.Text.Trim
            m_Recept.POTVRDA_BROJ = txtPOTVRDA_BROJ.Text.Trim


            m_Recept.DATUM_NARUDZBE_POMAGALA = Check_DBNULL(dtDATUM_NARUDZBE_POMAGALA.Value)
            m_Recept.DATUM_IZDAVANJA_POMAGALA = Check_DBNULL(dtDATUM_IZDAVANJA_POMAGALA.Value)
            m_Recept.IZNOS_TOTAL = neIZNOS_TOTAL.Value
            m_Recept.IZNOS_DOPUNSKO = neIZNOS_DOPUNSKO.Value
            m_Recept.IZNOS_DOPUNSKO_PDV = neIZNOS_DOPUNSKO_PDV.Value
            m_Recept.IZNOS_OSIURANE_OSOBE = neIZNOS_OSIURANE_OSOBE.Value
            m_Recept.IZNOS_OSNOVNO = neIZNOS_OSNOVNO.Value
            m_Recept.IZNOS_OSNOVNO_PDV = neIZNOS_OSNOVNO_PDV.Value
            m_Recept.HZZO_FILE_NUMBER = neFILE_BR_DOK.Value
            m_Recept.HZZO_FILE_YEAR = neFILE_GODINA.Value

            m_Recept.IS_FREE = cbOslobodjenje.Checked
            ' Hands over the grid's item table, including rows whose DELETED flag is set, for
            ' whatever code persists the record to process.
            m_Recept.dtImput = m_dtDataSource

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Function


End Class

' Validates the form's input for the record held in m_Recept and switches the form between
' read-only, edit and insert layouts. ValidateFields runs an ordered chain of checks and stops at
' the first failure. It focuses the failing control and reports one message, using IsPotvrdaOK and
' IsIdentifikacijaOsiguranikaOK for format checks. SetMode stores the mode and binds the item grid
' to a view of m_dtDataSource that hides rows flagged DELETED. It then applies SetGUI_ReadOnlyMode
' or SetGUI_EditMode; for insert it first replaces m_Recept and seeds defaults. The Load handler
' styles the form, loads the G_APP_BAZE global if needed, and then decides whether the auto-import
' button is shown.
Imports System.ComponentModel
Imports DRATATO
Imports DRATATO.Mod_Main
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Misc
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frm_Recept
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks are nested so only the first failure counts, in this order: confirmation number
    ''' presence and format, ISPOSTAVA_ID, the supplementary amount and policy pair, insured-person
    ''' identification, order date, then the amount sum. Returns True only when every check passes,
    ''' and False after logging if any exception is thrown.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim ret As Boolean = True
            Dim Message As String = ""

            ' Presence is read from m_Recept.POTVRDA_BROJ, while IsPotvrdaOK reads txtPOTVRDA_BROJ
            ' itself.
            If m_Recept.POTVRDA_BROJ = "" Then
                Message = "Unesite broj potvrde!"
                txtPOTVRDA_BROJ.Focus()
                ret = False
            Else
                If Not IsPotvrdaOK() Then
                    Message = "Neispravan broj potvrde!" & vbNewLine & "N(max3) +  /  + N(max10)"
                    txtPOTVRDA_BROJ.Focus()
                    ret = False
                Else

                    ' Zero means none chosen; a record created by SetMode's insert path starts
                    ' with the default from G_Postavke_DB.
                    If m_Recept.ISPOSTAVA_ID = 0 Then
                        Message = "Unesite ispostavu!"
                        btnListIspostave.Focus()
                        ret = False
                    Else
                        ' Not applies to the whole comparison, so this means amount not zero and
                        ' policy blank. The next check is the mirror case, so amount and policy
                        ' number must be both set or both empty.
                        If Not neIZNOS_DOPUNSKO.Value = 0 And txtBROJ_DOPUNSKOG_OSIGURANJA.Text.Trim = "" Then
                            Message = "Unesite policu dopunskog osiguranja!"
                            txtBROJ_DOPUNSKOG_OSIGURANJA.Focus()
                            ret = False
                        Else
                            If neIZNOS_DOPUNSKO.Value = 0 And Not txtBROJ_DOPUNSKOG_OSIGURANJA.Text.Trim = "" Then
                                Message = "Unesite iznos dopunskog osiguranja!"
                                neIZNOS_DOPUNSKO.Focus()
                                ret = False
                            Else
                                ' Fails only when all three identification routes are empty: blank
                                ' txtMATICNI_BROJ_OSIURANIKA, blank EU card number, and not both
                                ' identification parts filled (one missing part counts as none).
                                If txtMATICNI_BROJ_OSIURANIKA.Text.Trim = "" And (txtIDENTIFIKACIJA_OSIGURANIKA_1.Text.Trim = "" Or txtIDENTIFIKACIJA_OSIGURANIKA_2.Text.Trim = "") And txtEU_ISKAZNICA_BROJ.Text.Trim = "" Then
                                    Message = "Nema podataka za identifikaciju osiguranika !"
                                    txtMATICNI_BROJ_OSIURANIKA.Focus()
                                    ret = False
                                Else
                                    If Not IsIdentifikacijaOsiguranikaOK() Then
                                        Message = "Neispravna identifikaciju osiguranika!"
                                        txtMATICNI_BROJ_OSIURANIKA.Focus()
                                        ret = False
                                    Else
                                        ' DateTime.MinValue is treated as no date entered.
                                        If m_Recept.DATUM_NARUDZBE_POMAGALA.Equals(DateTime.MinValue) Then
                                            Message = "Unesite datum narudžbe pomagala!"
                                            dtDATUM_NARUDZBE_POMAGALA.Focus()
                                            ret = False
                                        Else
                                            ' The three shares are summed and rounded to 2
                                            ' decimals before comparing with neIZNOS_TOTAL, which
                                            ' SetGUI_EditMode does not enable. For example, 12.50
                                            ' + 30.00 + 7.50 passes only against a total of 50.00;
                                            ' a total of 50.01 fails.
                                            If Not (mod_Functions.RoundDecimal(neIZNOS_DOPUNSKO.Value + neIZNOS_OSNOVNO.Value + neIZNOS_OSIURANE_OSOBE.Value, 2) = neIZNOS_TOTAL.Value) Then
                                                Message = "Zbroj  dopunskog osiguranja, osnovnog osiguranja te Iznos sudjelovanja osigurane osobe se ne slaže s vrijednosti pomagala!"
                                                neIZNOS_TOTAL.Focus()
                                                ret = False
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If





            ' Every failing branch sets both ret and Message, so the dialog shows exactly one
            ' message. After the dialog closes, an Enter keystroke is sent to the active
            ' application.
            If Not ret And Message <> "" Then
                System.Windows.Forms.MessageBox.Show(Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If
            Return ret
        Catch ex As Exception
            mod_Log.ErrorFileWrite(ex.ToString)
        End Try
        ' Reached only through the Catch block.
        Return False
    End Function

    ''' <summary>
    ''' Accepts text of the form numeric/numeric where the part before the slash has at most 3
    ''' characters. For example, "12/3456" passes; "1234/5" fails on length; "12/34/5" fails because
    ''' it splits into three parts; "12-3456" fails with only one part; "/5" fails because an empty
    ''' part is not numeric.
    ''' </summary>
    Function IsPotvrdaOK() As Boolean
        Dim ret As Boolean = False
        Try
            Dim strarr = txtPOTVRDA_BROJ.Text.Trim.Split("/")
            If Not strarr.Count = 2 Then
                Return False
            Else
                If strarr(0).Length > 3 Then
                    Return False
                Else
                    If Not IsNumeric(strarr(0)) Then
                        Return False
                    End If
                    If Not IsNumeric(strarr(1)) Then
                        Return False
                    End If
                End If
                Return True
            End If
        Catch ex As Exception

        End Try
        ' ret stays False, so an exception during the check counts as invalid.
        Return ret
    End Function
    ''' <summary>
    ''' A blank policy number is accepted; otherwise it must be exactly 8 characters and numeric.
    ''' For example, "12345678" passes and "1234567" fails, and an exception yields False.
    ''' </summary>
    Function IsDopunskoOK() As Boolean
        Dim ret As Boolean = False
        Try
            Dim DopunskoBroj As String = txtBROJ_DOPUNSKOG_OSIGURANJA.Text.Trim
            If DopunskoBroj = "" Then
                Return True
            Else
                If DopunskoBroj.Length <> 8 Then
                    Return False
                End If
                If Not IsNumeric(DopunskoBroj) Then
                    Return False
                End If
                Return True
            End If
        Catch ex As Exception

        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Routes are tried in priority order. A non-blank txtMATICNI_BROJ_OSIURANIKA must be 9 numeric
    ''' characters and decides the result alone, even if other fields are filled. Otherwise any
    ''' non-blank EU card number is accepted without a format check. Otherwise the two
    ''' identification parts are checked as 3 and 8 numeric characters. Example: "123456789" passes,
    ''' "12345678" fails.
    ''' </summary>
    Function IsIdentifikacijaOsiguranikaOK() As Boolean
        Dim ret As Boolean = False
        Try
            Dim Tmp As String
            If txtMATICNI_BROJ_OSIURANIKA.Text.Trim <> "" Then
                Tmp = txtMATICNI_BROJ_OSIURANIKA.Text.Trim
                If Tmp.Length <> 9 Then Return False
                If Not IsNumeric(Tmp) Then Return False
                Return True
            Else
                If txtEU_ISKAZNICA_BROJ.Text.Trim <> "" Then
                    Tmp = txtEU_ISKAZNICA_BROJ.Text.Trim
                    Return True
                Else
                    If Not txtIDENTIFIKACIJA_OSIGURANIKA_1.Text.Trim And Not txtIDENTIFIKACIJA_OSIGURANIKA_2.Text.Trim Then
                        Tmp = txtIDENTIFIKACIJA_OSIGURANIKA_1.Text.Trim
                        If Tmp.Length <> 3 Then Return False
                        If Not IsNumeric(Tmp) Then Return False

                        Tmp = txtIDENTIFIKACIJA_OSIGURANIKA_2.Text.Trim
                        If Tmp.Length <> 8 Then Return False
                        If Not IsNumeric(Tmp) Then Return False
                        Return True
                    End If
                End If
            End If
            ' Reached when no branch above returned; an exception instead leaves ret False.
            Return True
        Catch ex As Exception

        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Copies the Text of whichever control opened the shared context menu. Passing False means the
    ''' clipboard content is not kept after the application exits. Clipboard failures are swallowed.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click
        Try
            Dim item As ToolStripMenuItem = sender
            Dim contextMenu As ContextMenuStrip = item.Owner
            Clipboard.SetDataObject(contextMenu.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unlinks the bill or the contact depending on which label opened the menu, resetting its ID
    ''' to the empty value (0 or Guid.Empty) and clearing the label text; other source controls
    ''' change nothing. SetGUI_ReadOnlyMode disables this item and SetGUI_EditMode enables it.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PonistiToolStripMenuItem.Click
        Dim item As ToolStripMenuItem = sender
        Dim contextMenu As ContextMenuStrip = item.Owner
        If contextMenu.SourceControl.Equals(lblBill) Then
            m_Recept.BILL_ID = 0
            lblBill.Text = ""
        Else
            If contextMenu.SourceControl.Equals(lblContact) Then
                m_Recept.CONTACT_ID = Guid.Empty
                lblContact.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches a read-only form to edit mode without the CanEdit_RECEPT check that btnEdit_Click_1
    ''' makes; in any other mode it does nothing.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs)

        If m_Mode = mod_Enums.Mode.ReadOnly Then
            SetMode(mod_Enums.Mode.Edit)
        End If
    End Sub

#Region " DATASOURCE "

    ''' <summary>
    ''' Builds the empty table behind the item grid. DELETED marks a row as removed while keeping it
    ''' in the table, and SetMode's view filters on that column, so the name must match the
    ''' RowFilter there.
    ''' </summary>
    Function CreateAccount_DataSource() As DataTable
        Dim DT As New DataTable

        DT.Columns.Add("ID", GetType(Integer))
        DT.Columns.Add("RCPT_ID", GetType(Integer))
        DT.Columns.Add("POMAGALO_ID", GetType(Integer))
        DT.Columns.Add("POMAGALO_NAZIV", GetType(String))
        DT.Columns.Add("POMAGALO_SIFRA", GetType(String))
        DT.Columns.Add("KOLICINA", GetType(Double))
        DT.Columns.Add("VPC", GetType(Double))
        DT.Columns.Add("MPC", GetType(Double))
        DT.Columns.Add("TAX_VALUE", GetType(Double))
        DT.Columns.Add("TAX_ID", GetType(Integer))
        DT.Columns.Add("MPC_TOTAL", GetType(Double))
        DT.Columns.Add("DELETED", GetType(Boolean))
        DT.Columns.Add("DELETE", GetType(String))
        Return DT
    End Function

#End Region


    ''' <summary>
    ''' mode is compared against mod_Enums.Mode values; a value matching none of them only rebinds
    ''' the grid.
    ''' </summary>
    Sub SetMode(mode As Integer)
        Try

            m_Mode = mode

            ' A new empty table is created only while the grid has no columns, before anything was
            ' bound. Later mode changes rebind the existing m_dtDataSource, so loaded items are
            ' kept.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If

            ' Rows with DELETED True stay in m_dtDataSource but are hidden from the grid.
            Dim dv As New DataView(m_dtDataSource) With {
              .RowFilter = "DELETED=FALSE"
            }
            grdStavke.DataSource = dv

            If m_Mode = mod_Enums.Mode.ReadOnly Then
                SetGUI_ReadOnlyMode()
            Else

                If m_Mode = mod_Enums.Mode.Edit Then
                    SetGUI_EditMode()
                Else

                    If m_Mode = mod_Enums.Mode.Insert Then
                        ' Insert starts from a new FIN_Recept, dropping the previous record. The
                        ' order date defaults to now and ISPOSTAVA to the configured default
                        ' before the editable layout is applied.
                        m_Recept = New FIN_Recept
                        ClearData()
                        dtDATUM_NARUDZBE_POMAGALA.Value = Now
                        m_Recept.ISPOSTAVA_ID = G_Postavke_DB.RCPT_DEFAULT_ISPOSTAVA_ID
                        lblIspostava.Text = G_Postavke_DB.RCPT_DEFAULT_ISPOSTAVA_NAME

                        SetGUI_EditMode()
                    End If
                End If
            End If

        Catch ex As Exception
            ' m_Mode is set first, so it holds the new mode even when applying the layout fails
            ' here.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Clears only the issue date by setting its value to DBNull; no other control is reset here.
    ''' </summary>
    Sub ClearData()
        Try

            dtDATUM_IZDAVANJA_POMAGALA.Value = DBNull.Value

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Disables every input, gives btnClose the focus, and lets lblBill take the full width of
    ''' lblSO because btnRacuni is hidden.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()
        Try
            Me.ActiveControl = btnClose

            btnRecalculate.Enabled = False
            PonistiToolStripMenuItem.Enabled = False
            btnEdit.Visible = True
            btnSave.Visible = False
            btnCancel.Visible = False
            btnClose.Visible = True
            btnRacuni.Visible = False
            lblBill.Width = lblSO.Width
            Dim IsEnabled As Boolean = False
            SET_GUI_FORM_CALENDAR_COMBO(dtDATUM_NARUDZBE_POMAGALA, IsEnabled)
            SET_GUI_FORM_CALENDAR_COMBO(dtDATUM_IZDAVANJA_POMAGALA, IsEnabled)
            SET_GUI_TEXTBOX(txtAKTIVNOST_DOPUNSKO, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtAKTIVNOST_OSNOVNO, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtBROJ_DOPUNSKOG_OSIGURANJA, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtEU_ISKAZNICA_BROJ, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtIDENTIFIKACIJA_OSIGURANIKA_1, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtIDENTIFIKACIJA_OSIGURANIKA_2, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtKATEGORIJA, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtMATICNI_BROJ_OSIURANIKA, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtNapomena, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtPOTVRDA_BROJ, IsEnabled, False, False)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_DOPUNSKO, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_DOPUNSKO_PDV, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_OSIURANE_OSOBE, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_OSNOVNO, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_OSNOVNO_PDV, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_TOTAL, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neFILE_BR_DOK, IsEnabled, False, 0)
            SET_GUI_NUMERIC_EDITOR(neFILE_GODINA, IsEnabled, False, 0)

            cbOslobodjenje.Enabled = IsEnabled

            btnListContacts.Visible = IsEnabled
            btnListIspostave.Visible = IsEnabled

            ' Collapses the second panel of SplitContainer1 in read-only mode; edit mode shows it
            ' again.
            SplitContainer1.Panel2Collapsed = Not IsEnabled

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors SetGUI_ReadOnlyMode with IsEnabled True. The exceptions are neIZNOS_DOPUNSKO_PDV,
    ''' neIZNOS_OSNOVNO_PDV and neIZNOS_TOTAL, which get Not IsEnabled and stay disabled while
    ''' editing.
    ''' </summary>
    Sub SetGUI_EditMode()
        Try

            btnRecalculate.Enabled = True
            PonistiToolStripMenuItem.Enabled = True
            btnEdit.Visible = False
            btnSave.Visible = True
            btnCancel.Visible = True
            btnClose.Visible = False
            btnRacuni.Visible = True
            ' lblBill is narrowed by btnRacuni's width plus a 5-pixel gap so the now visible
            ' button fits beside it. For example, lblSO at 300 and btnRacuni at 25 gives 270.
            lblBill.Width = lblSO.Width - btnRacuni.Width - 5
            Dim IsEnabled As Boolean = True
            SET_GUI_FORM_CALENDAR_COMBO(dtDATUM_NARUDZBE_POMAGALA, IsEnabled)
            SET_GUI_FORM_CALENDAR_COMBO(dtDATUM_IZDAVANJA_POMAGALA, IsEnabled)
            SET_GUI_TEXTBOX(txtAKTIVNOST_DOPUNSKO, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtAKTIVNOST_OSNOVNO, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtBROJ_DOPUNSKOG_OSIGURANJA, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtEU_ISKAZNICA_BROJ, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtIDENTIFIKACIJA_OSIGURANIKA_1, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtIDENTIFIKACIJA_OSIGURANIKA_2, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtKATEGORIJA, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtMATICNI_BROJ_OSIURANIKA, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtNapomena, IsEnabled, False, False)
            SET_GUI_TEXTBOX(txtPOTVRDA_BROJ, IsEnabled, False, False)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_DOPUNSKO, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_DOPUNSKO_PDV, Not IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_OSIURANE_OSOBE, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_OSNOVNO, IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_OSNOVNO_PDV, Not IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neIZNOS_TOTAL, Not IsEnabled, True, 2)
            SET_GUI_NUMERIC_EDITOR(neFILE_BR_DOK, IsEnabled, False, 0)
            SET_GUI_NUMERIC_EDITOR(neFILE_GODINA, IsEnabled, False, 0)
            btnListContacts.Visible = IsEnabled
            btnListIspostave.Visible = IsEnabled
            cbOslobodjenje.Enabled = IsEnabled

            SplitContainer1.Panel2Collapsed = Not IsEnabled
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Styles the form, then loads G_APP_BAZE through a modal frm_BASE_DB_Get only while that
    ''' global is still Nothing, so a later opening reuses the loaded table.
    ''' </summary>
    Private Sub frm_RES_ResoutceRezervacija_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadStaticStrings()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        BackColor = Var_Color_FormBackground

        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        SplitContainer2.Panel2.BackColor = Var_Color_PanelBackground
        SET_GUI_TITLE_SMALL(lblTitle1)

        SET_GUI_LABEL_LINK(lblBill, False)
        SET_GUI_LABEL_LINK(lblSO, False)
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_VALUE(lblIspostava, False)

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground


        If G_APP_BAZE Is Nothing Then
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(Mod_Enums.BasePartActionEnum.DB_TABLE_RECEPT_IMPORT_PROCEDURE, Nothing)
            frm.ShowDialog()

            ' On failure the dialog's error is shown and the handler returns, skipping the
            ' auto-import check below; the form itself still opens.
            If Not frm.isOK Then
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm.Dispose()
                Return
            End If
            frm.Dispose()
        End If
        ' The auto-import button is made visible only when the loaded table has rows; nothing here
        ' hides it otherwise.
        If G_APP_BAZE.Rows.Count > 0 Then
            btnAutoImport.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Sets the tooltip texts; the key names in them are only text here. Exceptions are reported
    ''' through SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Sub LoadStaticStrings()
        Try

            ttInfo.SetToolTip(btnListContacts, "Lista stranki")
            ttInfo.SetToolTip(btnAdd, "Dodavanje stavke (F5 ili Insert)")
            ttInfo.SetToolTip(btnDelete, "Brisanje stavke")
            ttInfo.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje naloga (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje naloga (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
            ttInfo.SetToolTip(btnAutoImport, "Uvoz recepta iz eksterne baze")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CanEdit_RECEPT must allow editing first, and only a read-only form switches to edit mode.
    ''' </summary>
    Private Sub btnEdit_Click_1(sender As Object, e As EventArgs) Handles btnEdit.Click
        If Not CanEdit_RECEPT() Then Return

        If m_Mode = mod_Enums.Mode.ReadOnly Then
            SetMode(mod_Enums.Mode.Edit)
        End If
    End Sub

End Class

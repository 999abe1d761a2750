' Handles the service order form's header validation, default values, edit and read-only layouts,
' and the item grid's rows and totals. SetMode is the entry point: it binds the grid to a view of
' m_dtDataSource that hides deleted rows, then lays out the form for the mode. For mode 3 it also
' resets the controls, creates a new m_Nalog and applies the local default settings.
' ValidateFields checks the header fields in a fixed order, then stock release through
' CAN_CLOSE_NALOG, then each item's OPIS text. SetRow fills and prices one item row, and
' Recalculate_DOC sums the row totals into m_Nalog.NALOG_VPI.
Imports DRATATO
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Imports System.Drawing.Printing
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinSchedule
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography.Pkcs

Partial Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits Form

#Region "Functions"

    ''' <summary>
    ''' The checks form a single ElseIf chain, so only the first failing check is reported and its
    ''' picker button gets focus. The grid rows are examined only when every header check passes.
    ''' Any exception shows the message and returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bOK As Boolean = True
            Dim sMess As String = ""
            ' Both operands of "And" are always evaluated. The contact check fails only when
            ' COMPANY_ID is 0 and CONTACT_ID also equals a newly constructed Guid.
            If m_Nalog.COMPANY_ID = 0 And m_Nalog.CONTACT_ID.Equals(New Guid()) Then
                sMess = "Odaberite kontakt osobu!"
                btnListContacts.Focus()
                bOK = False
            ElseIf m_Nalog.VRSTA_ID = 0 Then
                sMess = "Odaberite vrstu naloga!"
                btnListNalogType.Focus()
                bOK = False
            ElseIf m_Nalog.STATUS_ID = 0 Then
                sMess = "Odaberite status naloga!"
                btnListNalogStatus.Focus()
                bOK = False
            ElseIf m_Nalog.USR_ID_ODRADIO = 0 And Not G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL Then
                sMess = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                bOK = False
            ElseIf m_Nalog.OrganisationUnitID = 0 Then
                sMess = "Odaberite organizacijsku jedinicu!"
                btnListOrganizationUnits.Focus()
                bOK = False
            ElseIf Check_DBNULL(Me.dtDatePrijem.Value) Is Nothing Then
                sMess = "Unesite datum prijema!"
                dtDatePrijem.Focus()
                bOK = False
            ElseIf G_Postavke_DB.SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS AndAlso Not CAN_CLOSE_NALOG(True, False) Then
                sMess = "Kod prebacivanja  u krajnji status sav fakturirani materijal mora biti razdužen sa skladišta!"
                btnListNalogStatus.Focus()
                bOK = False
            ElseIf G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS AndAlso Not CAN_CLOSE_NALOG(False, True) Then
                sMess = "Kod prebacivanja u krajnji status sav materijal mora biti razdužen sa skladišta!"
                btnListNalogStatus.Focus()
                bOK = False
            Else
                ' Deleted rows and the grid's add-row are skipped. The loop stops at the first
                ' failing row, and the length check comes before the blank check. For example, an
                ' OPIS of 1005 characters reports "1005 / 1000" and selects that cell.
                For i = 0 To grdStavke.Rows.Count - 1
                    If Not GetValue(grdStavke.Rows(i), "DELETED") And Not grdStavke.Rows(i).IsAddRow Then
                        If grdStavke.Rows(i).Cells("OPIS").Value.ToString().Length > 1000 Then
                            sMess = "Opis stavke prešao maksimalni broj karaktera!"
                            sMess = sMess & vbCrLf & grdStavke.Rows(i).Cells("OPIS").Value.ToString().Length.ToString() & " / 1000"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            bOK = False
                            Exit For
                        End If
                        If grdStavke.Rows(i).Cells("OPIS").Value.ToString().Trim().Length = 0 Then
                            sMess = "Obavezan upis polja polja 'Opis'!"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            bOK = False
                            Exit For
                        End If
                    End If
                Next
            End If
            ' Every failing branch sets a message, so the box appears whenever validation fails.
            ' After the modal box closes, SendKeys queues an Enter keystroke for whichever control
            ' then has focus.
            If Not bOK And sMess <> "" Then
                MessageBox.Show(sMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If
            ValidateFields = bOK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ValidateFields = False
        End Try
    End Function

    ''' <summary>
    ''' Returns True unless the order's status is final and a stock row shows a deviation, or the
    ''' check fails. When
    ''' bCheckRobaRelised is True, the invoiced-only check is not run, because the two checks are
    ''' exclusive branches.
    ''' </summary>
    Private Function CAN_CLOSE_NALOG(bCheckRobaFactured As Boolean, bCheckRobaRelised As Boolean) As Boolean
        ' The result starts as True. A status that is not final, or two False flags, returns True
        ' without running any query.
        CAN_CLOSE_NALOG = True
        Try
            Dim Stat As SER_Status = New SER_Status(m_Nalog.STATUS_ID)
            If Stat.IS_FINAL Then
                If bCheckRobaRelised Then
                    Dim BASE As New frm_BASE_DB_Get
                    Dim FILTER As New BASE_FILTER
                    FILTER.SERVISNI_NALOG_ID = m_Nalog.ID
                    ' The lookup runs in a modal frm_BASE_DB_Get dialog. When isOK is set, its
                    ' ResObj holds a DataTable with one ODSTUPANJE value per stock row.
                    BASE.SetAction(1009, FILTER)
                    BASE.ShowDialog()
                    If BASE.isOK Then
                        Dim dt As DataTable = CType(BASE.ResObj, DataTable)
                        For i = 0 To dt.Rows.Count - 1
                            ' This release check blocks closing on any non-zero ODSTUPANJE,
                            ' negative values included. The invoiced check below blocks only on
                            ' positive values, so a row with -2 fails here but passes there.
                            If Not (GetValue(dt.Rows(i), "ODSTUPANJE") = 0) Then
                                CAN_CLOSE_NALOG = False
                                Exit For
                            End If
                        Next
                    Else
                        ' A failed query shows the dialog's error text and is treated as "cannot
                        ' close".
                        MessageBox.Show(BASE.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CAN_CLOSE_NALOG = False
                    End If
                    BASE.Dispose()
                ElseIf bCheckRobaFactured Then
                    Dim BASE As New frm_BASE_DB_Get
                    Dim FILTER As New BASE_FILTER
                    FILTER.SERVISNI_NALOG_ID = m_Nalog.ID
                    BASE.SetAction(609, FILTER)
                    BASE.ShowDialog()
                    If BASE.isOK Then
                        Dim dt As DataTable = CType(BASE.ResObj, DataTable)
                        For i = 0 To dt.Rows.Count - 1
                            If GetValue(dt.Rows(i), "ODSTUPANJE") > 0 Then
                                CAN_CLOSE_NALOG = False
                                Exit For
                            End If
                        Next
                    Else
                        MessageBox.Show(BASE.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CAN_CLOSE_NALOG = False
                    End If
                    BASE.Dispose()
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            CAN_CLOSE_NALOG = False
        End Try

    End Function
    ''' <summary>
    ''' Resets the description and four header labels. lblOrganizationUnit is not cleared here;
    ''' SetPredefiniranePostavke fills it only when a default user applies.
    ''' </summary>
    Public Sub ClearControls()

        Me.txtOpis.Text = ""

        Me.lblContact.Text = ""
        Me.lblNalogType.Text = ""
        Me.lblNalogStatus.Text = ""
        Me.lblUserAssigned.Text = ""
    End Sub
    ''' <summary>
    ''' A configured default service user takes precedence over the logged-in user, and the
    ''' organisational unit is always taken from whichever user is chosen. The status and type
    ''' defaults apply independently of the user defaults. Exceptions are swallowed, so any defaults
    ''' set before a failure remain in place.
    ''' </summary>
    Public Sub SetPredefiniranePostavke()
        'u ova polja stavljam  id-a :)
        Try
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID <> 0 Then
                Me.lblUserAssigned.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER
                m_Nalog.USR_ID_ODRADIO = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID
                ' A BASE_User is built from the default user's ID, and its organisational unit
                ' fills both the label and m_Nalog.
                Dim Serviser As New BASE_User(G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID)
                Me.lblOrganizationUnit.Text = Serviser.OrganisationUnit
                m_Nalog.OrganisationUnitID = Serviser.OrganisationUnitID
            ElseIf G_Postavke_LOCAL.SER_SET_LOGED_USER_AS_ASSIGNED Then
                Me.lblUserAssigned.Text = G_Korisnik_Logged.NAZIV
                m_Nalog.USR_ID_ODRADIO = G_Korisnik_Logged.ID
                Me.lblOrganizationUnit.Text = G_Korisnik_Logged.OrganisationUnit
                m_Nalog.OrganisationUnitID = G_Korisnik_Logged.OrganisationUnitID
            End If
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID <> 0 Then
                Me.lblNalogStatus.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS
                m_Nalog.STATUS_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID
            End If
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID <> 0 Then
                Me.lblNalogType.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA
                m_Nalog.VRSTA_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' m_mode is stored before anything else so that SetGUI_EditMode's mode-3 check sees the new
    ''' value. Modes 1, 2 and 3 are handled here; any other value only rebinds the grid and
    ''' reapplies its appearance.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)

        m_mode = mode
        Try

            ' The backing table is created only while the grid's first band has no columns, so
            ' later calls reuse the existing m_dtDataSource and its rows.
            If Me.grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If
            Dim dvgrid As DataView
            dvgrid = New DataView(Me.m_dtDataSource)
            ' Rows marked DELETED stay in m_dtDataSource but are hidden from the grid by this
            ' view.
            dvgrid.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dvgrid

            ' A new order gets TIP_ID 6, receipt date now, the logged user as creator and the
            ' local defaults. The table's rows are then cleared, which also empties the bound
            ' view.
            If mode = 3 Then
                ClearData()
                LoadProductsValueList()
                ClearControls()
                Me.dtDatePrijem.Value = Now
                m_Nalog = New SER_Nalog
                m_Nalog.TIP_ID = 6
                SetPredefiniranePostavke()
                m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
                ' In this fallback the table is bound directly, without the DELETED filter applied
                ' above.
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource
                End If
                lblTitle.Text = "Unos"

                m_dtDataSource.Rows.Clear()
                SetGUI_EditMode()

            ElseIf mode = 1 Then
                LoadProductsValueList()
                ' Leaving edit mode commits any cell value still being edited before the layout
                ' switches.
                grdStavke.PerformAction(UltraGridAction.ExitEditMode)
                SetGUI_EditMode()
            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()
            End If

            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' IsAdmin is a local constant False here. Every picker button is hidden and the date and text
    ''' fields are made read-only, so the labels are widened to the full date-control width.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        Me.SplitContainer2.Panel2Collapsed = True


        Me.ActiveControl = btnClose
        Me.CancelToolStripMenuItem.Enabled = False
        ' SplitContainer1 shrinks to leave room for pan4 plus a 5-pixel gap.
        Me.SplitContainer1.Size = New System.Drawing.Size(Me.panMain.Width - pan4.Width - 5, Me.panMain.Height)

        Me.pan4.Visible = True

        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True


        Dim IsAdmin As Boolean = False
        Me.lblContact.Width = Me.dtDatePrijem.Width


        lblNalogStatus.Width = dtDatePrijem.Width
        lblSO.Width = dtDatePrijem.Width
        lblNalogType.Width = dtDatePrijem.Width
        lblUserAssigned.Width = dtDatePrijem.Width
        lblOrganizationUnit.Width = dtDatePrijem.Width


        btnListOrganizationUnits.Visible = IsAdmin
        btnListContacts.Visible = IsAdmin
        btnListUsers.Visible = IsAdmin
        btnListNalogType.Visible = IsAdmin
        btnListNalogStatus.Visible = IsAdmin
        btnListSO.Visible = IsAdmin
        btnListRadnje.Visible = IsAdmin


        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDatePrijem, IsAdmin)

        SET_GUI_TEXTBOX(Me.txtOpis, IsAdmin, False, False)
        SET_GUI_TEXTBOX(Me.txtOpis_DG, IsAdmin, False, False)
        SET_GUI_TEXTBOX(Me.txtOpis_KON, IsAdmin, False, False)
        SET_GUI_TEXTBOX(Me.txtOpis_TH, IsAdmin, False, False)
        SET_GUI_TEXTBOX(Me.txtNapomena, IsAdmin, False, False)
        SET_GUI_TEXTBOX(Me.txtNapomena_INTERNA, IsAdmin, False, False)


    End Sub
    ''' <summary>
    ''' IsAdmin is a local constant True here, whatever the user's rights. Each label is narrowed by
    ''' one button width plus 5 pixels, so with a date width of 300 and a 25-pixel button the labels
    ''' become 270.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        Me.SplitContainer2.Panel2Collapsed = False

        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 3 ")
        Me.ActiveControl = btnListContacts
        Me.CancelToolStripMenuItem.Enabled = True
        Me.SplitContainer1.Size = Me.panMain.Size

        Me.pan4.Visible = False

        Dim IsAdmin As Boolean = True
        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False


        Me.lblNalogType.Width = Me.dtDatePrijem.Width - Me.btnListContacts.Width - 5


        lblNalogStatus.Width = dtDatePrijem.Width - btnListContacts.Width - 5
        lblSO.Width = dtDatePrijem.Width - btnListContacts.Width - 5

        lblUserAssigned.Width = dtDatePrijem.Width - btnListContacts.Width - 5
        lblContact.Width = dtDatePrijem.Width - btnListContacts.Width - 5
        lblOrganizationUnit.Width = dtDatePrijem.Width - btnListContacts.Width - 5

        btnListOrganizationUnits.Visible = IsAdmin
        btnListContacts.Visible = IsAdmin
        btnListUsers.Visible = IsAdmin
        btnListNalogType.Visible = IsAdmin
        btnListNalogStatus.Visible = IsAdmin
        btnListSO.Visible = IsAdmin
        btnListRadnje.Visible = IsAdmin


        ' The four description boxes and the contact picker stay editable only for a new order, an
        ' admin, the order's creator or its assigned user. "Or" evaluates every operand, so
        ' m_Nalog must already be set.
        If m_mode = 3 Or G_Korisnik_Logged.IsAdmin Or G_Korisnik_Logged.ID = m_Nalog.USR_ID_CREATED Or G_Korisnik_Logged.ID = m_Nalog.USR_ID_ODRADIO Then
            SET_GUI_TEXTBOX(Me.txtOpis, IsAdmin, False, False)
            SET_GUI_TEXTBOX(Me.txtOpis_DG, IsAdmin, False, False)
            SET_GUI_TEXTBOX(Me.txtOpis_KON, IsAdmin, False, False)
            SET_GUI_TEXTBOX(Me.txtOpis_TH, IsAdmin, False, False)
            btnListContacts.Visible = IsAdmin
        Else
            SET_GUI_TEXTBOX(Me.txtOpis, False, False, False)
            SET_GUI_TEXTBOX(Me.txtOpis_DG, False, False, False)
            SET_GUI_TEXTBOX(Me.txtOpis_KON, False, False, False)
            SET_GUI_TEXTBOX(Me.txtOpis_TH, False, False, False)
            btnListContacts.Visible = False
        End If

        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDatePrijem, IsAdmin)
        Me.dtDatePrijem.Visible = IsAdmin

        SET_GUI_TEXTBOX(Me.txtNapomena, IsAdmin, False, False)
        SET_GUI_TEXTBOX(Me.txtNapomena_INTERNA, IsAdmin, False, False)


        Dim dtButton As New CalendarCombo.DateButton
        dtButton.Type = DateButtonType.Today
        dtButton.Date = Now
    End Sub
    ''' <summary>
    ''' Sums TOTAL_VPC over the grid rows that are not marked DELETED into the shared dTotal, rounds
    ''' it to two decimals and stores it as the order's NALOG_VPI. For example, 12.3 plus 7.104
    ''' gives 19.40.
    ''' </summary>
    Public Sub Recalculate_DOC()
        Try
            dTotal = 0

            For i = 0 To Me.grdStavke.Rows.Count - 1

                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dTotal = dTotal + GetValue(grdStavke.Rows(i), "TOTAL_VPC")
                End If
            Next
            dTotal = Math.Round(dTotal, 2)
            m_Nalog.NALOG_VPI = dTotal

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With an article, fills the row from it with quantity dCount and zero discount. With Nothing,
    ''' only the derived prices are recomputed from the cells' current values. IsBussy is reset
    ''' after the Try, so it is cleared even when an error occurs.
    ''' </summary>
    Public Sub SetRow(oRow As UltraGridRow, oArticle As FIN_Artical, Optional dCount As Double = 1)
        Try
            IsBussy = True
            If oArticle IsNot Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("MPC").Value = oArticle.MPC
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                ' A blank article description falls back to its name. When ART_ASK_ADDITIONAL_DATA
                ' is set, the user can edit that text in a dialog, and cancelling keeps it
                ' unchanged.
                If oArticle.OPIS.Trim() = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim frmOpis As New frm_HELP_EditTxt_ORIG(CStr(oRow.Cells("OPIS").Value), True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If frmOpis.ShowDialog() = DialogResult.OK Then
                        oRow.Cells("OPIS").Value = frmOpis.CHOSED_VALUE.Trim()
                    End If
                End If
                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA
            End If
            If oRow.Cells("PRICE").Text = "" Then
                oRow.Cells("PRICE").Value = 0
            End If
            ' MPC is always recomputed from PRICE and PDV, so the article's own MPC written above
            ' is replaced. For example, PRICE 100 with PDV 25 gives MPC 125.
            oRow.Cells("MPC").Value = oRow.Cells("PRICE").Value * (1 + oRow.Cells("PDV").Value / 100)
            If oRow.Cells("QUANTITY").Text = "" Then
                oRow.Cells("QUANTITY").Value = 1
            End If
            If oRow.Cells("RABAT").Text = "" Then
                oRow.Cells("RABAT").Value = 0
            End If
            If oRow.Cells("RED").Text = "" Then
                ' An empty RED takes the grid's current row count as its position.
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If
            ' Continuing the example with RABAT 10 and QUANTITY 2: PRICE_RABAT is 90, MPC_RABAT is
            ' 112.5, TOTAL_VPC is 180 (rounded to two decimals) and TOTAL_MPC is 225.0001.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - oRow.Cells("RABAT").Value / 100)
            oRow.Cells("MPC_RABAT").Value = oRow.Cells("MPC").Value * (1 - oRow.Cells("RABAT").Value / 100)
            oRow.Cells("TOTAL_VPC").Value = mod_Functions.RoundDecimal(CDbl(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value), 2)
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value + 0.0001
            ' Every row is stamped with the order's currently assigned user.
            oRow.Cells("USER_ASIGNED_ID").Value = m_Nalog.USR_ID_ODRADIO
            oRow.Cells("USER_ASIGNED").Value = m_Nalog.USER_ODRADIO
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub

    ''' <summary>
    ''' The column names must match those read by SetRow, ValidateFields, Recalculate_DOC and the
    ''' "DELETED=FALSE" filter in SetMode. DELETED is typed Boolean so that filter can compare it.
    ''' </summary>
    Public Function CreateAccount_DataSource() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("StatusIco", GetType(Bitmap))
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("ORDER", GetType(Integer))
        dt.Columns.Add("RED", GetType(String))
        dt.Columns.Add("CODE", GetType(String))
        dt.Columns.Add("ARTIKAL_ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("JED_MJERE", GetType(String))
        dt.Columns.Add("QUANTITY", GetType(Double))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("RABAT", GetType(Double))
        dt.Columns.Add("MPC", GetType(Double))
        dt.Columns.Add("MPC_RABAT", GetType(Double))
        dt.Columns.Add("PRICE_RABAT", GetType(Double))
        dt.Columns.Add("PDV", GetType(Double))
        dt.Columns.Add("PDV_ID", GetType(Integer))
        dt.Columns.Add("TOTAL_VPC", GetType(Double))
        dt.Columns.Add("TOTAL_MPC", GetType(Double))
        dt.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(String))
        dt.Columns.Add("GROUP_ID", GetType(Integer))
        dt.Columns.Add("GROUP", GetType(String))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns.Add("IS_USLUGA", GetType(Boolean))
        dt.Columns.Add("HAVE_PP", GetType(Boolean))
        dt.Columns.Add("USER_ASIGNED", GetType(String))
        dt.Columns.Add("USER_ASIGNED_ID", GetType(Integer))
        dt.Columns.Add("SNA_IS_DODATNO", GetType(Boolean))
        Return dt
    End Function


#End Region
End Class

' Shows a filtered report of bills by article and keeps a filter object in step with checkboxes,
' panels and labels on the form. The constructor stores the filter, fills the year list and
' mirrors each active criterion into the controls, and it can run the search at once.
' btnFind_Click calls SetFilter, which rebuilds the filter and a readable summary from the checked
' criteria. It then queries the finance data layer and binds the first returned table to the grid.
' Other methods turn shared result tables into calendar appointments and into an hours table with
' one row per contract and one column per user.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports DRATATO
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main

Partial Public Class frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only as the last step of the Load handler, after the first search and the filter
    ''' toggle have run.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False
    Dim FILTER_ACTIVE As Boolean = False

    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdItems.Font = Var_Font_Mode_Edit

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        SET_GUI_LABEL_LINK(lblArtikl, False)
        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_VALUE(lblCompanyUvoznik, False)
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_VALUE(lblDocument, False)
        SET_GUI_LABEL_VALUE(lblNacinPlacanja, False)
        SET_GUI_LABEL_VALUE(lblGrupa, False)
        SET_GUI_LABEL_VALUE(lblNadGrupa, False)
        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(LBLNU, False)
        SET_GUI_LABEL_VALUE(lblPoslovniProstor, False)
        Me.Text = "Detaljni izvještaj za račune"
        ' A preselected contact or company runs the search as soon as the form loads. Because Or
        ' evaluates both tests, either one is enough.
        If m_Filter.ContactID.Equals(Guid.Empty) = False Or m_Filter.CompanyID > 0 Then
            btnFind_Click(Nothing, Nothing)
        End If
        btnFilter_Click(Nothing, Nothing)
        m_FORM_LOADED = True

    End Sub
    Public Sub SetControls()
        Try
            Dim i As Integer
            ' Adds eleven entries, from the current year back to ten years earlier. Index 0
            ' selects the current year. LoadFilter may later replace the text with the year stored
            ' in the filter.
            For i = 0 To 10
                cmbYear.Items.Add(Now.Year - i)
            Next
            cmbYear.SelectedIndex = 0
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form. Every other key is passed to the shared shortcut handler.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            mod_Functions.ShowPrecaci(e)
        End If

    End Sub
    ''' <summary>
    ''' The order of steps matters. The year list must be filled before LoadFilter writes the
    ''' filter's year into it. The filter must be mirrored into the checkboxes before an automatic
    ''' search, because that search calls SetFilter, which reads those checkboxes and zeroes any
    ''' criterion left unchecked.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, Optional ByVal bAutoLoadFilterData As Boolean = False)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        m_Filter = oFilter
        SetControls()
        Call LoadFilter()
        Call LoadStaticStrings()

        If bAutoLoadFilterData = True Then
            btnFind_Click(Nothing, Nothing)
        End If

        Me.WindowState = FormWindowState.Maximized
    End Sub

    Public Sub LoadStaticStrings()
        Try
            ' The importer checkbox caption comes from the language table, so SetFilter's summary
            ' line for the importer uses this translated text.
            cbCompanyUvoznik.Text = mod_Language.SetControlStatic("Uvoznik", "ART_UVOZNIK", False)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' For each criterion, a positive ID, a non-empty Guid or a date other than Date.MinValue
    ''' counts as active. An active criterion ticks its checkbox, shows its panel and writes its
    ''' name into the label. An inactive one unticks the checkbox and hides the panel.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompanyKupac.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompanyKupac.Visible = False
            End If
            If m_Filter.CompanyID_Uvoznik > 0 Then
                cbCompanyUvoznik.Checked = True
                panCompanyUvoznik.Visible = True
                lblCompanyUvoznik.Text = m_Filter.CompanyName_Uvoznik
            Else
                cbCompanyUvoznik.Checked = False
                panCompanyUvoznik.Visible = False
            End If
            If m_Filter.ContactID.Equals(Guid.Empty) = False Then
                cbKontakt.Checked = True
                panKontakt.Visible = True
                lblContact.Text = m_Filter.ContactName
            Else
                cbKontakt.Checked = False
                panKontakt.Visible = False
            End If
            If m_Filter.YEAR > 0 Then
                cbGodina.Checked = True
                cmbYear.Visible = True
                cmbYear.Text = CStr(m_Filter.YEAR)
            Else
                cbGodina.Checked = False
                cmbYear.Visible = False
            End If
            ' Date.MinValue means no date filter, the same marker that SetFilter writes when the
            ' date box is unticked.
            If m_Filter.DateFrom.Equals(Date.MinValue) = False Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                ' With no date filter, the pickers still get a default range from the first of the
                ' current month up to now. On the 17th, for example, the range runs from the 1st
                ' to the 17th, ready if the user ticks the box.
                dtEnd.Value = Now
                dtStart.Value = New Date(Now.Year, Now.Month, 1)
                cbDate.Checked = False
                panDate.Visible = False
            End If

            If m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                cbPoslovniProstor.Checked = True
                panPoslovniProstor.Visible = True
                lblPoslovniProstor.Text = m_Filter.POSLOVNI_PROSTOR
            Else
                cbPoslovniProstor.Checked = False
                panPoslovniProstor.Visible = False
            End If

            If m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                cbNU.Checked = True
                panNU.Visible = True
                LBLNU.Text = m_Filter.NAPLATNI_UREDJAJ
            Else
                cbNU.Checked = False
                panNU.Visible = False
            End If

            If m_Filter.GROUP_ID > 0 Then
                panGroup.Visible = True
                lblGrupa.Text = m_Filter.GROUP
                cbGrupaArtikala.Checked = True
            Else
                panGroup.Visible = False
                cbGrupaArtikala.Checked = False
            End If

            If m_Filter.GROUP_MAIN_ID > 0 Then
                panNadGrupa.Visible = True
                lblNadGrupa.Text = m_Filter.GROUP_MAIN
                cbNadGrupa.Checked = True
            Else
                panNadGrupa.Visible = False
                cbNadGrupa.Checked = False
            End If

            If m_Filter.ARTIKL_ID > 0 Then
                cbArtikal.Checked = True
                panArtical.Visible = True
                lblArtikl.Text = m_Filter.ARTIKL
            Else
                panArtical.Visible = False
                cbArtikal.Checked = False
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the calendar and adds one all-day, locked appointment for each row of m_dtResult,
    ''' starting and ending on that row's GX_DATE. Each row has its own Try, so a row with a bad
    ''' date shows a message and the loop moves on to the next row.
    ''' </summary>
    Public Sub LoadJournalItems()
        UltraCalendarInfo2.Appointments.Clear()

        Dim i As Integer
        For i = 0 To m_dtResult.Rows.Count - 1
            Try
                Dim appoinment As New Infragistics.Win.UltraWinSchedule.Appointment(CDate(GetValue(m_dtResult.Rows(i), "GX_DATE")), CDate(GetValue(m_dtResult.Rows(i), "GX_DATE")))
                ' The subject joins the hours and the article name. For example, hours 7.5 and
                ' article X give "( 7.5) - X".
                appoinment.Subject = ("( " & GetValue(m_dtResult.Rows(i), "GX_HOURS").ToString & ") - ") + GetValue(m_dtResult.Rows(i), "PT_ART_NAZIV")
                appoinment.Location = GetValue(m_dtResult.Rows(i), "GX_HOURS")
                appoinment.Description = GetValue(m_dtResult.Rows(i), "GX_DESCRIPTION")
                appoinment.AllDayEvent = True
                ' DataKey holds the row's GX_ID, which ties the appointment back to its source
                ' row.
                appoinment.DataKey = GetValue(m_dtResult.Rows(i), "GX_ID")
                appoinment.Locked = True
                UltraCalendarInfo2.Appointments.Add(appoinment)
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A criterion stays in the filter only when its checkbox is ticked and it also has a value.
    ''' Otherwise its ID is reset, and some names and labels are cleared too, so the query ignores
    ''' it. Year and dates are read fresh from the controls. m_FilterIspis is emptied and then
    ''' rebuilt with one line for each active criterion, in the order the checks appear here.
    ''' </summary>
    Public Sub SetFilter()
        Try
            m_FilterIspis = ""
            If cbArtikal.Checked = True And m_Filter.ARTIKL_ID > 0 Then
                SetIspisFilter("Artikl: " & m_Filter.ARTIKL)
            Else
                m_Filter.ARTIKL_ID = 0
                lblArtikl.Text = ""
            End If
            If cbNadGrupa.Checked = True And m_Filter.GROUP_MAIN_ID > 0 Then
                SetIspisFilter(cbNadGrupa.Text & ": " & m_Filter.GROUP_MAIN)
            Else
                m_Filter.GROUP_MAIN_ID = 0
                m_Filter.GROUP_MAIN = ""
                lblNadGrupa.Text = ""
            End If
            If cbGrupaArtikala.Checked = True And m_Filter.GROUP_ID > 0 Then
                ' The group summary line uses the label text rather than a name field of the
                ' filter.
                SetIspisFilter("Grupa: " & lblGrupa.Text)
            Else
                m_Filter.GROUP_ID = 0
                lblGrupa.Text = ""
            End If
            If cbCompany.Checked = True And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If
            If cbCompanyUvoznik.Checked = True And m_Filter.CompanyID_Uvoznik > 0 Then
                SetIspisFilter(cbCompanyUvoznik.Text & ": " & m_Filter.CompanyName_Uvoznik)
            Else
                m_Filter.CompanyID_Uvoznik = 0
                m_Filter.CompanyName_Uvoznik = ""
                lblCompanyUvoznik.Text = ""
            End If
            If cbKontakt.Checked = True And m_Filter.ContactID.Equals(Guid.Empty) = False Then
                SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Guid.Empty
                lblContact.Text = ""
            End If
            If cbNacinPlacanja.Checked = True And m_Filter.PAYMENT_TYPE_ID > 0 Then
                SetIspisFilter("Način plaćanja: " & m_Filter.PAYMENT_TYPE)
            Else
                m_Filter.PAYMENT_TYPE_ID = 0
                lblNacinPlacanja.Text = ""
            End If
            ' The document line depends only on the checkbox, with no ID check.
            If cbDokument.Checked Then
                SetIspisFilter("Dokument: " & m_Filter.DOKUMENT.ToString)
            Else
                m_Filter.DOKUMENT_ID = 0
                lblDocument.Text = ""
            End If
            If cbGodina.Checked = True Then
                ' If the combo text is not a number, CInt throws. That ends SetFilter early with a
                ' message, so the date criterion keeps its earlier values, and btnFind_Click still
                ' runs the query afterwards.
                m_Filter.YEAR = CInt(cmbYear.Text)
                SetIspisFilter("Poslovna godina: " & m_Filter.YEAR.ToString)
            Else
                m_Filter.YEAR = 0
            End If
            If cbDate.Checked = True Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Računi od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            Else
                ' Both ends are reset to Date.MinValue, which is the marker LoadFilter treats as
                ' no date filter.
                m_Filter.DateFrom = Date.MinValue
                m_Filter.DateTo = Date.MinValue
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a line to the summary, putting a newline only between entries. For example, "Artikl:
    ''' A" followed by "Grupa: B" gives two lines with no leading blank line.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & vbNewLine
            End If
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' SetFilter must run first so that m_Filter matches the ticked checkboxes before it is passed
    ''' to the query. Only table 0 of the returned DataSet is used. If anything here throws, a
    ''' message is shown and any steps not yet reached are skipped.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            SetFilter()
            Dim oDb As New DAL_DB_FINANCE(G_ConString)
            Dim ds As DataSet = oDb.IZV_FIN_BILL_ARTICALS(m_Filter)
            m_dtResult = ds.Tables(0)
            lblResult.Text = m_FilterIspis
            grdItems.DataSource = m_dtResult
            SetHeader()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub SetTotals()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Scans the total table for the row whose CJ_CNT_ID equals the contract ID and returns the
    ''' first match. If there is none, it appends a row. Rows.Add(False) puts False into the first
    ''' column, then the name, ID and colour are filled in. On error it returns Nothing, so the
    ''' caller's next cell access throws and the caller's own Catch handles it.
    ''' </summary>
    Public Function Get_RS_TOTAL_ROW(ByVal iCONTRACT_ID As Integer, ByVal sCONTRACT As String, ByVal iColor As Integer) As DataRow
        Try

            Dim i As Integer
            For i = 0 To m_dtRadniSatiTotal.Rows.Count - 1
                Dim iPOSLOVNAJEDINICA_ID As Integer = GetValue(m_dtRadniSatiTotal.Rows(i), "CJ_CNT_ID")
                If iPOSLOVNAJEDINICA_ID = iCONTRACT_ID Then
                    Return m_dtRadniSatiTotal.Rows(i)
                End If
            Next
            Dim oRow As DataRow
            oRow = m_dtRadniSatiTotal.Rows.Add(False)
            oRow("CNT_NAME") = sCONTRACT
            oRow("CJ_CNT_ID") = iCONTRACT_ID
            oRow("CNT_COLOR") = iColor
            Return oRow
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Repeated calls for the same user add nothing. The sub exits as soon as a row with that
    ''' ZAPOSLENIK_ID is found, so each user gets one row. A new row leaves the first column set to
    ''' False, and UpdateData is called on the grid after the row is added.
    ''' </summary>
    Public Sub InsertUserROW_IfNotExists(ByVal iUSER_ID As Integer, ByVal sUSER As String)
        Try
            Dim i, iZAPOSLENIK_ID As Integer
            Dim bDodan As Boolean = False

            For i = 0 To m_dtRadniSati.Rows.Count - 1
                iZAPOSLENIK_ID = GetValue(m_dtRadniSati.Rows(i), "ZAPOSLENIK_ID")
                If iZAPOSLENIK_ID = iUSER_ID Then
                    Exit Sub
                End If
            Next

            Dim oRow As DataRow
            oRow = m_dtRadniSati.Rows.Add(False)
            oRow("ZAPOSLENIK_ID") = iUSER_ID
            oRow("ZAPOSLENIK") = sUSER
            grdItems.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The column name is the ID followed by the name, for example 999999 and "SUM" give
    ''' "999999SUM". The caption is just the name. The column holds Double values, and an existing
    ''' column of the same name is left as it is.
    ''' </summary>
    Public Sub InsertContractColumn_If_not_exists(ByVal iID As Integer, ByVal sNAME As String)
        Try
            If Not m_dtRadniSatiTotal.Columns.Contains(iID.ToString & sNAME) Then
                Dim oCol As DataColumn
                oCol = m_dtRadniSatiTotal.Columns.Add(iID.ToString & sNAME, GetType(Double))
                oCol.Caption = sNAME
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pivots m_dtResultTotal into m_dtRadniSatiTotal, with one row per contract and one Double
    ''' column per user, then adds a SUM column. Rows for the same contract and user add up. For
    ''' example, rows of 2 and 1.5 hours give a cell of 3.5, and another user's 4 hours in that row
    ''' give a SUM of 7.5.
    ''' </summary>
    Public Sub LoadRadnaListaTOTALData()
        Try
            Dim i, j As Integer
            Dim iCONTRACT_ID As Integer
            Dim iUSER_ID As Integer
            Dim sUSER As String
            Dim dHours_tot, dHours_row_tot, dHours_col_tot As Double
            Dim iCOLOR As Integer
            Dim sCONTRACT As String
            Dim dHOURS As Double
            For i = 0 To m_dtResultTotal.Rows.Count - 1
                iUSER_ID = GetValue(m_dtResultTotal.Rows(i), "CJ_USER_ID")
                sUSER = GetValue(m_dtResultTotal.Rows(i), "USER_ART_NAZIV")
                dHOURS = GetValue(m_dtResultTotal.Rows(i), "HOURS_SUM")
                iCOLOR = GetValue(m_dtResultTotal.Rows(i), "CNT_COLOR")
                iCONTRACT_ID = GetValue(m_dtResultTotal.Rows(i), "CJ_CNT_ID")
                sCONTRACT = GetValue(m_dtResultTotal.Rows(i), "CNT_NAME")

                ' Makes sure this user's column exists before the cell is read, because reading a
                ' missing column would throw.
                InsertContractColumn_If_not_exists(iUSER_ID, sUSER) 'dodaje columnu ako ne postoji
                Dim oRow_RS_SATI As DataRow = Get_RS_TOTAL_ROW(iCONTRACT_ID, sCONTRACT, iCOLOR)
                ' The cell key is built the same way as the column name, so it finds the column
                ' created just above. A DBNull cell takes the hours directly, and a filled cell
                ' adds them to what is already there.
                If oRow_RS_SATI(iUSER_ID & sUSER).Equals(DBNull.Value) Then
                    oRow_RS_SATI(iUSER_ID & sUSER) = dHOURS
                Else
                    dHours_row_tot = CDbl(oRow_RS_SATI(iUSER_ID & sUSER))
                    dHours_row_tot = dHours_row_tot + dHOURS
                    oRow_RS_SATI(iUSER_ID & sUSER) = dHours_row_tot
                End If
            Next
            ' The SUM column is added after all user columns, so it is the last column when the
            ' row totals are computed.
            InsertContractColumn_If_not_exists(999999, "SUM") 'dodaj sum kolonu na kraju

            For j = 0 To m_dtRadniSatiTotal.Rows.Count - 1
                dHours_tot = 0
                ' The first three columns are not counted as hours. The SUM column is still DBNull
                ' at this point, so it is skipped.
                For i = 3 To m_dtRadniSatiTotal.Columns.Count - 1
                    If m_dtRadniSatiTotal.Rows(j).Item(i).Equals(DBNull.Value) = False Then
                        dHours_col_tot = CDbl(m_dtRadniSatiTotal.Rows(j).Item(i))
                        dHours_tot = dHours_tot + dHours_col_tot
                    End If
                Next
                ' When the inner loop ends, i equals Columns.Count, so i - 1 is the last column,
                ' the SUM column added above.
                m_dtRadniSatiTotal.Rows(j).Item(i - 1) = dHours_tot
            Next

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form, the same as pressing Escape.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

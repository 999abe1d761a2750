' Drives a stock report form. Picker buttons open modal lists and copy the chosen id and name into
' the shared m_Filter object and a label. Each "cb…" checkbox shows its filter panel and, once
' m_FORM_LOADED is set, opens the matching picker straight away. The bwWORK background worker
' walks m_dvArtikli, queries totals and prices for each article using m_Filter, and appends rows
' to m_DT_RESULT. When it completes, it closes _FRM_PROGRESS, applies the checkbox RowFilter to
' m_dvResult and binds that view to grdItems. A toolbar tool turns m_DT_RESULT into a separate
' table for display.
Imports System.ComponentModel
Imports System.Data.SqlClient


Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win

Imports Infragistics.Win.Printing

Partial Public Class frm_RM_IZV_SkladisteZaDan_orig
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the SKLADISTE list limited to the MALOPRODAJNO type and copies the chosen row's SKL_ID
    ''' and SKL_NAME into m_Filter. The picker is disposed on every path that does not throw.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As System.Object, e As System.EventArgs) Handles btnListaSkladista.Click
        Try
            Dim frmMAIN As New frm_RM_SkladisteLista(True, DRATATO.STATIC_VALUES.TYPE_SKLADISTE.MALOPRODAJNO)
            If frmMAIN.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frmMAIN.grdItems.ActiveRow Is Nothing Then
                    ' m_Filter and the label change only when a different SKL_ID is picked, so
                    ' picking the current one again leaves both as they are.
                    If Not m_Filter.SKLADISTE_ID = DRATATO.mod_Global.GetValue(frmMAIN.grdItems.ActiveRow, "SKL_ID") Then
                        m_Filter.SKLADISTE = DRATATO.mod_Global.GetValue(frmMAIN.grdItems.ActiveRow, "SKL_NAME")
                        m_Filter.SKLADISTE_ID = DRATATO.mod_Global.GetValue(frmMAIN.grdItems.ActiveRow, "SKL_ID")
                        lblSkladiste.Text = m_Filter.SKLADISTE
                    End If
                End If
            End If
            frmMAIN.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Hands the choice back to the caller through CHOSED_ID, CHOSED_NAME and CHOSED_ROWS. The
    ''' dialog closes only when the grid has an active row; otherwise the click does nothing.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            If Not Me.grdItems.ActiveRow Is Nothing Then
                Me.CHOSED_ID = (DRATATO.mod_Global.GetValue(Me.grdItems.ActiveRow, "SDZ_ID"))
                Me.CHOSED_NAME = (DRATATO.mod_Global.GetValue(Me.grdItems.ActiveRow, "DOCUMENT_LABEL"))
                ' Takes every selected row, not only the active one, so a caller can act on a
                ' multi-row selection.
                Me.CHOSED_ROWS = Me.grdItems.Selected.Rows
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Uses whatever ARTIKL_ID m_Filter holds at click time; after a worker run this is the last
    ''' article the loop processed.
    ''' </summary>
    Private Sub lblArtikl_Click(sender As System.Object, e As System.EventArgs)
        ShowArticalDetail(m_Filter.ARTIKL_ID, m_Filter.SKLADISTE_ID)
    End Sub

    ''' <summary>
    ''' Rebuilds m_dvResult.RowFilter from the three checkboxes. Each unchecked box adds a "1=1"
    ''' term so the AND chain stays valid. With all three unchecked the filter is "1=1 AND 1=1 AND
    ''' 1=1" and every row shows. With cbZeroCount and cbNegative both checked, only rows with
    ''' STANJE &lt; 0 pass.
    ''' </summary>
    Private Sub SET_CB_Filter(sender As System.Object, e As System.EventArgs) Handles cbNoTrafic.CheckedChanged, cbZeroCount.CheckedChanged, cbNegative.CheckedChanged
        Try
            ' Does nothing until m_dvResult exists; bwWORK_RunWorkerCompleted calls this again
            ' once the data is ready.
            If Not m_dvResult Is Nothing Then
                Dim strFilter As String = ""
                If cbNoTrafic.Checked Then
                    strFilter = " NOT (  ULAZ =0 AND IZLAZ=0 ) "
                Else
                    strFilter = "1=1"
                End If


                If cbZeroCount.Checked Then
                    strFilter &= " AND ( NOT STANJE =0 ) "
                Else
                    strFilter &= " AND  1=1"
                End If


                If cbNegative.Checked Then
                    strFilter &= " AND (  STANJE <0 ) "
                Else
                    strFilter &= " AND  1=1"
                End If

                m_dvResult.RowFilter = strFilter

                ' Counts only rows that passed the filter, so the caption matches what the grid
                ' shows.
                Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the article group list and stores both GROUP_ID and GROUP in m_Filter so the query and
    ''' the printed label agree.
    ''' </summary>
    Private Sub btnListGroups_Click(sender As System.Object, e As System.EventArgs) Handles btnListGroups.Click
        Try
            Dim frmLIST As New frm_FIN_ArtikalGrupaLista(True)
            If frmLIST.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frmLIST.grdItems.ActiveRow Is Nothing Then
                    lblGrupa.Text = frmLIST.CHOSED_NAME
                    m_Filter.GROUP_ID = frmLIST.CHOSED_ID
                    m_Filter.GROUP = frmLIST.CHOSED_NAME
                End If
            End If
            frmLIST.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the generic item list and stores only GROUP_MAIN_ID in m_Filter; the name goes to
    ''' lblNadGrupa alone.
    ''' </summary>
    Private Sub btnListNadGroups_Click(sender As System.Object, e As System.EventArgs) Handles btnListNadGroups.Click
        Try
            Dim frmLIST As New frm_ITEM_LIST(True, 4, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frmLIST.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frmLIST.grdItems.ActiveRow Is Nothing Then
                    lblNadGrupa.Text = frmLIST.CHOSED_NAME
                    m_Filter.GROUP_MAIN_ID = frmLIST.CHOSED_ID
                End If
            End If
            frmLIST.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbGroup_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbGroup.CheckedChanged
        panArtGroup.Visible = Me.cbGroup.Checked
        ' m_FORM_LOADED stops the picker from opening while the checkbox is set during form
        ' start-up; after that, checking the box opens the picker at once.
        If Me.cbGroup.Checked And m_FORM_LOADED Then
            btnListGroups_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbGroupMain_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbGroupMain.CheckedChanged
        panArtGroupMain.Visible = Me.cbGroupMain.Checked
        If Me.cbGroupMain.Checked And m_FORM_LOADED Then
            btnListNadGroups_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Builds m_DT_RESULT one article at a time. Each pass sets m_Filter.ARTIKL_ID so that
    ''' FIN_ARTICAL_PRICES reads that article. It then copies the article's columns, adds ULAZ and
    ''' IZLAZ, and derives STANJE and three values from the returned prices.
    ''' </summary>
    Private Sub bwWORK_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Try
            Dim DAL_Finance As New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
            For i As Integer = 0 To m_dvArtikli.Count - 1
                ' The inner Try lets one failing article be reported while the loop moves on to
                ' the next. A row already added for that article stays in m_DT_RESULT with only
                ' the columns filled so far.
                Try
                    ' Cancellation is checked only at the start of a pass, so the article in
                    ' progress is finished first.
                    If bwWORK.CancellationPending Then
                        Exit For
                    End If
                    m_Filter.ARTIKL_ID = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_ID")
                    DAL_Finance = New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
                    Dim DT_ULAZI_IZLAZI As DataTable = DAL_Finance.FIN_ARTICAL_PRICES(m_Filter)

                    ' The row is added to the table before its columns are filled, which lets
                    ' later lines read r.Item("ART_PRICE_NABAVA") back from the same row.
                    Dim r As DataRow = m_DT_RESULT.Rows.Add()
                    Dim dUlaz As Double = 0
                    Dim dIzlaz As Double = 0
                    Dim dStanje As Double = 0
                    r.Item("ARTIKAL_ID") = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_ID")
                    r.Item("ART_SIFRA") = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_SIFRA")
                    r.Item("ART_NAZIV") = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_NAZIV")
                    r.Item("ART_BAR_KOD") = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_BAR_KOD")
                    r.Item("ART_PAKIRANJE") = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_PAKIRANJE")
                    r.Item("ART_MJERA") = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_MJERA")
                    r.Item("ART_POVRATNA_NAKNADA") = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_POVRATNA_NAKNADA")

                    ' Only the first row of the query result is read. With ULAZ 10 and IZLAZ 4,
                    ' STANJE is 6.
                    dIzlaz = DRATATO.mod_Global.GetValue(DT_ULAZI_IZLAZI.Rows(0), "IZLAZ")
                    dUlaz = DRATATO.mod_Global.GetValue(DT_ULAZI_IZLAZI.Rows(0), "ULAZ")
                    r.Item("ULAZ") = dUlaz
                    r.Item("IZLAZ") = dIzlaz
                    r.Item("STANJE") = dUlaz - dIzlaz
                    r.Item("AG_NAME") = DRATATO.mod_Global.GetStringValue(m_dvArtikli(i).Row, "AG_NAME")
                    r.Item("AGM_NAME") = DRATATO.mod_Global.GetStringValue(m_dvArtikli(i).Row, "AGM_NAME")
                    Dim nART_NORMATIV_ID As Integer = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_NORMATIV_ID")
                    r.Item("ART_NORMATIV_ID") = nART_NORMATIV_ID
                    Dim nIS_KOMISIJA As Integer = DRATATO.mod_Global.GetValue(m_dvArtikli(i).Row, "ART_IS_KOMISIJA")
                    r.Item("ART_IS_KOMISIJA") = nIS_KOMISIJA

                    r.Item("ART_PRICE_NABAVA") = DRATATO.mod_Global.GetValue(DT_ULAZI_IZLAZI.Rows(0), "PRICE_NABAVA")
                    r.Item("ART_MPC") = DRATATO.mod_Global.GetValue(DT_ULAZI_IZLAZI.Rows(0), "PRICE_MPC")
                    r.Item("ART_PRICE") = DRATATO.mod_Global.GetValue(DT_ULAZI_IZLAZI.Rows(0), "PRICE_VPC")
                    ' Each value is stock times a price. For example, STANJE 6 and
                    ' ART_PRICE_NABAVA 2.5 give VRIJEDNOST_NABAVA 15. A negative STANJE gives a
                    ' negative value.
                    r.Item("VRIJEDNOST_NABAVA") = (dUlaz - dIzlaz) * r.Item("ART_PRICE_NABAVA")
                    r.Item("VRIJEDNOST_VPC") = (dUlaz - dIzlaz) * r.Item("ART_PRICE")
                    r.Item("VRIJEDNOST_MPC") = (dUlaz - dIzlaz) * r.Item("ART_MPC")
                    r.Item("TAX_ID") = DRATATO.mod_Global.GetValue(DT_ULAZI_IZLAZI.Rows(0), "TAX_ID")


                    ' The percent argument is always 0; the article index travels in UserState,
                    ' which bwWORK_ProgressChanged passes on to the progress form.
                    bwWORK.ReportProgress(0, i)

                Catch ex As Exception
                    DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next


        Catch ex As Exception
        End Try
    End Sub
    Private Sub bwWORK_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        ' Under Mono a worker reports to the program's first window thread, also when this form runs on
        ' a module's thread of its own (the launcher's): it is handed on to this form's thread.
        If InvokeRequired Then BeginInvoke(New System.ComponentModel.ProgressChangedEventHandler(AddressOf bwWORK_ProgressChanged), sender, e) : Exit Sub
        ' e.UserState is the loop index i from bwWORK_DoWork. The progress form is updated only
        ' while it still exists and is not disposed.
        Try
            If Not _FRM_PROGRESS Is Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bwWORK_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        ' Uses the same hand-off to this form's thread as bwWORK_ProgressChanged before any
        ' control is touched.
        If InvokeRequired Then BeginInvoke(New System.ComponentModel.RunWorkerCompletedEventHandler(AddressOf bwWORK_RunWorkerCompleted), sender, e) : Exit Sub
        Try
            ' Closing the progress form, applying the checkbox filter and focusing the grid happen
            ' only if the progress form is still open. Binding the grid and updating the count
            ' below happen in either case.
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
                SET_CB_Filter(Nothing, Nothing)
                lblResult.Text = m_FilterIspis
                Me.ActiveControl = Me.grdItems
            End If
            Me.grdItems.DataSource = m_dvResult
            Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid layout through grdOffers_InitializeLayout, which is called with no sender
    ''' or arguments.
    ''' </summary>
    Private Sub cbShowAdditionalArticalData_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbShowAdditionalArticalData.CheckedChanged
        grdOffers_InitializeLayout(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the company list of the DOBAVLJA type. The filter and label are updated only for a
    ''' positive CHOSED_COMPANY_ID, so a zero id keeps the earlier choice.
    ''' </summary>
    Private Sub btnListCompDobavljac_Click(sender As System.Object, e As System.EventArgs) Handles btnListCompDobavljac.Click
        Try
            Dim frmCOMP As New DRATATO.frm_BASE_CompanyList(DRATATO.STATIC_VALUES.COMPANY_FILTER_TYPE.DOBAVLJA, True, False)
            If frmCOMP.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmCOMP.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyID_DOBAVLJAC = frmCOMP.CHOSED_COMPANY_ID
                    lblCompanyDobavljac.Text = frmCOMP.CHOSED_COMPANY_NAME
                    m_Filter.CompanyName_DOBAVLJAC = frmCOMP.CHOSED_COMPANY_NAME
                End If
            End If
            frmCOMP.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub cbCompanyDobavljac_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbCompanyDobavljac.CheckedChanged
        panCompanyDobavljac.Visible = cbCompanyDobavljac.Checked
        ' The same m_FORM_LOADED guard as the group checkboxes keeps the picker closed during
        ' start-up.
        If Me.cbCompanyDobavljac.Checked And m_FORM_LOADED Then
            btnListCompDobavljac_Click(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Each click flips FILTER_ACTIVE and switches the grid's filter row on or off, swapping the
    ''' button image to match.
    ''' </summary>
    Private Sub btnFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnFilter.Click
        Try
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

                Dim band As UltraGridBand
                ' Turning filtering off also clears every band's column filters; otherwise rows
                ' hidden by the filter row would stay hidden after it disappears.
                For Each band In Me.grdItems.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbPoreznaTarifa_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbPoreznaTarifa.CheckedChanged
        panPoreznaTarifa.Visible = cbPoreznaTarifa.Checked
        ' Opens the tax list on check, once the form has loaded.
        If Me.cbPoreznaTarifa.Checked And m_FORM_LOADED Then
            btnListPoreznaTarifa_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The tax list returns its selection through CHOSED_VALUTA_ID and CHOSED_VALUTA_NAME, which
    ''' are stored as m_Filter.TAX_ID and the label text.
    ''' </summary>
    Private Sub btnListPoreznaTarifa_Click(sender As System.Object, e As System.EventArgs) Handles btnListPoreznaTarifa.Click
        Try
            Dim frmLIST0 As New DRATATO.frm_BASE_TAX_Lista(True)
            If frmLIST0.ShowDialog = Windows.Forms.DialogResult.OK Then
                lblPoreznaTarifa.Text = frmLIST0.CHOSED_VALUTA_NAME
                m_Filter.TAX_ID = frmLIST0.CHOSED_VALUTA_ID
            End If
            frmLIST0.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub ddIZVOZ_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Try

            ' Builds a new table from m_DT_RESULT, not m_dvResult, so rows hidden by the checkbox
            ' filters or the grid filter row are included too.
            If e.Tool.Key = "POCETNO_STANJE" Then
                Dim DT_RESULT As New DataTable

                DT_RESULT.Columns.Add("SIFRA", GetType(String))
                DT_RESULT.Columns.Add("NAB_CIJENA", GetType(Double))
                DT_RESULT.Columns.Add("NAB_STAVKA_IZNOS", GetType(Double))
                DT_RESULT.Columns.Add("KOLICINA", GetType(Double))
                ' The price column is MPC when IsSkladisteMaloprodaja_BySklad_ID is true for the
                ' selected SKLADISTE, and VPC otherwise; the same test picks which source price is
                ' copied below.
                If IsSkladisteMaloprodaja_BySklad_ID(m_Filter.SKLADISTE_ID) Then
                    DT_RESULT.Columns.Add("MPC", GetType(Double))
                Else
                    DT_RESULT.Columns.Add("VPC", GetType(Double))
                End If
                For i As Integer = 0 To m_DT_RESULT.Rows.Count - 1
                    Dim r As DataRow = DT_RESULT.NewRow
                    ' The row is attached to DT_RESULT first and then filled, so it appears in the
                    ' table even if a later assignment throws.
                    DT_RESULT.Rows.Add(r)
                    r.Item("SIFRA") = m_DT_RESULT.Rows(i).Item("ART_SIFRA")

                    If IsSkladisteMaloprodaja_BySklad_ID(m_Filter.SKLADISTE_ID) Then
                        ' When BASE_VALUTA_ISO is "HRK", the prices and values are divided by
                        ' CONVERSION_FIX_VALUE. Only MPC is rounded to 2 decimals; NAB_CIJENA and
                        ' NAB_STAVKA_IZNOS keep full precision. KOLICINA is copied unchanged.
                        If DRATATO.mod_Global.G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                            r.Item("MPC") = Math.Round(m_DT_RESULT.Rows(i).Item("ART_MPC") / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                            r.Item("NAB_CIJENA") = m_DT_RESULT.Rows(i).Item("ART_PRICE_NABAVA") / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE
                            r.Item("NAB_STAVKA_IZNOS") = m_DT_RESULT.Rows(i).Item("VRIJEDNOST_NABAVA") / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE
                            r.Item("KOLICINA") = m_DT_RESULT.Rows(i).Item("STANJE")
                        Else
                            r.Item("MPC") = m_DT_RESULT.Rows(i).Item("ART_MPC")
                            r.Item("NAB_CIJENA") = m_DT_RESULT.Rows(i).Item("ART_PRICE_NABAVA")
                            r.Item("NAB_STAVKA_IZNOS") = m_DT_RESULT.Rows(i).Item("VRIJEDNOST_NABAVA")
                            r.Item("KOLICINA") = m_DT_RESULT.Rows(i).Item("STANJE")
                        End If
                    Else
                        ' Same conversion rule as the MPC branch, applied to VPC: only the sale
                        ' price is rounded, and the purchase figures are divided without rounding.
                        If DRATATO.mod_Global.G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                            r.Item("VPC") = Math.Round(m_DT_RESULT.Rows(i).Item("ART_PRICE") / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                            r.Item("NAB_CIJENA") = m_DT_RESULT.Rows(i).Item("ART_PRICE_NABAVA") / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE
                            r.Item("NAB_STAVKA_IZNOS") = m_DT_RESULT.Rows(i).Item("VRIJEDNOST_NABAVA") / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE
                            r.Item("KOLICINA") = m_DT_RESULT.Rows(i).Item("STANJE")
                        Else
                            r.Item("VPC") = m_DT_RESULT.Rows(i).Item("ART_PRICE")
                            r.Item("NAB_CIJENA") = m_DT_RESULT.Rows(i).Item("ART_PRICE_NABAVA")
                            r.Item("NAB_STAVKA_IZNOS") = m_DT_RESULT.Rows(i).Item("VRIJEDNOST_NABAVA")
                            r.Item("KOLICINA") = m_DT_RESULT.Rows(i).Item("STANJE")
                        End If
                    End If

                Next
                ' Shows the built table in a modal grid window and disposes it once the window
                ' closes.
                Dim frmGRID As New frm_ITEM_GRID(0, DT_RESULT, False, False, Nothing, False, False, False, False)
                frmGRID.ShowDialog()
                frmGRID.Dispose()
            ElseIf e.Tool.Key = "IVENTURA_UVOZ" Then
                Exit Sub
            End If
        Catch ex As Exception
            ' Errors here go to an information message box rather than SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


End Class

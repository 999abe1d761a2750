' Drives the filter pickers and the background purchase-cost pass for a sales recap grouped by
' article. Each filter checkbox shows its panel and, once the form has loaded, opens a picker
' dialog; the choice is written into m_Filter and echoed in a label. bwWORK walks M_DT_RES on a
' worker thread, looks up a purchase price for each sale line and stores that price and the price
' times BA_COUNT, reporting each row index to _FRM_PROGRESS. On completion it closes the progress
' form, sums the purchase amount per article name and ID, and binds that summary to grdItems.
Imports System.Runtime.Serialization.Formatters.Binary


Partial Public Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP
    Inherits System.Windows.Forms.Form

#Region "Filters"

    ''' <summary>
    ''' The panel follows the checkbox at any time, but the picker opens only when m_FORM_LOADED is
    ''' True, so checkbox changes made before the form finishes loading never open a dialog.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbCompanyKupac.CheckedChanged
        'prodavalac
        Me.panCompanyKupac.Visible = Me.cbCompanyKupac.Checked
        If Me.cbCompanyKupac.Checked And m_FORM_LOADED = True Then
            ' Passing Nothing works because the click handler never reads its arguments.
            Call btnListComp_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub btnListComp_Click(sender As System.Object, e As System.EventArgs) Handles btnListComp.Click

        Try

            Dim fListComp As New DRATATO.frm_BASE_CompanyList(1, True, False)

            If fListComp.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only a positive ID updates the filter, so OK with an ID of 0 or less keeps the
                ' previous choice and label.
                If fListComp.CHOSED_COMPANY_ID > 0 Then
                    'bind opet mora biti
                    Me.m_Filter.CompanyName = fListComp.CHOSED_COMPANY_NAME
                    Me.lblCompanyKupac.Text = fListComp.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = fListComp.CHOSED_COMPANY_ID
                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same dialog and arguments as btnListComp_Click, but the choice goes into the _DOBAVLJAC
    ''' fields and lblCompanyDobavljac instead.
    ''' </summary>
    Private Sub btnListCompDobavljac_Click(sender As System.Object, e As System.EventArgs) Handles btnListCompDobavljac.Click

        Try

            Dim fListComp As New DRATATO.frm_BASE_CompanyList(1, True, False)

            If fListComp.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If fListComp.CHOSED_COMPANY_ID > 0 Then
                    'bind opet mora biti
                    Me.m_Filter.CompanyName_DOBAVLJAC = fListComp.CHOSED_COMPANY_NAME
                    Me.lblCompanyDobavljac.Text = fListComp.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID_DOBAVLJAC = fListComp.CHOSED_COMPANY_ID
                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub cbCompanyDobavljac_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbCompanyDobavljac.CheckedChanged
        'kupac
        Me.panCompanyDobavljac.Visible = Me.cbCompanyDobavljac.Checked
        If Me.cbCompanyDobavljac.Checked And m_FORM_LOADED = True Then
            Call btnListCompDobavljac_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub lblCompanyKupac_Click(sender As System.Object, e As System.EventArgs) Handles lblCompanyKupac.Click
        ' Uses the ID kept in m_Filter rather than the label text, so it shows the company last
        ' picked in btnListComp_Click.
        Call DRATATO.mod_Functions.ShowCompanyDetail(Me.m_Filter.CompanyID)
    End Sub

    Private Sub lblCompanyDobavljac_Click(sender As System.Object, e As System.EventArgs) Handles lblCompanyDobavljac.Click
        ' Reads CompanyID_DOBAVLJAC, which only btnListCompDobavljac_Click sets.
        Call DRATATO.mod_Functions.ShowCompanyDetail(Me.m_Filter.CompanyID_DOBAVLJAC)
    End Sub

    Private Sub btnFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnFilter.Click

        Try

            ' Each click flips FILTER_ACTIVE, so the button alternates between showing the filter
            ' row and removing it.
            FILTER_ACTIVE = Not FILTER_ACTIVE

            If FILTER_ACTIVE Then
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

                ' Turning off row filtering alone would leave existing column filters in force;
                ' clearing them in every band brings all rows back.
                For Each oBand As Infragistics.Win.UltraWinGrid.UltraGridBand In Me.grdItems.DisplayLayout.Bands
                    oBand.ColumnFilters.ClearAllFilters()
                Next

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbNaplatniUredjaj_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbNaplatniUredjaj.CheckedChanged
        panNU.Visible = cbNaplatniUredjaj.Checked
        ' Same load guard as the company checkboxes.
        If cbNaplatniUredjaj.Checked And m_FORM_LOADED = True Then
            Call btnListaNU_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListaNU_Click(sender As System.Object, e As System.EventArgs) Handles btnListaNU.Click

        Try

            Dim fListNU As New frm_FIS_NaplatniUredjajLista(True, Nothing)

            If fListNU.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' The dialog returns the POSLOVNI_PROSTOR values together with the device, so that
                ' filter is switched on as well; unlike the company pickers there is no ID check,
                ' so any OK result overwrites all four fields.
                cbPoslovniProstor.Checked = True

                m_Filter.NAPLATNI_UREDJAJ_ID = fListNU.CHOSED_NU_ID
                m_Filter.POSLOVNI_PROSTOR_ID = fListNU.CHOSED_PP_ID
                m_Filter.NAPLATNI_UREDJAJ = fListNU.CHOSED_OZNAKA_NU
                m_Filter.POSLOVNI_PROSTOR = fListNU.CHOSED_OZNAKA_PP

                lblOznaka_NU.Text = fListNU.CHOSED_OZNAKA_NU
                lblPoslovniProstor.Text = fListNU.CHOSED_OZNAKA_PP


            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

#End Region

    Private Sub cbSelectAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbSelectAll.CheckedChanged

        Try

            ' bIsInAction stops re-entry: selecting rows raises AfterSelectChange, which would
            ' otherwise uncheck cbSelectAll part way through the loop.
            If bIsInAction = False Then

                ' Unchecking does nothing to the current selection; only checking selects every
                ' row.
                If cbSelectAll.Checked = True Then
                    bIsInAction = True
                    For i As Integer = 0 To Me.grdItems.Rows.Count - 1
                        Me.grdItems.Rows(i).Selected = True
                    Next
                    bIsInAction = False
                End If

            End If

        Catch ex As Exception
            ' Resetting the flag here keeps a failure from leaving both handlers blocked.
            bIsInAction = False
        End Try

    End Sub

    Private Sub grdContacts_AfterSelectChange(sender As System.Object, e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grdItems.AfterSelectChange
        ' A selection change the user makes while the box is checked clears it, so the box is
        ' checked only right after a full selection by cbSelectAll.
        If cbSelectAll.Checked = True And bIsInAction = False Then cbSelectAll.Checked = False
    End Sub

    Private Sub bwWORK_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork

        Try

            Dim g_dal As New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)

            ' The two columns are added once; a later run finds them and overwrites their values.
            ' Added with no type, they hold strings, which is why the completion handler converts
            ' with CDbl.
            If M_DT_RES.Columns.Contains("PRICE_NABAVA") = False Then
                M_DT_RES.Columns.Add("PRICE_NABAVA")
                M_DT_RES.Columns.Add("NABAVNI_IZNOS")
            End If

            ' One BASE_FILTER is reused for every row; each of its four fields is overwritten
            ' before each lookup.
            Dim BF As New DRATATO.BASE_FILTER
            For iROW As Integer = 0 To Me.M_DT_RES.Rows.Count - 1

                Try

                    ' Cancellation is checked before each row, so rows already done keep their
                    ' values and later rows stay DBNull.
                    If bwWORK.CancellationPending Then Exit For

                    ' Each sale line's ARTIKL_ID, SKLADISTE_ID, DateFrom and BILL_ID go into the
                    ' price lookup's own filter, so the user's filter keeps what was picked.
                    BF.ARTIKL_ID = DRATATO.mod_Global.GetValue(M_DT_RES.Rows(iROW), "ART_ID")
                    BF.SKLADISTE_ID = DRATATO.mod_Global.GetValue(M_DT_RES.Rows(iROW), "BL_SKLADISTE_ID")
                    BF.DateFrom = DRATATO.mod_Global.GetValue(M_DT_RES.Rows(iROW), "BL_DATE_DOCUMENT")
                    BF.BILL_ID = DRATATO.mod_Global.GetValue(M_DT_RES.Rows(iROW), "BL_ID")

                    g_dal = New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
                    Dim DT_CENA_NABAVE As DataTable = g_dal.FIN_ARTICAL_PRICES(BF)
                    ' Only the first row of the lookup is used; an empty result throws here, and
                    ' the inner Catch skips this sale line.
                    Dim dNabavnaCena As Double = DRATATO.mod_Global.GetValue(DT_CENA_NABAVE.Rows(0), "PRICE_NABAVA")
                    Dim dKoef As Double = DRATATO.mod_Global.GetValue(M_DT_RES.Rows(iROW), "BA_COUNT")

                    M_DT_RES.Rows(iROW).Item("PRICE_NABAVA") = dNabavnaCena
                    ' Example: a purchase price of 12.5 and BA_COUNT of 4 store 50 in
                    ' NABAVNI_IZNOS.
                    M_DT_RES.Rows(iROW).Item("NABAVNI_IZNOS") = dNabavnaCena * dKoef

                    ' The percentage is always 0; the row index travels as UserState for the
                    ' progress form.
                    bwWORK.ReportProgress(0, iROW)

                Catch ex As Exception
                    ' DoWork runs off the UI thread, so the message is marshalled with Invoke; the
                    ' loop then goes on with the next row, and the failed row keeps DBNull, which
                    ' the grouping counts as 0.
                    Me.Invoke(New Action(Of String)(AddressOf DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE), ex.Message)
                End Try

            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub bwWORK_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        Try
            ' The progress form can already be closed or disposed when a late report arrives, so
            ' both are checked first.
            If Not _FRM_PROGRESS Is Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    Call _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bwWORK_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted

        Try

            ' The summary is built only while the progress form is still open.
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                Me.lblResult.Text = Me.m_FilterIspis


                'QUERY BY sifra artikla
                Dim dtResult = From row As DataRow In M_DT_RES.Rows Group By A = row.Field(Of String)("ART_NAZIV"), A1 = row.Field(Of Integer)("ART_ID") Into Group Select New With {.ART_NAZIV = A, .ART_ID = A1, .NABAVNI_IZNOS = Group.Sum(Function(dr) If(dr("NABAVNI_IZNOS") Is DBNull.Value, 0.0, CDbl(dr("NABAVNI_IZNOS"))))}

                ' Clone copies only the schema. Name, ID and sum go into their own columns by
                ' name, whatever the order of the columns of M_DT_RES.
                Dim DT_TEMP As DataTable = M_DT_RES.Clone

                For Each R In dtResult
                    Dim oRow As DataRow = DT_TEMP.NewRow
                    oRow("ART_NAZIV") = R.ART_NAZIV
                    oRow("ART_ID") = R.ART_ID
                    oRow("NABAVNI_IZNOS") = R.NABAVNI_IZNOS
                    DT_TEMP.Rows.Add(oRow)
                Next

                ' The grid now shows the summary only; every other cloned column is empty in these
                ' rows.
                Me.grdItems.DataSource = DT_TEMP

                Me.ActiveControl = Me.grdItems

            End If

            ' Counts only rows that pass the grid's row filters, leaving out group-by rows; this
            ' runs even when the summary was not rebuilt.
            Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbUser_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbUser.CheckedChanged
        Me.panUser.Visible = Me.cbUser.Checked
        If Me.cbUser.Checked And m_FORM_LOADED = True Then
            Call btnListUsers_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListUsers_Click(sender As System.Object, e As System.EventArgs) Handles btnListUsers.Click

        Try

            Dim fList As New DRATATO.frm_BASE_UserList_1(True, True, False)

            If fList.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' Same rule as the company pickers: OK with an ID of 0 or less keeps the previous
                ' user.
                If fList.CHOSED_USER_ID > 0 Then
                    'bind opet mora biti
                    Me.m_Filter.KorisnikID = fList.CHOSED_USER_ID
                    Me.m_Filter.Korisnik = fList.CHOSED_USER
                    ' The label is filled from m_Filter so it matches what the filter stores.
                    Me.lblUserAssign.Text = Me.m_Filter.Korisnik
                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub cbArtikal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbArtikal.CheckedChanged
        'prodavalac
        Me.panArtical.Visible = Me.cbArtikal.Checked
        If Me.cbArtikal.Checked And m_FORM_LOADED = True Then
            Call btnListArtikli_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub cbGroupMain_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbGroupMain.CheckedChanged
        'prodavalac
        Me.panArtGroupMain.Visible = Me.cbGroupMain.Checked
        If Me.cbGroupMain.Checked And m_FORM_LOADED = True Then
            Call btnListNadGroups_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListNadGroups_Click(sender As System.Object, e As System.EventArgs) Handles btnListNadGroups.Click

        Try

            Dim fL As New frm_ITEM_LIST(True, 4, True, 550, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)

            If fL.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The choice counts only if the list still has an active row after the dialog
                ' closes; the ID and name come from CHOSED_ID and CHOSED_NAME.
                If Not fL.grdItems.ActiveRow Is Nothing Then
                    m_Filter.GROUP_MAIN_ID = fL.CHOSED_ID
                    m_Filter.GROUP_MAIN = fL.CHOSED_NAME
                    Me.lblNadGrupa.Text = fL.CHOSED_NAME
                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub btnListArtikli_Click(sender As System.Object, e As System.EventArgs) Handles btnListArtikli.Click

        Try
            Dim fListAT As New frm_FIN_ArticleList(True)

            If fListAT.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If Not fListAT.grdItems.ActiveRow Is Nothing Then
                    ' Name and ID are read straight from the closed dialog's active row, so the
                    ' label and filter show the same article.
                    m_Filter.ARTIKL = DRATATO.mod_Global.GetValue(fListAT.grdItems.ActiveRow, "ART_NAZIV")
                    Me.lblArtikl.Text = DRATATO.mod_Global.GetValue(fListAT.grdItems.ActiveRow, "ART_NAZIV")
                    m_Filter.ARTIKL_ID = DRATATO.mod_Global.GetValue(fListAT.grdItems.ActiveRow, "ART_ID")
                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub


End Class

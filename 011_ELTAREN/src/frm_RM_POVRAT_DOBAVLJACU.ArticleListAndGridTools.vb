' Runs the toolbar commands that act on the grdStavke item grid of this document form: picking
' articles, bulk-adding rows from a stock list, Excel export, row filtering, server-side price
' recalculation, availability and printing. The handlers share the form's m_mode and m_DODUMENT
' state, and several run only in certain modes: mode 2 for recalculation and printing, any other
' mode for adding rows. Each handler wraps its work in its own Try block, so exceptions never
' leave the handler.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports Microsoft.Reporting.WinForms
Partial Public Class frm_RM_POVRAT_DOBAVLJACU
    Inherits System.Windows.Forms.Form

#Region "Article List"
    ''' <summary>
    ''' Opens the article picker modally, then moves the grid focus for the next entry. The picker
    ''' form is created on the first call and reused after that. Later calls only reset its filter
    ''' and options through SetTXT_Filter, so the constructor-only arguments, such as
    ''' ART_LIST_SHOW_FIRST, affect only the first opening.
    ''' </summary>
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional ByVal iSearchFild As Integer = 3, Optional ByVal sSearchTxt As String = "", Optional ByVal iArtType As Integer = 5)

        Try
            Dim bAllowEdit As Boolean

            ' Editing in the picker is allowed in mode 3, or in mode 1 when RM_ALLOW_EDIT is set.
            ' In every other case bAllowEdit keeps its default of False.
            If (m_mode = 3) Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True) Then

                bAllowEdit = True

            End If

            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, bAllowEdit, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, bAllowEdit, ExitAfterSelect, iArtType)
            End If


            m_FRM_LIST_ARTICALS.ShowDialog()

            ' The product value list is reloaded only when the picker reports a change, so the
            ' grid's lookup matches edits made inside the picker.
            If m_FRM_LIST_ARTICALS.ISChanged = True Then
                LoadProductsValueList()

            End If
            ' This flag is read only by the picker's constructor, so clearing it after the first
            ' opening has no effect on a reused picker.
            ART_LIST_SHOW_FIRST = False
            ' In mode 2 the grid focus is left unchanged.
            If m_mode <> 2 Then
                If ExitAfterSelect = True Then
                    Dim oCELL As UltraGridCell
                    ' With ExitAfterSelect, the focus goes to the QUANTITY cell of the current
                    ' row. If no row is active, the exception is caught and shown by the outer
                    ' handler.
                    oCELL = grdStavke.ActiveRow.Cells("QUANTITY")
                    grdStavke.ActiveCell = oCELL
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                Else
                    ' Without ExitAfterSelect, the focus returns to the add-new row so another
                    ' article can be entered.
                    EnterEditModeOnAddRow()

                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnArticleList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnArticleList.Click
        Try
            OpenArticalList(False)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
#End Region


    ''' <summary>
    ''' Requires warehouse-admin rights, a mode other than 2 and a chosen warehouse. It then lets
    ''' the user pick rows from a stock list dated to the end of today and adds one article per
    ''' picked row.
    ''' </summary>
    Private Sub btnAutoImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoImport.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_mode = 2 Then Exit Sub
            Dim b_kontrola_unosa As Boolean = True
            Dim s_kontrola_unos As String = ""

            If Me.m_DODUMENT.SKLADISTE_ID = 0 Then
                s_kontrola_unos = "Unesite skladište!"
                btnListaSkladista.Focus()
                b_kontrola_unosa = False
            End If



            ' Both values are set together by the only check above, so this branch runs exactly
            ' when no warehouse is set.
            If b_kontrola_unosa = False And s_kontrola_unos <> "" Then
                MessageBox.Show(s_kontrola_unos, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The Enter key is queued after the message box closes and reaches whichever
                ' control has the focus, which is btnListaSkladista after the failed check.
                System.Windows.Forms.SendKeys.Send("{ENTER}")

                Exit Sub
            End If

            Dim Filter_object As New BASE_FILTER
            Filter_object.DateFrom = DateToMaxHour(Now)
            Filter_object.INDEX = 1
            Dim FRM_LIST As New frm_RM_IZV_SkladisteNoNabPrice(Filter_object, True, True, False, False)

            If FRM_LIST.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim ICounter As Integer
                For ICounter = 0 To FRM_LIST.CHOSED_ROWS.Count - 1
                    ' Each row has its own Try block, so a row that fails is reported and the
                    ' remaining rows are still added.
                    Try
                        Dim iART_ID As Integer = GetValue(FRM_LIST.CHOSED_ROWS.Item(ICounter), "ART_ID")
                        ' The negation is cancelled by Math.Abs on the next line, so the quantity
                        ' is always the size of STANJE. For example, STANJE of -4 or 4 both add a
                        ' quantity of 4.
                        Dim dSTANJE As Double = -GetValue(FRM_LIST.CHOSED_ROWS.Item(ICounter), "STANJE")

                        AddArticle(iART_ID, Math.Abs(dSTANJE))

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

            End If
            ' The list form is disposed whether or not the user confirmed.
            FRM_LIST.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Exports the grid to a single-sheet workbook chosen through a save dialog. The user needs
    ''' export rights, and cancelling the dialog ends the handler without writing anything.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell() = False Then
                Exit Sub
            End If

            Dim SFD As New SaveFileDialog
            With SFD
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim sFILE As String
            If SFD.ShowDialog() = DialogResult.OK Then
                sFILE = SFD.FileName
            Else
                Exit Sub
            End If

            Dim wb As New Infragistics.Documents.Excel.Workbook
            Dim currentWorksheet As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add("Stavke")

            currentWorksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            currentWorksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ' The title goes in the first row, and the grid is exported starting at row 1, column
            ' 0 so it does not overwrite the title.
            currentWorksheet.Rows(0).Cells(0).Value = "Povrat dobavljaču: " & Me.m_DODUMENT.DOC_ZAGLAVLJE_LABEL

            UltraGridExcelExporter1.Export(grdStavke, currentWorksheet, 1, 0)

            'Save the workbook.
            wb.Save(sFILE)
            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & _
                               sFILE & vbCrLf & _
                               "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim p As New Process
                ' The file path is the FileName, so the shell opens the workbook with its
                ' associated application. The quoted path and /e are passed along as arguments.
                p.StartInfo.Arguments = Chr(34) & sFILE & Chr(34) & " /e"
                p.StartInfo.FileName = sFILE
                p.Start()

            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' The grid appearance is re-applied only when the settings dialog returns OK.
    ''' </summary>
    Private Sub btnGridSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim FRM As New frm_GRID_SETTINGS(False)

            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence_STAVKE()
            End If
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Try
            ' FILTER_ACTIVE toggles on each click, and the button image shows the opposite action.
            FILTER_ACTIVE = Not FILTER_ACTIVE

            If FILTER_ACTIVE = True Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL

                '.. Auto dodavanje filtera
                Me.grdStavke.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                Me.grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdStavke.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER

                ' Both branches set the same operator and filter-row UI, so only AllowRowFiltering
                ' decides whether the filter row is shown.
                Me.grdStavke.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                Me.grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdStavke.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

                Dim b As Infragistics.Win.UltraWinGrid.UltraGridBand
                ' Clearing the filters of every band makes rows hidden by earlier filtering
                ' visible again once filtering is turned off.
                For Each b In grdStavke.DisplayLayout.Bands
                    b.ColumnFilters.ClearAllFilters()
                Next
            End If


        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Works only in mode 2 and only when CanEdit_RM_Document allows editing the document. It asks
    ''' the database to recalculate prices for this document header, then reloads the form so the
    ''' grid shows the new values.
    ''' </summary>
    Private Sub btnRecalculate_PRICES_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecalculate_PRICES.Click
        Try
            If m_mode <> 2 Then Exit Sub

            If CanEdit_RM_Document(m_DODUMENT, True) = False Then Exit Sub

            Dim Filter_object As New BASE_FILTER
            Filter_object.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID
            Dim DAL_SKL As New DAL_DB_SKLADISTA(G_ConString)
            DAL_SKL.RM_SKL_RECALC_NC_BY_ID(Filter_object)
            RefreshData()



        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRaspolozivost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRaspolozivost.Click
        Try
            Dim bAllowEdit As Boolean
            If Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then
                bAllowEdit = False
            Else
                bAllowEdit = True
            End If

            ' The current date and item dataset are copied into m_DODUMENT before it is passed on,
            ' so the availability form sees unsaved edits. An unset date falls back to now.
            m_DODUMENT.DATE_DOCUMENT = Me.dtDateDocument.Value
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            If m_DODUMENT.DATE_DOCUMENT.Equals(Date.MinValue) Then m_DODUMENT.DATE_DOCUMENT = Now

            Dim frm As New frm_WO_Raspolozivost(False, Nothing, Nothing, m_DODUMENT, Nothing, Nothing)

            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Printing is available only in mode 2. The viewer is shown only when RM_ISPIS_DOCUMENT
    ''' reports success.
    ''' </summary>
    Private Sub btnPrintKolicine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintKolicine.Click
        Try
            If m_mode = 2 Then
                Dim FRM As New frm_Report

                If FRM.RM_ISPIS_DOCUMENT(FRM.rptViewer.LocalReport, m_DODUMENT, True, True) = True Then

                    FRM.ShowDialog()

                    ' ShowDialog is modal, so the new worker starts only after the report viewer
                    ' is closed. Each print creates a fresh BackgroundWorker.
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
                FRM.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
End Class

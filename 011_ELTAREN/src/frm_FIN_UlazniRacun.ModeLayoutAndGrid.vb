' Switches the bill form between a read-only layout and an edit layout, lays out the item grid
' with sum summaries, and handles the company and contact pickers, keyboard shortcuts and in-grid
' navigation. The layout methods toggle the same set of buttons, label widths, form height and
' split container size in opposite directions, so each must undo what the other sets. The pickers
' write their selection into the shared m_Bill object and the matching labels. The key handlers
' check the shared m_mode to decide which shortcuts apply. A background worker saves the report
' from m_frmRep's viewer to a configured folder.
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO


Partial Public Class frm_FIN_UlazniRacun
    Inherits System.Windows.Forms.Form


#Region " I.SET UP GUI MODES "
    ''' <summary>
    ''' Any exception is swallowed without a message, so if m_Bill is Nothing neither the ID nor the
    ''' label changes and the caller gets no signal.
    ''' </summary>
    Public Sub SetSN(iSN_ID As Integer, sSN_LABEL As String)
        Try
            m_Bill.SN_ID = iSN_ID
            lblSN_Label.Text = sSN_LABEL

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows Panel2 and pan4, grows the form to 700 pixels high, hides every picker button and
    ''' widens the labels into the space those buttons used; SetGUI_EditMode reverses each of these
    ''' steps.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Me.CancelToolStripMenuItem.Enabled = False
        Me.SplitContainer1.Panel2Collapsed = False
        Me.Size = New System.Drawing.Size(Me.Size.Width, 700)
        Me.ActiveControl = btnClose
        ' The split container leaves room for pan4 plus a 5 pixel gap, e.g. panMain 900 wide and
        ' pan4 200 wide gives 695.
        SplitContainer1.Size = New Size(Me.panMain.Width - Me.pan4.Width - 5, Me.panMain.Height)
        Me.pan4.Visible = True
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        ' One flag feeds every helper call, so both layout methods call the same helpers and
        ' differ only in this value.
        Dim enable As Boolean = False

        SET_GUI_TEXTBOX(txtDescription, enable, False, False)
        SET_GUI_TEXTBOX(txtPartnerNumber, enable, False, False)
        SET_GUI_TEXTBOX(txtPOZIV_NA_BROJ, enable, False, False)


        SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, enable)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, enable)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, enable)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateKnjizenja, enable)

        SET_GUI_NUMERIC_EDITOR(nePriceEUR, enable, True, 2)


        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListPaymentType.Visible = False
        btnListBillType.Visible = False
        btnListProfitniCentri.Visible = False
        btnSNList.Visible = False

        ' With btnSNList hidden the label takes the full width of lblOtvoreno; edit mode takes
        ' back the button's width plus 5 pixels.
        lblSN_Label.Width = lblOtvoreno.Width
        lblProfitniCentar.Width = dtDateDocument.Width


        lblBillType.Width = dtDateDocument.Width
        lblPaymentType.Width = dtDateDocument.Width
        lblCompany.Width = dtDateDocument.Width
        lblContact.Width = dtDateDocument.Width



    End Sub
    ''' <summary>
    ''' Adjusts only the vertical position, and only against the primary screen's height; X is kept
    ''' as is.
    ''' </summary>
    Public Sub SetFormPosition()
        Try
            'cal height
            Dim width = Screen.PrimaryScreen.Bounds.Width
            Dim height = Screen.PrimaryScreen.Bounds.Height
            ' When the form's bottom edge is past the screen, it is centred vertically; e.g.
            ' screen 1080, form 485 at Y 700 gives (1080-485)/2 = 297.5, which CInt rounds to
            ' even, 298. A form taller than the screen gets a negative Y.
            If Me.Location.Y + Me.Size.Height > height Then
                Me.Location = New System.Drawing.Point(Me.Location.X, CInt((height - Me.Size.Height) / 2))
            End If


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the picker buttons, shortens their labels to fit beside them, collapses Panel2, hides
    ''' pan4 and shrinks the form to 485 pixels high.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        ' Ends any cell edit in progress in the item grid before its layout around it changes.
        Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode)
        Me.CancelToolStripMenuItem.Enabled = True

        Me.ActiveControl = Me.btnListComp
        ' With pan4 hidden the split container can take the whole of panMain.
        SplitContainer1.Size = Me.panMain.Size
        Me.pan4.Visible = False


        Me.SplitContainer1.Panel2Collapsed = True

        Me.Size = New System.Drawing.Size(Me.Size.Width, 485)
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        Dim enable As Boolean = True

        SET_GUI_TEXTBOX(txtDescription, enable, False, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, enable)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, enable)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, enable)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateKnjizenja, enable)
        SET_GUI_NUMERIC_EDITOR(nePriceEUR, enable, True, 2)

        btnListComp.Visible = True
        btnListContacts.Visible = True
        ' Each label beside a picker button loses 30 pixels so the now visible button fits next to
        ' it.
        lblCompany.Width = dtDateDocument.Width - 30
        lblContact.Width = dtDateDocument.Width - 30

        btnListBillType.Visible = True
        lblBillType.Width = dtDateDocument.Width - 30

        btnListPaymentType.Visible = True
        lblPaymentType.Width = dtDateDocument.Width - 30

        btnListProfitniCentri.Visible = True
        lblProfitniCentar.Width = dtDateDocument.Width - 30

        btnSNList.Visible = True
        lblSN_Label.Width = lblOtvoreno.Width - btnSNList.Width - 5


        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, enable)
        SET_GUI_TEXTBOX(txtPartnerNumber, enable, False, False)
        SET_GUI_TEXTBOX(txtPOZIV_NA_BROJ, enable, False, False)


    End Sub
#End Region

#Region " II.SET UP DATA GRIDS - APPEARANCE "
    ''' <summary>
    ''' On invalid cell input the cell stays in edit mode, so the user has to correct the value
    ''' before leaving it.
    ''' </summary>
    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reapplies the columns and summaries each time the grid initializes its layout.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Safe to run more than once: each summary is added only when its key is not yet present and
    ''' its column exists in the bound data, so a data source lacking a column simply gets no
    ''' summary for it.
    ''' </summary>
    Public Sub SetDataGridAppearence_STAVKE()
        Try
            Dim ckey As String
            GridSettingsColors(grdStavke, True)

            ' Two header lines let the discount column's caption, split with vbCrLf, show both of
            ' its lines.
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdStavke.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            'add sumary on VPC iznos
            ckey = "URA_STAVKA_VPC"
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(ckey) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(ckey) Then

                grdStavke.DisplayLayout.Bands(0).Summaries.Add(ckey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(ckey), Infragistics.Win.UltraWinGrid.SummaryPosition.Right)
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).DisplayFormat = "VPI: {0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
                ' The VPI and MPI totals are drawn one point larger than the grid font; the tax
                ' total below stays at the base size.
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.FontData.SizeInPoints = G_Postavke_LOCAL.GRID_FONT_SIZE + 1
            End If

            'add sumary on Tax iznos
            ckey = "URA_STAVKA_TAX"
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(ckey) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(ckey) Then

                grdStavke.DisplayLayout.Bands(0).Summaries.Add(ckey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(ckey), Infragistics.Win.UltraWinGrid.SummaryPosition.Right)
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).DisplayFormat = "Porez: {0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.FontData.SizeInPoints = G_Postavke_LOCAL.GRID_FONT_SIZE
            End If

            'add sumary on MPC iznos
            ckey = "TOTAL"
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(ckey) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(ckey) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(ckey, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(ckey), Infragistics.Win.UltraWinGrid.SummaryPosition.Right)
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).DisplayFormat = "MPI: {0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.TextVAlign = Infragistics.Win.VAlign.Middle
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                grdStavke.DisplayLayout.Bands(0).Summaries(ckey).Appearance.FontData.SizeInPoints = G_Postavke_LOCAL.GRID_FONT_SIZE + 1

            End If

            ' The description column gets its own extra arguments; the other columns use the
            ' helper's defaults for them, and the money columns use two decimals with thousand
            ' separators.
            GridSettingsColumns(grdStavke, "URA_STAVKA_OPIS", "Opis stavke", 150, 1, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "URA_PRICE", "VPC", 50, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "TAX_VALUE", "PDV", 50, 3, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "URA_COUNT", "Količina", 50, 4, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "URA_DISCOUNT", "Rabat" & vbCrLf & "(%)", 50, 5, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "URA_STAVKA_VPC", "VP iznos", 90, 6, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "URA_STAVKA_TAX", "Porez", 90, 7, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "TOTAL", "MP iznos", 90, 8, Infragistics.Win.HAlign.Right, "#,##0.00")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region " III.SET UP TEXTBOXES "
    ''' <summary>
    ''' Opens company details only after a company has been chosen (ID above zero); errors are
    ''' swallowed silently.
    ''' </summary>
    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            If m_Bill.COMPANY_ID > 0 Then
                DRATATO.ShowCompanyDetail(m_Bill.COMPANY_ID)

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' An empty Guid means no contact is set, which is also what btnListComp_Click leaves after a
    ''' company change.
    ''' </summary>
    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            If Not m_Bill.CONTACT_ID.Equals(New System.Guid) Then
                DRATATO.ShowContactDetail(m_Bill.CONTACT_ID, 2, False)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other label handlers, it reports errors with a message.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            Call DRATATO.ShowUserDetail(m_Bill.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only an OK result with a positive company ID changes the bill; cancelling or choosing
    ''' nothing leaves company and contact as they were.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try

            Dim frmList As New frm_BASE_CompanyList(1, True, False)

            If frmList.ShowDialog = DialogResult.OK Then
                If frmList.CHOSED_COMPANY_ID > 0 Then
                    m_Bill.COMPANY_NAME = frmList.CHOSED_COMPANY_NAME
                    Me.lblCompany.Text = frmList.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = frmList.CHOSED_COMPANY_ID
                    ' Changing the company clears the contact label and resets CONTACT_ID to an
                    ' empty Guid, so a contact must be picked again.
                    Me.lblContact.Text = ""
                    m_Bill.CONTACT_ID = New Guid
                End If
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            frmList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The current company is passed in; after a contact is chosen, both contact and
            ' company are taken from the dialog, so picking a contact can also change the bill's
            ' company.
            Dim frmList As New frm_BASE_ContactList(m_Bill.COMPANY_ID, m_Bill.COMPANY_NAME, True)

            If frmList.ShowDialog() = DialogResult.OK Then
                If Not frmList.CHOSED_CONTACT_ID.Equals(New System.Guid) Then

                    m_Bill.CONTACT_NAME = frmList.CHOSED_CONTACT_NAME
                    Me.lblContact.Text = frmList.CHOSED_CONTACT_NAME
                    m_Bill.CONTACT_ID = frmList.CHOSED_CONTACT_ID
                    m_Bill.COMPANY_NAME = frmList.CHOSED_COMPANY_NAME
                    Me.lblCompany.Text = frmList.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = frmList.CHOSED_COMPANY_ID
                End If

            End If


            frmList.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "IV.SET UP KEYS "
    ''' <summary>
    ''' Gets key presses from child controls only when the form's KeyPreview is on. Escape closes
    ''' the form in any mode. F5 and F6 act only in read-only mode and F9 only outside it. When
    ''' blocked, these keys return early and never reach ShowPrecaci, which gets every other key.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()

            Return
        End If


        If e.KeyCode = Keys.F5 Then


            If m_mode <> FormMode.ReadOnlyMode Then Return

            Call btnAdd_Click(Nothing, Nothing)


        ElseIf e.KeyCode = Keys.F6 Then

            If m_mode <> FormMode.ReadOnlyMode Then Return

            Call btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            If m_mode = FormMode.ReadOnlyMode Then Return
            Call btnSave_Click(Nothing, Nothing)

        Else
            ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' Replaces the grid's default key handling with cell-to-cell moves that reopen edit mode, and
    ''' does nothing when there is no active row or cell.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown

        If grdStavke.ActiveRow Is Nothing Then Return

        If grdStavke.ActiveCell Is Nothing Then Return

        ' In the description column every key except Tab keeps its default behaviour, so arrows
        ' and Enter work inside the text.
        If grdStavke.ActiveCell.Column.Key = "URA_STAVKA_OPIS" Then
            If e.KeyCode <> Keys.Tab Then
                e.Handled = False
                Return
            End If


        End If

        ' Enter moves to the cell below and reopens it for editing.
        If (e.KeyCode = Keys.Enter) Then

            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.BelowCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)

        ElseIf (e.KeyCode = Keys.Down) Then

            ' In the NAZIV and CODE columns Up and Down keep their default behaviour.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Return
            End If


            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.BelowCell)

            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf (e.KeyCode = Keys.Up) Then

            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Return
            End If

            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.AboveCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf (e.KeyCode = Keys.Right) Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf (e.KeyCode = Keys.Left) Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.PrevCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf (e.KeyCode = Keys.Tab) Then

            ' In read-only mode the key is not marked handled, so the grid's own Tab behaviour
            ' applies.
            If m_mode = FormMode.ReadOnlyMode Then Return

            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            Dim cell As UltraGridCell
            cell = grdStavke.ActiveCell
            ' Keeps stepping forward until a cell actually enters edit mode, skipping cells that
            ' can't be edited; e.g. with two non-editable cells next, NextCell runs twice more. It
            ' stops when NextCell returns False or no cell is active.
            Do Until cell Is Nothing 'need to allow for when active cell is going to be null
                If cell.IsInEditMode Then 'you've found an editable cell so quit out of this loop
                    Exit Do
                Else
                    If grdStavke.PerformAction(UltraGridAction.NextCell) = False Then
                        Exit Do 'No more editable cells on the page so exit loop
                    Else
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        cell = grdStavke.ActiveCell
                    End If
                End If
            Loop

        End If
    End Sub
#End Region

#Region " IV. PRINTING "

    ''' <summary>
    ''' Runs on the worker's thread and saves the report currently loaded in m_frmRep's viewer to
    ''' FIN_BILL_PATH. Nothing is saved when that path is blank or only spaces.
    ''' </summary>
    Private Sub bwFileSave_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork

        Try

            If Not G_Postavke_DB.FIN_BILL_PATH.Trim = "" Then
                Dim report As New BASE_PrintReport

                report.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_BILL_PATH, False)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

#End Region


End Class

''' <summary>
''' A modal picker that searches records through cls_DAL_DB.GetTrazbine and lists them in an
''' Infragistics grid. Load preselects the first search type and applies the green colour scheme.
''' The search then needs a chosen type and at least three non-blank characters, and binding the
''' result triggers grdItems_InitializeLayout, which shows only a fixed set of columns and formats
''' them. OK, Cancel and Escape only set DialogResult, which ends a modal ShowDialog call.
''' </summary>
Public Class KAM_TrazbineListaChose

    ''' <summary>
    ''' Also called from txtSearch_KeyDown with Nothing for both arguments, so this handler must not
    ''' read sender or e.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ' Falls back to the settings connection string and stores it in the shared global, so
            ' later searches reuse it without rereading settings.
            If G_ConString = "" Then
                G_ConString = My.Settings.ConnectionString
            End If

            ' A SelectedIndex of -1 means no entry is selected; Load sets index 0, so this only
            ' triggers if the selection is cleared later.
            If cmbPretraga.SelectedIndex <= -1 Then
                MessageBox.Show("Odaberite tip pretrage!")
                Exit Sub
            End If

            If txtSearch.Text.Trim.Length < 3 Then
                MessageBox.Show("Minimalan unos za pretragu su 3 karaktera!")
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim objDB As New cls_DAL_DB(G_ConString)

            ' The combo index is zero-based and the search type is passed one-based: the first
            ' entry sends 1, the second sends 2. Binding a new DataSource raises InitializeLayout,
            ' which rebuilds the column layout below.
            grdItems.DataSource = objDB.GetTrazbine(txtSearch.Text, cmbPretraga.SelectedIndex + 1)

        Catch ex As Exception
            ' The cursor is reset here and again after the Try, so it returns to normal on both
            ' success and failure; the early Exit Sub paths never changed it.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            ' Two header lines are needed for captions built with vbNewLine to show both words.
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdItems.DisplayLayout.Bands(0).GroupHeaderLines = 2
            ' The count is taken when the layout initializes, which is right after each new
            ' binding.
            grdItems.Text = "Broj tražbina u listi: " & CStr(grdItems.Rows.Count)
            Dim iIZB As Integer
            ' Every column is first made read-only and hidden, so any extra column the query
            ' returns stays invisible unless it is unhidden below.
            For iIZB = 0 To grdItems.DisplayLayout.Bands(0).Columns.Count - 1
                grdItems.DisplayLayout.Bands(0).Columns(iIZB).CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdItems.DisplayLayout.Bands(0).Columns(iIZB).Hidden = True
            Next

            grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            grdItems.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False

            ' Columns("name") throws if the result lacks that column; the exception jumps to the
            ' empty Catch, and every setting after that point is left unapplied.
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_NAZIV").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SIFRA").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_VALUTA").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO_TRENUTNI").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO").Hidden = False

            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_NAZIV").Header.Caption = "Naziv" & vbNewLine & "tražbine"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SIFRA").Header.Caption = "Šifra" & vbNewLine & "stranke"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM").Header.Caption = "Nadnevak" & vbNewLine & "tražbine"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_VALUTA").Header.Caption = "Nadnevak" & vbNewLine & "valute"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO_TRENUTNI").Header.Caption = "Trenutni" & vbNewLine & "saldo"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO").Header.Caption = "Saldo"

            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_NAZIV").Width = 120
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SIFRA").Width = 90
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM").Width = 90
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_VALUTA").Width = 90
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO_TRENUTNI").Width = 90
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO").Width = 100

            ' "dd.MM.yyyy" gives a two-digit day and month with a four-digit year; N2 shows two
            ' decimals with culture-dependent group separators, e.g. 1234.5 becomes 1,234.50 under
            ' an English culture.
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM").Format = "dd.MM.yyyy"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_VALUTA").Format = "dd.MM.yyyy"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO_TRENUTNI").Format = "N2"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO").Format = "N2"

            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_NAZIV").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SIFRA").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_VALUTA").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO_TRENUTNI").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            ' Positions 2 and 3 are not assigned to any visible column, and SALDO (6) is placed
            ' before SALDO_TRENUTNI (7).
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_NAZIV").Header.VisiblePosition = 0
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SIFRA").Header.VisiblePosition = 1
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM").Header.VisiblePosition = 4
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_VALUTA").Header.VisiblePosition = 5
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO").Header.VisiblePosition = 6
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_SALDO_TRENUTNI").Header.VisiblePosition = 7

            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_GRUPA_KONTA").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_ZATVARANJA").Hidden = False
            grdItems.DisplayLayout.Bands(0).Columns("VT_NAZIV").Hidden = False

            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_GRUPA_KONTA").Header.Caption = "Grupa" & vbNewLine & "konta"
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_ZATVARANJA").Header.Caption = "Nadnevak" & vbNewLine & "zatvaranja"
            grdItems.DisplayLayout.Bands(0).Columns("VT_NAZIV").Header.Caption = "Vrsta" & vbNewLine & "transakcije"

            ' These three columns continue the order after position 7, so they appear to the right
            ' of the balances.
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_ZATVARANJA").Header.VisiblePosition = 8
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_GRUPA_KONTA").Header.VisiblePosition = 9
            grdItems.DisplayLayout.Bands(0).Columns("VT_NAZIV").Header.VisiblePosition = 10

            grdItems.DisplayLayout.Bands(0).Columns("VT_NAZIV").Width = 90
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_DATUM_ZATVARANJA").Width = 90
            grdItems.DisplayLayout.Bands(0).Columns("TRAZ_GRUPA_KONTA").Width = 90

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A form's KeyDown sees keys pressed in child controls only when KeyPreview is on; Escape then
    ''' returns Cancel just like btnCANCEL.
    ''' </summary>
    Private Sub KAM_TrazbineListaChose_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub KAM_TrazbineListaChose_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Preselecting the first search type means a fresh form can search without touching
            ' the combo.
            cmbPretraga.SelectedIndex = 0

            pan1.BackColor = System.Drawing.Color.FromArgb(160, 201, 151)

            Me.BackColor = System.Drawing.Color.FromArgb(85, 138, 74)

            ' Var_Font_Normal is a shared font used for the grid.
            grdItems.Font = Var_Font_Normal

            grdItems.DisplayLayout.CaptionAppearance.ForeColor = Color.White
            grdItems.DisplayLayout.Override.HeaderAppearance.ForeColor = Color.White

            grdItems.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.CaptionAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            grdItems.DisplayLayout.Override.CellAppearance.BackColor = System.Drawing.Color.FromArgb(217, 234, 210)
            grdItems.DisplayLayout.Appearance.BackColor = System.Drawing.Color.FromArgb(217, 234, 210)

            grdItems.DisplayLayout.CaptionAppearance.BackColor = System.Drawing.Color.FromArgb(51, 85, 43)
            grdItems.DisplayLayout.Override.HeaderAppearance.BackColor = System.Drawing.Color.FromArgb(51, 85, 43)
            ' BackColor2 is the second colour used when a gradient style applies; these headers
            ' and row selectors pair the dark green with the form colour.
            grdItems.DisplayLayout.Override.HeaderAppearance.BackColor2 = System.Drawing.Color.FromArgb(85, 138, 74)

            grdItems.DisplayLayout.Override.RowSelectorAppearance.BackColor = System.Drawing.Color.FromArgb(51, 85, 43)
            grdItems.DisplayLayout.Override.RowSelectorAppearance.BackColor2 = System.Drawing.Color.FromArgb(85, 138, 74)

            grdItems.DisplayLayout.ScrollBarLook.Appearance.BackColor = System.Drawing.Color.FromArgb(51, 85, 43)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the search box runs the same validation and search as the button.
            btnSearch_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller; the grid's selected row remains on the form for the caller to read.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

End Class

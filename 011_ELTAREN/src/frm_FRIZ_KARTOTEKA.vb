Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

Public Class frm_FRIZ_KARTOTEKA
    Inherits DRATATO.frm_BASE_ContactList

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Sets up the contact grid each time its layout initializes: colours, an added POVIJEST
    ''' history column, then the caption, width and alignment of each data column. The inner Catch
    ''' shows the error text in a message box, and the outer Catch discards anything raised beyond
    ''' that, so layout errors never propagate.
    ''' </summary>
    Protected Overridable Sub grdCompanys_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout

        Try

            Try

                GridSettingsColors(Me.grdItems, True)
                ' The column is added only when it is absent, so initializing the layout again
                ' does not try to add a second POVIJEST column.
                If Me.grdItems.DisplayLayout.Bands(0).Columns.Exists("POVIJEST") = False Then _
                     Me.grdItems.DisplayLayout.Bands(0).Columns.Add("POVIJEST")
                Me.grdItems.DisplayLayout.Bands(0).Columns("POVIJEST").CellAppearance.ForeColor = Color.Green

                ' The history column gets a blank caption and shows the History image, centred,
                ' with green text.
                GridSettingsColumns(Me.grdItems, "POVIJEST", " ", 100, 15, Infragistics.Win.HAlign.Center, Nothing, True, True, 0, False, False, False, False)
                Me.grdItems.DisplayLayout.Bands(0).Columns("POVIJEST").CellAppearance.Image = My.Resources.History


                GridSettingsColumns(Me.grdItems, "Kontakt", "Kontakt", 200, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
                ' Here and for EMAIL, BIRTHDATE and Pozicija, a G_Postavke_LOCAL flag is passed
                ' where the Kontakt call passes True, so these columns follow local settings.
                GridSettingsColumns(Me.grdItems, "CompanyName", "Naziv firme", 200, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_CONTACT_COMPANY, 0, False, False, False, False)

                GridSettingsColumns(Me.grdItems, "PHONE_MOBILE", "Mobitel", 150, 2, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PHONE_WORK", "Telefon", 100, 3, Infragistics.Win.HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "EMAIL", "E-MAIL", 100, 4, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_CONTACT_EMAIL, 0, False, False, False, False)
                ' With the pattern "dd.MM.yyyy.", a birthday of 5 March 1990 displays as
                ' 05.03.1990.
                GridSettingsColumns(Me.grdItems, "BIRTHDATE", "Rođendan", 90, 5, Infragistics.Win.HAlign.Left, "dd.MM.yyyy.", False, G_Postavke_LOCAL.SHOW_CONTACT_BIRTHDAY, 0, False, False, False, False)
                GridSettingsColumns(Me.grdItems, "Pozicija", "Pozicija", 120, 6, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_CONTACT_POSITION, 0, False, False, False, False)

                GridSettingsColumns(Me.grdItems, "PRIMARY_ADDRESS_CITY", "Grad", 100, 7, Infragistics.Win.HAlign.Left, Nothing)

            Catch ex As Exception

                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Clicking a cell button in the POVIJEST column opens the history report for the active row's
    ''' contact; clicks in other columns do nothing.
    ''' </summary>
    Protected Overridable Sub grdContacts_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "POVIJEST" Then
                If Me.grdItems.ActiveRow Is Nothing = False Then
                    Dim X As Guid
                    Dim MyContactID1 = GetValue(Me.grdItems.ActiveRow, "ID")
                    ' A missing ID leaves X as Nothing, which for a Guid is Guid.Empty, so the
                    ' filter still receives a value.
                    If MyContactID1 Is Nothing Then

                        X = Nothing
                    Else
                        X = MyContactID1
                    End If
                    Dim MyContactID As Guid = X
                    Dim MyContactName As String = GetValue(Me.grdItems.ActiveRow, "Kontakt")

                    ' The filter combines the chosen contact with the current business premises
                    ' and payment device, held in G_POSLOVNI_PROSTOR_MP and G_NAPLATNI_UREDJAJ_MP.
                    Dim FILTER As New DRATATO.BASE_FILTER
                    With FILTER
                        .POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                        .POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                        .NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                        .NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                        .ContactID = MyContactID
                        .ContactName = MyContactName

                        .INDEX = 2

                    End With

                    Dim frm As New frm_IZV_FRIZ_RADNJE(FILTER, False)
                    frm.WindowState = FormWindowState.Maximized
                    frm.ShowDialog()
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' released here.
                    frm.Dispose()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(mod_Log.ExceptionMessage(ex), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub grdItems_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try

            ' Each row's POVIJEST cell is given the text POVIJEST. Any exception is ignored, so
            ' row initialization continues.
            e.Row.Cells("POVIJEST").Value = "POVIJEST"

        Catch ex As Exception

        End Try

    End Sub

End Class

' Lists membership cards from a filtered query and, on OK, inserts one charge per card for the
' month chosen in dtMonth. m_Filter is shared by SetData and the type picker, so picking a type
' re-runs the query with that type. The OK handler reads the grid rows, skips cards that have no
' amount or that already have a charge for that month, and reports the counts. The caller can read
' CREATED_COUNT once the dialog closes with OK.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Automatic monthly membership charges: the active membership cards (MEM_MEMBERSHIP_GetFILTER, status
''' "active", optionally of one membership type) are listed, and "Kreiraj" makes for each a membership-fee
''' charge (MEM_Zaduzenja, type 1) for the chosen month with the card's amount (the type's amount where the
''' card has none), due on the chosen date. A card that already has a charge for that month, or an amount
''' of 0, is skipped; the count of created and skipped charges is shown.
''' </summary>
Public Class frm_MEM_ZaduzenjaAutomatic

    ''' <summary>
    ''' Holds the query filter across reloads. SetData sets INDEX before each query, and the type
    ''' picker sets CLANARINA_TIP_ID.
    ''' </summary>
    Private m_Filter As New BASE_FILTER
    Public CREATED_COUNT As Integer

    Public Sub New()
        InitializeComponent()
        ' Both dates default to the current month: the period is its 1st, and the due date is 14
        ' days later, the 15th.
        dtMonth.Value = New Date(Now.Year, Now.Month, 1)
        dtValuta.Value = New Date(Now.Year, Now.Month, 1).AddDays(14)
        SetData()
    End Sub

    Private ReadOnly Property PeriodStart As Date
        Get
            ' Whatever day is picked, the period starts on the 1st of that month, so 17.03 gives
            ' 01.03.
            Return New Date(dtMonth.Value.Year, dtMonth.Value.Month, 1)
        End Get
    End Property

    Private Sub SetData()
        Try
            m_Filter.INDEX = 1
            grdItems.DataSource = New DAL_DB_CLANARINE(G_ConString).MEM_MEMBERSHIP_GetFILTER(m_Filter)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "MEM_IDENTIFICATION", "Broj iskaznice", 120, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "ContactName", "Član", 220, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "MTY_NAZIV", "Vrsta članarine", 180, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "MEM_DATE_VALIDITY", "Vrijedi do", 100, 3, HAlign.Left, "dd.MM.yyyy")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListaClanarinaTip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaClanarinaTip.Click
        Dim frm As New frm_MEM_ClanarinaTipLista(True)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A cancelled picker clears the type filter (ID 0), so the list shows all types again.
            m_Filter.CLANARINA_TIP_ID = frm.CHOSED_ID
            lblClanarinaTip.Text = frm.CHOSED_NAME
        Else
            m_Filter.CLANARINA_TIP_ID = 0
            lblClanarinaTip.Text = "(sve vrste)"
        End If
        frm.Dispose()
        SetData()
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        SetData()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If grdItems.Rows.Count = 0 Then
            MessageBox.Show("Nema aktivnih članskih iskaznica!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim oDAL As New DAL_DB_CLANARINE(G_ConString)
        Dim iSkipped As Integer
        CREATED_COUNT = 0
        Try
            Cursor = Cursors.WaitCursor
            For Each oRow As UltraGridRow In grdItems.Rows
                Dim oCard As New MEM_MembershipCard(CInt(GetValue(oRow, "MEM_ID")))
                ' The existing-charge search covers the whole month down to its last second: March
                ' gives 01.03 00:00:00 to 31.03 23:59:59.
                Dim oExisting As New BASE_FILTER With {.DateFrom = PeriodStart, .DateTo = PeriodStart.AddMonths(1).AddSeconds(-1), .CLANSKA_ISKAZNICA_ID = oCard.ID}
                Dim dIznos As Double = oCard.IZNOS
                ' When the card has no amount of its own, the amount falls back to the card type's
                ' amount, but only if the card has a type.
                If dIznos = 0 AndAlso oCard.TYPE_ID > 0 Then dIznos = New MEM_ClanarinaTip(oCard.TYPE_ID).IZNOS
                ' OrElse skips the existing-charge query when the amount is 0. Either condition
                ' counts the card as skipped, not as created.
                If dIznos = 0 OrElse oDAL.MEM_ZADUZENJA_GetFILTER(oExisting).Rows.Count > 0 Then
                    iSkipped += 1
                    Continue For
                End If
                Dim oZad As New MEM_Zaduzenja
                oZad.CONTACT_ID = oCard.CONTACT_ID
                oZad.ContactName = oCard.ContactName
                oZad.MEM_ID = oCard.ID
                oZad.MEM_IDENTIFICATION = oCard.IDENTIFICATION
                oZad.COMPANY_ID = oCard.COMPANY_ID
                oZad.MEM_MTY_ID = oCard.TYPE_ID
                oZad.MTY_NAZIV = oCard.TYPE
                oZad.TIP_ID = 1
                oZad.DATE_ZADUZENJA = Now.Date
                oZad.DATUM_VALUTE = dtValuta.Value.Date
                oZad.DATE_PERIOD_START = PeriodStart
                ' The period ends on the month's last day, so February 2024 gives 01.02 to 29.02.
                oZad.DATE_PERIOD_STOP = PeriodStart.AddMonths(1).AddDays(-1)
                oZad.IZNOS = dIznos
                ' Both setters run after every field above is filled and before Insert.
                oZad.SetPozivNaBroj()
                oZad.SetOpisZaduzenja()
                oZad.Insert()
                CREATED_COUNT += 1
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try
        MessageBox.Show("Kreirano zaduženja: " & CREATED_COUNT & vbNewLine & "Preskočeno: " & iSkipped, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The dialog closes with OK only if at least one charge was created; otherwise it stays
        ' open.
        If CREATED_COUNT > 0 Then DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
    End Sub

End Class

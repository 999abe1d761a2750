' Lists the bills that still wait for eRačun sending in a grid bound to a DataView, and lets the
' user narrow them by search text and send the active one. The constructor stores the filter and
' calls SetData. SetData fetches the rows again, rebinds the grid and reapplies SetFilter, which
' enables Pošalji only while some row is visible. A send, or a detail form that reports a change,
' ends in SetData, so after each action the grid shows what the query returns at that moment.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Bills that must go out as eRačun (fiscalisation 2: a company, payment sign T) but have not been sent yet
''' (FIN_BILLS_GetUNSendBills_FISKAL2, for the filter's business premises or all of them). Pošalji sends the
''' chosen bill through FIN_Bill.Send_E_RACUN and lists the rest again.
''' </summary>
Public Class frm_FIS2_UnsendBills

    Private m_Filter As DRATATO.BASE_FILTER
    ''' <summary>
    ''' Holds the loaded rows. SetFilter changes only its RowFilter, so searching needs no database
    ''' round trip. It stays Nothing if the first load throws, and SetFilter checks for that.
    ''' </summary>
    Private m_dv As DataView

    Public Sub New(ByVal oFilter As DRATATO.BASE_FILTER)
        InitializeComponent()
        ' A Nothing filter is replaced by a new BASE_FILTER, so the query always gets an object.
        m_Filter = If(oFilter, New DRATATO.BASE_FILTER)
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_FINANCE(G_ConString)
            m_dv = New DataView(oDAL.BILLS_GetUNSendBills_FISKAL2(m_Filter))
            grdItems.DataSource = m_dv
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dv Is Nothing Then Exit Sub
        ' Escapes the text for a DataView LIKE expression: a quote is doubled, and [, * and % are
        ' wrapped in brackets so they match literally. The [ replacement runs first so the
        ' brackets added for * and % are not escaped again. Example: 50% becomes 50[%].
        Dim s As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dv.RowFilter = If(s = "", "", "BL_LABEL LIKE '%" & s & "%' OR BL_NAME LIKE '%" & s & "%'")
        ' When every row is filtered out, the send button is disabled.
        btnOK.Enabled = m_dv.Count > 0
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "BL_LABEL", "Račun", 90, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "BL_DATE_DOCUMENT", "Datum", 110, 1, HAlign.Right, "dd.MM.yyyy.")
            GridSettingsColumns(grdItems, "BL_NAME", "Kupac", 200, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PAY_NAME", "Način plaćanja", 110, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "BL_FIS_TOTAL", "Iznos", 80, 4, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "BL_FISK2_STATUS", "Status", 100, 5, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Sends the chosen bill as eRačun, then reloads the list.</summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            If grdItems.ActiveRow Is Nothing Then
                MessageBox.Show("Odaberite račun.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The bill is identified by BL_ID of the active row.
            Dim oBill As New FIN_Bill(CInt(GetValue(grdItems.ActiveRow, "BL_ID")))
            oBill.Send_E_RACUN(False)
            ' After a successful send the list is reloaded. An exception from sending skips the
            ' reload and is shown instead.
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click, grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' Serves both the button and a grid double-click. The list is reloaded only when
        ' ShowBillDetail returns True.
        If ShowBillDetail(CInt(GetValue(grdItems.ActiveRow, "BL_ID"))) Then SetData()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panTop.BackColor = Var_Color_PanelBackground
        panBottom.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class

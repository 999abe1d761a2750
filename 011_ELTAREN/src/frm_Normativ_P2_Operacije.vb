''' <summary>
''' Card of a normative of type 2: the normative card with its operations (DT_OPERACIJE, PRO_NormativOperacija).
''' Dodaj picks a technology and adds it as an operation of one worker for one hour; the HOURS / COUNT columns are
''' edited in the grid.
''' </summary>
Public Class frm_Normativ_P2_Operacije
    Inherits frm_Normativ_P1

    ''' <summary>
    ''' Passes the normative and mode to the base card unchanged; only the window title, which
    ''' carries the normative's NASLOV, is set here.
    ''' </summary>
    Public Sub New(ByVal oNormativ As MAT_Nornativ, ByVal iMode As Integer)
        MyBase.New(oNormativ, iMode)
        Me.Text = "Normativ - operacije " & oNormativ.NASLOV
    End Sub

    Protected Overrides Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        GridSettingsColors(grdItems, True)
        ' With EditAndSelectText, a click on a cell starts editing and selects its text, so a
        ' typed number replaces the old one.
        grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        GridSettingsColumns(grdItems, "TEH_NAZIV", "Tehnologija", 200, 0)
        GridSettingsColumns(grdItems, "NO_USERS_COUNT", "Broj radnika", 70, 1, Infragistics.Win.HAlign.Right, "#,##0.00")
        GridSettingsColumns(grdItems, "NO_HOURS_RADNIK", "Sati radnika", 70, 2, Infragistics.Win.HAlign.Right, "#,##0.00")
        GridSettingsColumns(grdItems, "NO_HOURS_STROJ", "Sati stroja", 70, 3, Infragistics.Win.HAlign.Right, "#,##0.00")
        GridSettingsColumns(grdItems, "NO_OPIS", "Opis", 200, 4)
        ' Only these four columns are made editable, so TEH_NAZIV is not opened for editing here;
        ' the Exists check skips a column the bound table lacks instead of failing.
        For Each sCol As String In {"NO_USERS_COUNT", "NO_HOURS_RADNIK", "NO_HOURS_STROJ", "NO_OPIS"}
            If grdItems.DisplayLayout.Bands(0).Columns.Exists(sCol) Then grdItems.DisplayLayout.Bands(0).Columns(sCol).CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Next
    End Sub

    Protected Overrides Function ItemsTable() As DataTable
        Return m_Normativ.DT_OPERACIJE
    End Function

    Protected Overrides Sub AddItem()
        ' The operation is inserted only on OK with a positive CHOSED_ID, with defaults of 1
        ' worker, 1 worker hour and a count of 1; HOURS_STROJ and OPIS are not set.
        Dim frm As New frm_ITEM_LIST(True, 10, False)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
            Dim oItem As New PRO_NormativOperacija
            oItem.NORMATIV_ID = m_Normativ.ID
            oItem.TEH_ID = frm.CHOSED_ID
            oItem.USERS_COUNT = 1
            oItem.HOURS_RADNIK = 1
            oItem.COUNT = 1
            oItem.USER_ID_CREATED = G_Korisnik_Logged.ID
            oItem.Insert()
        End If
        ' Dispose runs whether or not an item was chosen, because the dialog is not disposed when
        ' it closes.
        frm.Dispose()
    End Sub

    Protected Overrides Sub DeleteItem(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Dim oItem As New PRO_NormativOperacija(CInt(GetValue(oRow, "NO_ID")))
        oItem.Delete()
    End Sub

    Protected Overrides Sub SaveItems()
        Dim dt As DataTable = ItemsTable()
        If dt Is Nothing Then Exit Sub
        For Each oRow As DataRow In dt.Rows
            ' Only rows in the Modified state are written back. Each stored operation is loaded by
            ' NO_ID, and only its worker hours, machine hours, worker count and description are
            ' overwritten, so TEH_ID and COUNT keep their stored values.
            If oRow.RowState = DataRowState.Modified Then
                Dim oItem As New PRO_NormativOperacija(CInt(GetValue(oRow, "NO_ID")))
                oItem.HOURS_RADNIK = GetValue(oRow, "NO_HOURS_RADNIK")
                oItem.HOURS_STROJ = GetValue(oRow, "NO_HOURS_STROJ")
                oItem.USERS_COUNT = GetValue(oRow, "NO_USERS_COUNT")
                oItem.OPIS = GetValue(oRow, "NO_OPIS")
                oItem.Update()
            End If
        Next
    End Sub

End Class

' Shows a list of KPD codes from a cls_KPD_SIFRARNIK and returns the code and name the user picks.
' SetData loads the full deepest-level table. ShowTable wraps any table in a new DataView, binds
' it to the grid, sets the path label and reapplies the search text, so every change of list keeps
' the current search. The category button steps through the picker dialog from level A down
' through up to four further levels, narrowing the list after each pick, and the all button
' restores the full table. SetData has to run before either button, since both read m_Sifrarnik.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

''' <summary>
''' KPD code list (product classification by activity): the deepest-level codes of the cls_KPD_SIFRARNIK given
''' to SetData. Kategorija narrows the list level by level through frm_KPD_Kategorija_List_CHOSE; Traži filters
''' by code or name. OK returns CHOSED_SIFRA / CHOSED_NAME of the chosen row.
''' </summary>
Public Class frm_KPD_LISTA

    Public CHOSED_SIFRA As String = ""
    Public CHOSED_NAME As String = ""
    Private m_Sifrarnik As cls_KPD_SIFRARNIK
    ''' <summary>
    ''' Replaced on every ShowTable call. SetFilter does nothing while it is Nothing, which covers
    ''' text changes before SetData.
    ''' </summary>
    Private m_dv As DataView

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub SetData(ByVal oSifrarnik As cls_KPD_SIFRARNIK)
        m_Sifrarnik = oSifrarnik
        ShowTable(m_Sifrarnik.var_00x00x00_DataTable, "")
    End Sub

    Private Sub ShowTable(ByVal dt As DataTable, ByVal sPath As String)
        m_dv = New DataView(dt)
        grdItems.DataSource = m_dv
        lblPath.Text = sPath
        SetFilter()
    End Sub

    Private Sub SetFilter()
        If m_dv Is Nothing Then Exit Sub
        ' Escapes the text for a DataView LIKE pattern. A quote is doubled, and [, * and % are
        ' wrapped in brackets so they match literally. [ is replaced first so the brackets added
        ' later are not escaped again, and "a'b%" becomes "a''b[%]".
        Dim s As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        ' Codes match from their start and names anywhere, and blank text clears the filter.
        ' Typing 01 keeps codes beginning with 01 plus names containing 01.
        m_dv.RowFilter = If(s = "", "", "col_00x00x00_SIFRA LIKE '" & s & "%' OR col_00x00x00_NAZIV LIKE '%" & s & "%'")
    End Sub

    ''' <summary>Opens the category picker on one level; returns the chosen row or Nothing.</summary>
    Private Function ChoseLevel(ByVal dt As DataTable, ByVal eLevel As Enum_SelectListMedium) As UltraGridRow
        ' No picker opens for a missing or empty level, and Nothing comes back just as for a
        ' cancel.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Dim frm As New frm_KPD_Kategorija_List_CHOSE
        frm.enum_FormSelectMedData = eLevel
        frm.SetData(New DataView(dt))
        Dim res As UltraGridRow = Nothing
        ' sel_Row is read only on OK. The dialog is disposed either way, after the row has been
        ' taken.
        If frm.ShowDialog() = DialogResult.OK Then res = frm.sel_Row
        frm.Dispose()
        Return res
    End Function

    Private Sub btnKategorija_Click(sender As Object, e As EventArgs) Handles btnKategorija.Click
        Try
            ' Cancelling at level A leaves the current list and path unchanged.
            Dim r As UltraGridRow = ChoseLevel(m_Sifrarnik.var_A_DataTable, Enum_SelectListMedium.KPD_TREE_A)
            If r Is Nothing Then Exit Sub
            Dim sA As String = GetStringValue(r, "A_SIFRA")
            Dim dt As DataTable = m_Sifrarnik.Get_Sifrarnik_Datatable_BySifra_A(sA)
            Dim sPath As String = sA & " " & GetStringValue(r, "A_NAZIV")
            ' Each further level narrows the list; cancelling a level keeps the list of the level above.
            Dim levels() As Enum_SelectListMedium = {Enum_SelectListMedium.KPD_TREE_00, Enum_SelectListMedium.KPD_TREE_00x0, Enum_SelectListMedium.KPD_TREE_00x00, Enum_SelectListMedium.KPD_TREE_00x00x0}
            Dim cols() As String = {"col_00", "col_00x0", "col_00x00", "col_00x00x0"}
            Dim sParent As String = sA
            ' Step i loads the categories under sParent and lets the user pick one. It then
            ' replaces dt with the codes under that pick, and sPath gains " / code name".
            For i As Integer = 0 To levels.Length - 1
                Dim dtLevel As DataTable
                Select Case i
                    Case 0 : dtLevel = m_Sifrarnik.Get_Kategorije_Datatable_00_BySifra(sParent)
                    Case 1 : dtLevel = m_Sifrarnik.Get_Kategorije_Datatable_00x0_BySifra(sParent)
                    Case 2 : dtLevel = m_Sifrarnik.Get_Kategorije_Datatable_00x00_BySifra(sParent)
                    Case Else : dtLevel = m_Sifrarnik.Get_Kategorije_Datatable_00x00x0_BySifra(sParent)
                End Select
                r = ChoseLevel(dtLevel, levels(i))
                If r Is Nothing Then Exit For
                ' The picked code becomes the parent for the next level's query. Its column comes
                ' from cols(i), for example col_00x0_SIFRA when i is 1.
                sParent = GetStringValue(r, cols(i) & "_SIFRA")
                sPath &= " / " & sParent & " " & GetStringValue(r, cols(i) & "_NAZIV")
                Select Case i
                    Case 0 : dt = m_Sifrarnik.Get_Sifrarnik_Datatable_BySifra_00(sParent)
                    Case 1 : dt = m_Sifrarnik.Get_Sifrarnik_Datatable_BySifra_00x0(sParent)
                    Case 2 : dt = m_Sifrarnik.Get_Sifrarnik_Datatable_BySifra_00x00(sParent)
                    Case Else : dt = m_Sifrarnik.Get_Sifrarnik_Datatable_BySifra_00x00x0(sParent)
                End Select
            Next
            ' Reached after all four levels or an earlier cancel. dt then holds the codes of the
            ' last category picked, or the level A codes if none was.
            ShowTable(dt, sPath)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSvi_Click(sender As Object, e As EventArgs) Handles btnSvi.Click
        ShowTable(m_Sifrarnik.var_00x00x00_DataTable, "")
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Layout errors are ignored, so a missing column leaves the grid's default layout.
    ''' </summary>
    Private Sub grdItems_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "col_00x00x00_SIFRA", "Šifra", 90, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "col_00x00x00_NAZIV", "Naziv", 420, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "A_NAZIV", "Područje", 160, 2, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also handles double-click. With no active row nothing is set and the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        CHOSED_SIFRA = GetStringValue(grdItems.ActiveRow, "col_00x00x00_SIFRA")
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "col_00x00x00_NAZIV")
        ' Setting DialogResult closes the form when it was shown modally.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panTop.BackColor = Var_Color_PanelBackground
        panBottom.BackColor = Var_Color_PanelBackground
        ' Focus starts in the search box so typing filters at once.
        Me.ActiveControl = txtFind
    End Sub

End Class

' Lists cash desks in a grid that filters as the user types, and adds, renames or deletes them one
' at a time through BLG_Blagajna, reloading the whole list after each change. The constructor sets
' the mode. As a picker, Odaberi or a double click stores the active row in CHOSED_ID and
' CHOSED_NAME and closes with OK; otherwise a double click opens the rename. m_dv keeps the loaded
' rows so SetFilter can narrow them without reading the database again.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Cash desks (BLG_BLAGAJNE_GetAll): new, rename and delete through BLG_Blagajna. As a picker (bIsChoseForm)
''' Odaberi gives CHOSED_ID / CHOSED_NAME.
''' </summary>
Public Class frm_BLG_BlagajnaLista

    ''' <summary>
    ''' Set only when the picker closes with OK.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    Private m_IsChoseForm As Boolean
    Private m_dv As DataView

    ''' <summary>
    ''' True shows Odaberi; False hides it and turns the cancel button into Zatvori.
    ''' </summary>
    Public Sub New(ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        SetData()
    End Sub

    ''' <summary>
    ''' Every call reads all cash desks again and reapplies the current search text, so the filter
    ''' survives each reload.
    ''' </summary>
    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_BLAGAJNA(G_ConString)
            m_dv = New DataView(oDAL.BLAGAJNE_GetAll())
            grdItems.DataSource = m_dv
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dv Is Nothing Then Exit Sub
        ' Escapes the text for a DataView LIKE: quotes are doubled, and [, * and % are wrapped in
        ' brackets to match literally; for example, "50%" gives BLG_NAME LIKE '%50[%]%'.
        Dim s As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dv.RowFilter = If(s = "", "", "BLG_NAME LIKE '%" & s & "%'")
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "BLG_ID", "ID", 50, 0, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "BLG_NAME", "Naziv", 250, 1, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Asks for the cash desk's name; an empty name is refused.</summary>
    Private Function AskName(ByVal sName As String) As String
        ' InputBox returns empty text on Cancel, so a cancel and a blank name are both refused,
        ' and both show the message.
        Dim s As String = InputBox("Naziv blagajne:", "Blagajna", sName).Trim
        If s = "" Then MessageBox.Show("Naziv blagajne je obavezan!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return s
    End Function

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            Dim s As String = AskName("")
            ' An empty result means nothing is inserted.
            If s = "" Then Exit Sub
            Dim o As New BLG_Blagajna
            o.NAZIV = s
            o.Insert()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            ' The cash desk is loaded by the row's id, so the rename prompt starts from the stored
            ' name.
            Dim o As New BLG_Blagajna(CInt(GetValue(grdItems.ActiveRow, "BLG_ID")))
            Dim s As String = AskName(o.NAZIV)
            If s = "" Then Exit Sub
            o.NAZIV = s
            o.Update()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            ' Only Yes goes on to delete.
            If MessageBox.Show("Obrisati blagajnu?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim o As New BLG_Blagajna(CInt(GetValue(grdItems.ActiveRow, "BLG_ID")))
            o.Delete()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both the Odaberi button and a double click on the grid.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        If Not m_IsChoseForm Then
            ' Outside picker mode, a double click renames the active row instead of choosing it.
            btnEdit_Click(Nothing, Nothing)
            Exit Sub
        End If
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "BLG_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "BLG_NAME")
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panTop.BackColor = Var_Color_PanelBackground
        panBottom.BackColor = Var_Color_PanelBackground
    End Sub

End Class

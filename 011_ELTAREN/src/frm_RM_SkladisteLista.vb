' Lets the user browse or pick a warehouse. The warehouse table lives in the shared G_SKLADISTA,
' so a form queries the database only while G_SKLADISTA is still Nothing, and later forms reuse
' the table. Each form wraps it in its own DataView. SetFilter combines the list type and the
' search text on that view. Enter, a double-click or OK hand back the active row's ID and name
' through the public fields, but only in select mode.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Warehouse picker: lists G_SKLADISTA (MAT_SKLADISTE_GetAll, loaded once through action 611) narrowed
''' by the list type, with a search box. OK returns the active row in CHOSED_ID / CHOSED_NAME, and
''' callers also read grdItems.ActiveRow (SKL_ID, SKL_NAME).
''' </summary>
Public Class frm_RM_SkladisteLista

    ''' <summary>List types: 1 wholesale (robno), 2 retail (maloprodaja), 4 material; any other value lists all.</summary>
    Public Const TIP_ROBNO As Integer = 1
    Public Const TIP_MALOPRODAJA As Integer = 2
    ''' <summary>
    ''' TIP_SVA matches no Case in SetFilter, so it gets no type condition and lists every
    ''' warehouse.
    ''' </summary>
    Public Const TIP_SVA As Integer = 3
    Public Const TIP_MATERIJALNO As Integer = 4

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    Private m_ListaTip As Integer
    Private m_dvImput As DataView

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal iTip As Integer)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_ListaTip = iTip
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        ' The data is bound here in the constructor, before Load runs.
        SetData()
    End Sub

    Private Sub SetData()
        Try
            If G_SKLADISTA Is Nothing Then
                Dim _frm As New frm_BASE_DB_Get
                ' The action is given no filter, and its result is taken from G_SKLADISTA
                ' afterwards; ResObj is not read.
                _frm.SetAction(611, Nothing)
                _frm.ShowDialog()
                If Not _frm.isOK Then
                    SHOW_EXCEPTION_MESSAGE(_frm.m_bw_ErrMess)
                    _frm.Dispose()
                    Exit Sub
                End If
                _frm.Dispose()
            End If
            ' RowFilter narrows only this form's view, and the shared table and any other views
            ' over it are left unchanged.
            m_dvImput = New DataView(G_SKLADISTA)
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>The type filter and the search text (name or code) together.</summary>
    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim sFilter As String = ""
        Select Case m_ListaTip
            Case TIP_ROBNO : sFilter = "SKL_IS_ROBNO = 1"
            Case TIP_MALOPRODAJA : sFilter = "SKL_IS_MALOPRODAJA = 1"
            Case TIP_MATERIJALNO : sFilter = "SKL_IS_MATERIJALNO = 1"
        End Select
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind <> "" Then
            Dim sText As String = "(SKL_NAME LIKE '%" & sFind & "%'"
            ' SKL_SIFRA may be missing from the table, so it is searched only when the column is
            ' present. CONVERT turns the code into text so that LIKE works on it; for example, the
            ' search "12" matches the codes 12 and 120.
            If m_dvImput.Table.Columns.Contains("SKL_SIFRA") Then sText &= " OR CONVERT(SKL_SIFRA, 'System.String') LIKE '%" & sFind & "%'"
            sText &= ")"
            sFilter = If(sFilter = "", sText, sFilter & " AND " & sText)
        End If
        m_dvImput.RowFilter = sFilter
        ' Activating the first row keeps Enter and OK working right after the filter changes.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "SKL_SIFRA", "Šifra", 60, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SKL_NAME", "Naziv skladišta", 250, 1, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With no active row nothing is returned and the dialog stays open.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "SKL_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "SKL_NAME")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Enter in the search box or in the grid acts as OK. Outside select mode, btnOK_Click returns
    ''' at once.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down AndAlso sender Is txtFind Then
            grdItems.Focus()
            grdItems.PerformAction(UltraGridAction.NextRow)
            e.Handled = True
        End If
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Selecting the activated row highlights it. Any exception raised here is ignored.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_RM_SkladisteLista_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        ' Focus starts in the search box, so typing filters the list at once.
        Me.ActiveControl = txtFind
    End Sub

End Class

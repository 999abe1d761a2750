' Lists the warehouse document types from the shared G_SKLADISNI_DOKUMENTI through a DataView
' sorted by SD_ID, so that SetFilter can narrow it without reloading. The constructor loads and
' filters before the form is shown, then activates the requested type if it survives the filter.
' Every change of the search text re-runs SetFilter. Enter, a double-click and OK all go through
' btnOK_Click, which returns the active row only in picker mode.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Picker of the warehouse document types (G_SKLADISNI_DOKUMENTI, RM_DOKUMENTI_GetAll: SD_ID, SD_NAZIV,
''' SD_IS_ULAZ) with a search box. OK returns the active row in CHOSED_ID / CHOSED_NAME; callers
''' open a new document of that type (NewSkladisniDokument) or filter by it.
''' </summary>
Public Class frm_RM_DOKUMENTI_Lista

    ''' <summary>List types: 1 documents that raise the stock, 2 documents that lower it; any other value lists all.</summary>
    Public Const TIP_ULAZNI As Integer = 1
    Public Const TIP_IZLAZNI As Integer = 2

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    Private m_ListaTip As Integer
    Private m_ActiveID As Integer
    Private m_dvImput As DataView

    ''' <param name="iID">document type to activate first (0: the first row)</param>
    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal iTip As Integer, ByVal iID As Integer)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        m_ListaTip = iTip
        m_ActiveID = iID
        btnOK.Visible = bIsChoseForm
        ' Outside picker mode the form is only a list, so its cancel button reads as close.
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        SetData()
    End Sub

    Private Sub SetData()
        Try
            mod_RM_FUNCTIONS.LoadSkladisniDokumenti()
            ' Without the shared table m_dvImput stays Nothing, the grid stays empty and SetFilter
            ' returns at once.
            If G_SKLADISNI_DOKUMENTI Is Nothing Then Exit Sub
            m_dvImput = New DataView(G_SKLADISNI_DOKUMENTI)
            m_dvImput.Sort = "SD_ID"
            grdItems.DataSource = m_dvImput
            SetFilter()
            ' If the requested type is filtered out or missing, the row activated by SetFilter
            ' stays active.
            If m_ActiveID > 0 Then
                For Each oRow As UltraGridRow In grdItems.Rows
                    If CInt(GetValue(oRow, "SD_ID")) = m_ActiveID Then oRow.Activate() : Exit For
                Next
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>The type filter and the search text (name) together.</summary>
    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        Dim sFilter As String = ""
        Select Case m_ListaTip
            ' Converting to string matches SD_IS_ULAZ whether it holds a number or a boolean. 1
            ' and True count as raising the stock, while 0 and False count as lowering it.
            Case TIP_ULAZNI : sFilter = "CONVERT(SD_IS_ULAZ, 'System.String') IN ('1', 'True')"
            Case TIP_IZLAZNI : sFilter = "CONVERT(SD_IS_ULAZ, 'System.String') NOT IN ('1', 'True')"
        End Select
        ' The text is escaped for the filter expression: quotes are doubled, and [, * and % are
        ' put in brackets so LIKE matches them literally. Typing o'k gives SD_NAZIV LIKE '%o''k%'.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If sFind <> "" Then
            Dim sText As String = "SD_NAZIV LIKE '%" & sFind & "%'"
            sFilter = If(sFilter = "", sText, sFilter & " AND " & sText)
        End If
        m_dvImput.RowFilter = sFilter
        ' After filtering, the first row is activated when none is active, so Enter can pick it
        ' straight away.
        If grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "SD_ID", "Tip", 50, 0, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "SD_NAZIV", "Dokument", 250, 1, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With no active row nothing is returned and the dialog stays open.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "SD_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "SD_NAZIV")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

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

    Private Sub frm_RM_DOKUMENTI_Lista_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class

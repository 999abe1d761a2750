' Lists vehicles that match a BASE_FILTER and the search text, either as a plain list or as a
' picker. The constructor stores the filter and the mode, then calls SetData. SetData copies the
' trimmed search text into the filter, loads the grid through DAL_DB_SERVIS and activates the
' first row. Enter in the grid, double click and OK all go through btnOK_Click, which fills
' CHOSED_ID and CHOSED_NAME only in chose mode. Novi opens frm_SER_Vozilo for the filter's owner
' and reloads the list after a save.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Vehicles / service objects (SRV_VOZILA_Get_By_Filter) for the filter given (owner company or
''' contact); the search box is sent as FIND_STRING. As a chose form OK gives CHOSED_ID and
''' CHOSED_NAME (registration, or make and model when there is none); otherwise a double click opens
''' nothing and the list is only shown.
''' </summary>
Public Class frm_SER_VozilaLista

    ''' <summary>
    ''' CHOSED_ID and CHOSED_NAME are filled only by btnOK_Click. They stay 0 and empty until a row
    ''' is chosen.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_IsChoseForm As Boolean
    Private m_Filter As BASE_FILTER

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        ' A null filter is replaced by a new BASE_FILTER, so SetData and btnNew_Click can use it
        ' without checks. A filter that is passed in is the caller's object, so SetData writes
        ' FindString into it.
        m_Filter = If(oFilter, New BASE_FILTER)
        m_IsChoseForm = bIsChoseForm
        btnOK.Visible = bIsChoseForm
        If Not bIsChoseForm Then btnCANCEL.Text = "Zatvori"
        ' The grid is filled in the constructor, before the Load event runs.
        SetData()
    End Sub

    Private Sub SetData()
        Try
            ' Only Enter in the search box reruns the query. Typing alone does not reload the
            ' list.
            m_Filter.FindString = txtFind.Text.Trim
            Dim oDAL As New DAL_DB_SERVIS(G_ConString)
            grdItems.DataSource = oDAL.SER_VOZILO_GetByFilter(m_Filter)
            ' The first row is activated so Enter or OK works without clicking a row first.
            If grdItems.Rows.Count > 0 Then grdItems.Rows(0).Activate()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "VZ_REGISTRACIJA", "Registracija", 110, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "VZ_MARKA", "Marka", 110, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "VZ_MODEL", "Model", 110, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "VZ_SASIJA", "Šasija", 140, 3, HAlign.Left, Nothing)
            ' Any error while setting up columns is swallowed, so the grid still shows its data.
            GridSettingsColumns(grdItems, "CONTACT_NAME", "Vlasnik", 160, 4, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Outside chose mode this exits at once, so double click and Enter in the grid do nothing.
        If grdItems.ActiveRow Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "VZ_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "VZ_REGISTRACIJA").Trim
        ' Example: with an empty registration, make "A" and model "B", the name becomes "A B".
        ' With only model "B" it becomes "B", because Trim drops the leading space.
        If CHOSED_NAME = "" Then CHOSED_NAME = (GetStringValue(grdItems.ActiveRow, "VZ_MARKA") & " " & GetStringValue(grdItems.ActiveRow, "VZ_MODEL")).Trim
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>Novi opens the vehicle card in add mode, for the owner (company, contact) of the list's filter; a saved vehicle is listed.</summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Try
            Dim frm As New frm_SER_Vozilo
            ' The new vehicle is preset with the filter's CompanyID and ContactID as its owner.
            frm.LoadData(New cls_Vozilo With {.VLASNIK_COMPANY_ID = m_Filter.CompanyID, .VLASNIK_CONTACT_ID = m_Filter.ContactID})
            frm.ShowDialog()
            ' frm_SER_Vozilo stays open after saving, so ISChanged reflects whether any save
            ' happened before the dialog was closed.
            If frm.ISChanged Then SetData()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both controls. Enter in the search box reloads the list, and Enter in the
    ''' grid acts as OK. Down in the search box moves focus into the grid and one row down.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown, grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender Is txtFind Then SetData() Else btnOK_Click(Nothing, Nothing)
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

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class

''' <summary>
''' Dialog that lists options (ID, NAZIV text, PREDLOZAK_ID) in a grid and records which one the
''' user picks. The constructor builds and binds the backing DataTable, so the caller adds rows
''' afterwards with ADD_OPTION or LoadPredlosci_DB and then shows the form. On Load the form sizes
''' itself to the row count and then shifts to stay on the primary screen. Clicking the NAZIV cell
''' button or pressing Enter in the grid copies the active row's ID and PREDLOZAK_ID into
''' OptionChosed and Option_Predlozak_ID. It also sets DialogResult to OK when the form was
''' constructed with bCloseOnChose True. Most methods swallow exceptions silently.
''' </summary>
Public Class frm_BASE_ChoseFORM

    Public Property Option_Predlozak_ID() As Integer
        Get
            Return m_Option_Predlozak_ID
        End Get
        Set(ByVal value As Integer)
            m_Option_Predlozak_ID = value
        End Set
    End Property
    Public Property OptionChosed() As Integer
        Get
            Return m_OptionChosed
        End Get
        Set(ByVal value As Integer)
            m_OptionChosed = value
        End Set
    End Property
    ''' <summary>
    ''' Passes the grid, the wanted ID and the ID column key to GridRowSelect; nothing is recorded
    ''' as chosen, so OptionChosed changes only when StartActiveRowOption runs.
    ''' </summary>
    Public Sub SelectOption(ByVal idSelect As Integer)
        Try
            GridRowSelect(grdItems, idSelect, "ID")


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' -1 means no choice yet; it stays -1 when the form is closed with Escape.
    ''' </summary>
    Private m_OptionChosed As Integer = -1
    Private m_Option_Predlozak_ID As Integer = -1


    ''' <summary>
    ''' Created by Create_DataSource in the constructor and bound to grdItems there, so rows added
    ''' later appear in the grid directly.
    ''' </summary>
    Private m_DT As DataTable


    ''' <summary>
    ''' Options with an ID already in the table are ignored, so the first name added for an ID wins;
    ''' PREDLOZAK_ID defaults to 0 for options that come from no template.
    ''' </summary>
    Public Sub ADD_OPTION(ByVal id As Integer, ByVal naziv As String, Optional ByVal iPredlozak_id As Integer = 0)
        Try
            If Not Exists(id) Then
                Dim dR As DataRow = m_DT.Rows.Add()
                dR("ID") = id
                dR("NAZIV") = naziv
                dR("PREDLOZAK_ID") = iPredlozak_id
            End If


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Linear scan of the ID column; returns False for an empty table and also when the scan
    ''' throws, because the catch leaves the initial False in place.
    ''' </summary>
    Public Function Exists(ByVal iID As Integer) As Boolean
        Exists = False

        Try

            For i As Integer = 0 To m_DT.Rows.Count - 1
                If GetValue(m_DT.Rows(i), "ID") = iID Then
                    Return True
                End If
            Next


        Catch ex As Exception

        End Try

    End Function
    Public Sub Create_DataSource()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("PREDLOZAK_ID", GetType(Integer))

        m_DT = dt

    End Sub

    Private Sub frm_BASE_ChoseFORM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        ElseIf e.Control Then
            ShowPrecaci(e)
        End If


    End Sub

    ''' <summary>
    ''' The size is set before the position because SetFormPosition reads the new height.
    ''' </summary>
    Private Sub frm_CAMP_EditOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_PanelBackground
        SET_GRID_SIZE()
        Me.SetFormPosition()
    End Sub

    Public Sub SET_GRID_SIZE()
        Try
            Dim iCount As Integer = m_DT.Rows.Count
            ' Height is 50 pixels per row plus 50 and matches the row height set below; for
            ' example, 4 options give a height of 250 and the width is unchanged.
            Me.Size = New Size(Width, 50 * iCount + 50)

            With grdItems.DisplayLayout.Override
                .MinRowHeight = 50
                .DefaultRowHeight = 50
            End With
            grdItems.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Automatic
            grdItems.DisplayLayout.Override.CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle
            grdItems.DisplayLayout.Bands(0).ColHeadersVisible = False


        Catch ex As Exception

        End Try

    End Sub


    Private Sub grdItems_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "NAZIV" Then
                StartActiveRowOption()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub StartActiveRowOption()
        Try
            ' Both results come from the grid's active row, so the click and Enter handlers act on
            ' whichever row is active.
            m_OptionChosed = GetValue(grdItems.ActiveRow, "ID")
            m_Option_Predlozak_ID = GetValue(grdItems.ActiveRow, "PREDLOZAK_ID")

            ' With bCloseOnChose False the form stays open, and the values above are only stored
            ' for later reading.
            If m_bCloseOnChose Then
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            grdItems.DisplayLayout.Override.TipStyleCell = Infragistics.Win.UltraWinGrid.TipStyle.Hide
            grdItems.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.Default
            GridSettingsColumns(grdItems, "NAZIV", "", 200, 0, Infragistics.Win.HAlign.Center, Nothing, True, True, 0, False, False, False, False)
            With Me.grdItems.DisplayLayout.Bands(0)
                .Columns("NAZIV").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.False
                .Columns("NAZIV").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                .Columns("NAZIV").CellAppearance.ForeColor = Color.Black
                .Columns("NAZIV").CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle
                .Columns("NAZIV").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
                .Columns("NAZIV").CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.FormattedText
                .Columns("NAZIV").AutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.Default
                .Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                .Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns


            End With

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Fills the global G_PREDLOSCI cache first if it is Nothing, then adds every template whose
    ''' PRE_TYPE matches iType.
    ''' </summary>
    Public Sub LoadPredlosci_DB(ByVal iType As Integer)
        Try

            If G_PREDLOSCI Is Nothing Then
                GetAllPredlosci()
            End If


            For i As Integer = 0 To G_PREDLOSCI.Rows.Count - 1

                If GetValue(G_PREDLOSCI.Rows(i), "PRE_TYPE") = iType Then
                    ' The option ID is PRE_ID plus 1000 while PREDLOZAK_ID keeps the raw PRE_ID;
                    ' for example, PRE_ID 7 gives ID 1007 and PREDLOZAK_ID 7.
                    ADD_OPTION(1000 + GetValue(G_PREDLOSCI.Rows(i), "PRE_ID"), GetValue(G_PREDLOSCI.Rows(i), "PRE_NAZIV"), GetValue(G_PREDLOSCI.Rows(i), "PRE_ID"))
                End If
            Next

        Catch ex As Exception

        End Try


    End Sub

    Private m_bCloseOnChose As Boolean
    Public Sub New(Optional ByVal bCloseOnChose As Boolean = True)

        ' This call is required by the designer.
        InitializeComponent()
        ' InitializeComponent must run first so that grdItems exists before it is bound to the new
        ' table.
        m_bCloseOnChose = bCloseOnChose
        ' Add any initialization after the InitializeComponent() call.
        Create_DataSource()

        Me.grdItems.DataSource = m_DT


    End Sub

    Public Sub SetFormPosition()
        Try
            Dim iMAXwidth As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
            Dim iMAXheight As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height


            ' When the bottom edge passes the working area, the form is centred vertically, or set
            ' to Y 0 if it is taller. For example, with an area of 1000, a height of 600 and Y
            ' 700, Y becomes 200. With a height of 1200 the centre offset is -100, so Y becomes 0.
            If Me.Location.Y + Me.Size.Height > iMAXheight Then
                If ((iMAXheight - Me.Size.Height) / 2) < 0 Then
                    Me.Location = New Point(Me.Location.X, 0)
                Else
                    Me.Location = New Point(Me.Location.X, ((iMAXheight - Me.Size.Height) / 2))
                End If
            End If
            ' After the move, a form taller than the working area is clipped to the area height.
            If Me.Height > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height Then
                Me.Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter chooses the active row the same way as clicking its NAZIV button.
    ''' </summary>
    Private Sub grdItems_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            StartActiveRowOption()
        End If
    End Sub
End Class

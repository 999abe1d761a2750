' Sets up a list window that shows one of many lists, picked by an integer list type, either as a
' chooser with Choose and Cancel buttons or as a plain browser with a Close button. The
' constructor stores its arguments in fields and sets up the buttons, the title or search panel,
' the grid's row selection and the administration panel. It then calls SetData, which either shows
' already loaded shared data through DisplayData or loads it through btnRefresh_Click. The Load
' event applies the shared colours and puts focus in the search box, and KeyDown sends keys to
' closing, adding, the grid or the search box.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DRATATO
Imports DRATATO.mod_Functions

Partial Public Class frm_ITEM_LIST
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False

    ''' <summary>
    ''' These public strings start as "" rather than Nothing, so comparing them with "" works before
    ''' any value is stored.
    ''' </summary>
    Public CHOSED_NAME As String = ""
    Public CHOSED_OPIS As String = ""
    Public CHOSED_CONTACT_NAME As String = ""

#Region "MDI"

    ''' <summary>
    ''' The order of checks decides which action a key gets. KeyCode ignores modifiers, so Ctrl+F5
    ''' matches the F5 test and adds an item instead of reaching ShowPrecaci. When ControlAceptText
    ''' returns True for the active control, the empty branch ends the handling, so arrows and
    ''' letters stay with that control.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                ' btnAdd_Click is called with Nothing for both sender and event args, so it must
                ' not depend on them.
                btnAdd_Click(Nothing, Nothing)
            ElseIf e.Control Then
                ' Any other key pressed with Ctrl held, for example Ctrl+S, is passed to
                ' ShowPrecaci with its event args.
                ShowPrecaci(e)
            ElseIf DRATATO.mod_Functions.ControlAceptText(Me.ActiveControl) Then

            ElseIf e.KeyCode = Keys.Down Then
                ' Focus moves only when the grid is not focused yet, and PerformAction then steps
                ' one cell down. So the first Down pressed outside the grid enters the grid and
                ' moves a row at once. When the grid already has focus, the key is left to the
                ' grid.
                If Not grdItems.Focused Then
                    grdItems.Focus()
                    grdItems.PerformAction(UltraGridAction.BelowCell)
                End If
            ElseIf e.KeyCode = Keys.Up Then
                If Not grdItems.Focused Then
                    grdItems.Focus()
                    grdItems.PerformAction(UltraGridAction.AboveCell)
                End If
            Else
                ' A letter, a digit without Shift or a number-pad digit typed anywhere else jumps
                ' into the search box: the A key gives "A", NumPad5 gives "5".
                If SearchKeyText(e) <> "" Then
                    ' Only the first character typed outside the box replaces its text. After that
                    ' the box has focus and later keys go in normally. Select(length, 0) puts the
                    ' caret after the character, so the next keystroke appends instead of
                    ' overwriting.
                    If Not txtFind.Focused Then
                        txtFind.Focus()
                        txtFind.Text = SearchKeyText(e)
                        txtFind.Select(txtFind.Text.Length, 0)
                    End If
                End If
            End If
        Catch dr As Exception
        End Try
    End Sub

#End Region

#Region "Init"

    ''' <summary>
    ''' Colours come from shared settings variables. Making txtFind the active control means typing
    ''' starts in the search box when the form opens.
    ''' </summary>
    Private Sub frm_ItemLista_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SET_GUI_TITLE_MAIN(lblTitle)
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_FormBackground
        panFind.BackColor = Var_Color_PanelBackground
        SplitContainer1.BackColor = Var_Color_FormBackground
        SplitContainer1.Panel1.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        SET_GUI_TEXTBOX(txtFind, True, False, False)
        Me.ActiveControl = txtFind
    End Sub

    ''' <summary>
    ''' Only the chooser flag and the list type are required. For example, New(True,
    ''' eLists.CONTACTS) gives a chooser with single-row selection, a collapsed administration panel
    ''' and width 550, loaded through btnRefresh_Click. InitializeComponent must run first because
    ''' every later line touches designer controls.
    ''' </summary>
    Sub New(ByVal IsChoseForm As Boolean,
            ByVal iListaTip As Integer,
            Optional ByVal bShowAdministration As Boolean = False,
            Optional ByVal iWidth As Integer = 550,
            Optional ByVal iListaOptions As Integer = 0,
            Optional ByVal iID As Integer = 0,
            Optional ByVal bMultiSelect As Boolean = False,
            Optional ByVal bCAN_ADMINISTRATE As Boolean = False,
            Optional ByVal dv As DataView = Nothing,
            Optional ByVal gID As Guid = Nothing,
            Optional ByVal sTitle As String = "",
            Optional ByVal bColumnFilter As Boolean = False,
            Optional ByVal sKapitalTitle As String = "",
            Optional ByVal bShowDescription As Boolean = False,
            Optional ByVal bMaximized As Boolean = False)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_IsChoseForm = IsChoseForm
        ' The fields must be set before SetData runs, because SetData branches on m_ListaTip.
        m_ListaTip = iListaTip
        m_ListaOptions = iListaOptions
        m_ID = iID
        m_ID_G = gID
        m_CAN_ADMINISTRATE = bCAN_ADMINISTRATE
        m_DV = dv
        M_bColumnFilter = bColumnFilter

        ' Without a title (the optional one is an empty string) the window keeps the designer's.
        If sTitle <> "" Then Me.Text = sTitle

        ' Chooser mode shows Cancel and Choose and hides Close; browser mode does the reverse, so
        ' exactly one way to dismiss the form is offered.
        If IsChoseForm = True Then
            btnCANCEL.Visible = True
            btnChose.Visible = True
            btnClose.Visible = False
        Else
            btnCANCEL.Visible = False
            btnChose.Visible = False
            btnClose.Visible = True
        End If

        lblTitle.Text = sKapitalTitle

        ' The caption label and the search panel exclude each other: a non-empty sKapitalTitle
        ' shows the label and hides the search panel.
        If sKapitalTitle = "" Then
            lblTitle.Visible = False
            panFind.Visible = True
        Else
            lblTitle.Visible = True
            panFind.Visible = False
        End If

        ' Extended lets the user select several rows with Ctrl or Shift; Single allows one row at
        ' a time.
        If bMultiSelect = True Then
            grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Extended
        Else
            grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Single
        End If

        ' The administration panel stays collapsed unless bShowAdministration is True.
        SplitContainer1.Panel2Collapsed = Not bShowAdministration

        ' Data loads after the selection mode is set and before the default-row lookup below,
        ' which needs the rows to be present.
        Call SetData()

        ' All three conditions must hold: a measurement-type list in chooser mode with a stored
        ' default ID above zero. GridRowSelect then selects the row whose MMT_ID column matches
        ' that ID.
        If m_ListaTip = eLists.FIN_MEASUREMENT_TYPES And G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID > 0 And m_IsChoseForm = True Then
            GridRowSelect(grdItems, G_Postavke_LOCAL.MEM_DEFAULT_MEASUREMENT_TYPE_ID, "MMT_ID")
        End If

        LoadStaticStrings()

        ' The width is applied after loading; if bMaximized is True, the maximized window state
        ' takes over from it.
        Me.Width = iWidth

        If bMaximized Then
            Me.WindowState = FormWindowState.Maximized
        End If

        ' The description checkbox appears only when bShowDescription is True.
        cbDetail.Visible = bShowDescription

    End Sub

#End Region

#Region "STATIC & DYNAMIC STRINGS"

    ''' <summary>
    ''' Each tooltip text comes from SetControlStatic, given a literal text and a key; the button
    ''' captions come from shared variables. An exception shows a message box, and the captions
    ''' after the failing line are then not set.
    ''' </summary>
    Sub LoadStaticStrings()
        Try
            'SAS TOOLTIPOVI
            ttInfo.SetToolTip(btnDelete, SetControlStatic("Brisanje označene stavke", "BASE_BTN_TT_DELETE"))
            ttInfo.SetToolTip(btnDetail, SetControlStatic("Detalji označene stavke", "BASE_BTN_TT_DETAIL"))
            ttInfo.SetToolTip(btnAdd, SetControlStatic("Dodaj novu stavku", "BASE_BTN_TT_ADD"))
            ttInfo.SetToolTip(btnRefresh, SetControlStatic("Osvježi listu", "BTN_BASE_TT_REFRESH_LIST"))
            ttInfo.SetToolTip(btnClear, SetControlStatic("Poništi pretragu", "BASE_BTN_TT_CANCEL_SEARCH"))
            'SAS BUTONI
            SetControlStaticText(cbDetail, "BASE_NAPOMENA")
            btnCANCEL.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnChose.Text = var_BASE_BTN_CHOSE
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Get Data"

    ''' <summary>
    ''' Chooses how to fill the grid from m_ListaTip. Most cached lists follow one pattern: if the
    ''' shared variable holds data, DisplayData shows it without going back to the database, and if
    ''' it is Nothing, btnRefresh_Click loads it. Several types always go through btnRefresh_Click.
    ''' A value that matches no branch does nothing, and the grid stays empty.
    ''' </summary>
    Public Sub SetData()
        Try
            ' This type has no cache check here and reloads each time the form opens.
            If m_ListaTip = eLists.FIN_PUTNI_NALOZI_STATUS Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_SKLADISTA_LOKACIJE Then
                ' For example, the second time a warehouse-location list opens in a session,
                ' G_SKLADISTA_LOKACIJE is already filled, so no reload happens.
                If G_SKLADISTA_LOKACIJE IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.FIN_RESOURCE_LOCATIONS Then
                If G_RESOURCE_LOCATIONS IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.FIN_RESOURCE_TYPES Then
                If G_RESOURCES_TYPES IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.MEM_MEMBERSHIP_TERMINALS Then
                If G_MEMBERSHIP_TERMINALS IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.FIN_PLANS Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_ZADUZENJA_TIPOVI Then
                If G_ZADUZENJA_TIPOVI IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.FIN_MEASUREMENT_TYPES Then
                If G_MJERENJA_VRSTE IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.ARTICLES Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_POMAGALA Then
                If G_POMAGALA IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.BILL_TYPES Then
                If G_BILL_TYPES IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.BILL_SPECIFICATIONS Then
                If G_BILL_SPECIFICATIONS IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf (m_ListaTip = eLists.SERVISI_RADNJE Or m_ListaTip = eLists.SERVISI_RADNJE_ELEMENTI) Then
                If G_SER_RADNJE IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.ARTICLE_GROUPS Then
                If G_ArticleGroupsMain IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.MEMBERSHIPS_ALL Then
                ' The search reads the membership settings (MULTI_UMBRELLA_COMPANIES): loaded first, as action 413 loads them.
                If G_POSTAVKE_MEMBERSHIP Is Nothing Then G_POSTAVKE_MEMBERSHIP = New MEM_Postavke_System
                ' The list reloads when it was never loaded or when b_MEMBERSHIPS_CHANGED is True,
                ' so changes to the data are not hidden by the cache.
                If G_MEMBERSHIPS_ALL Is Nothing Or b_MEMBERSHIPS_CHANGED = True Then
                    btnRefresh_Click(Nothing, Nothing)
                Else
                    DisplayData()
                End If
            ElseIf m_ListaTip = eLists.FIN_BILL_DESCRIPTIONS Then
                If G_BILL_DESCRIPTIONS IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.MEMBERSHIPS_GROUPS Then
                If G_BILL_DESCRIPTIONS IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.FIN_FISCAL_GROUPS Or m_ListaTip = eLists.FIN_ITEMS_FOR_SELL Then
                If G_BILL_DESCRIPTIONS IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.POS_TOUCH_GRUPE Then
                If G_TOUCH_GRUPE IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.TROSKOVI Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_MJESTO_TROSKA Then
                If G_MJESTA_TROSKA IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.TROSKOVI_SPECIFIKACIJE Then
                If G_PUTNE_ISPRAVE IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.TEHNOLOGIJA_GRUPE Then
                If G_TEHNOLOGIJA_GRUPE IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.TEHNOLOGIJA Then
                If G_TEHNOLOGIJE IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.MEMBERSHIPS Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.SERVISI_TIPOVI Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.OPREMA_TIPOVI Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.CONTACTS Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.SERVISI_PROTOKOLI Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.ANALITIC_SCHEMES Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.TASK_TYPES Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.TASK_STATUSES Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.ARTICLE_ATTRIBUTES_MAIN Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.ARTICLE_ATTRIBUTES_CHILD Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_DOC_TYPES Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = 25 Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = 26 Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_PRO_LISTS Then
                If G_PRO_LISTS IsNot Nothing Then
                    DisplayData()
                Else
                    btnRefresh_Click(Nothing, Nothing)
                End If
            ElseIf m_ListaTip = eLists.FIN_LINKED_DOCS Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.TASK_TEAMS Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_BILL_SALES Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_PURCHASE_GRUPE Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.FIN_REFERENCES_OBRADA Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.OPREMA_HISTORY_TEXT Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = 37 Then
                btnRefresh_Click(Nothing, Nothing)
            ElseIf m_ListaTip = eLists.MEMBERSHIP_CATEGORY_TYPES Then
                ' This type goes straight to DisplayData with no cache check and no reload.
                DisplayData()
            ElseIf m_ListaTip = eLists.ARTICLE_CATEGORY_TYPES Then
                btnRefresh_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            ' The error is shown but not rethrown, so the constructor goes on with the default-row
            ' step, the strings and the sizing.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class

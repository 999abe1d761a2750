' Part of the project form: it handles keys, applies the shared colors and label styles on load,
' reloads the project by its ID and lays the form out for viewing. Escape closes the form and
' other keys go to ShowPrecaci. RefreshData rebuilds the project object from m_Project and passes
' it to LoadData, so m_Project must be set first. SetFormPosition pulls the form back onto the
' primary screen when it runs past the right or bottom edge.
Imports DRATATO

Partial Public Class frm_PROJ_Project
    Inherits System.Windows.Forms.Form

    Private WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Escape closes the form; every other key is passed on to ShowPrecaci with the same event
    ''' arguments.
    ''' </summary>
    Private Sub frm_PROJ_Project_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Handles the form's own Load event; the static strings load before any colors or label styles
    ''' are applied.
    ''' </summary>
    Private Sub uctrlCampaign_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        LoadStaticStrings()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        pan6.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        lblTitle2.BackColor = Var_Color_TitleBackground
        lblTitle3.BackColor = Var_Color_TitleBackground
        lblTitle2.ForeColor = Var_Color_FontColor
        lblTitle3.ForeColor = Var_Color_FontColor

        Call SET_GUI_LABEL_LINK(lblCompany, False)
        Call SET_GUI_LABEL_LINK(lblContact, False)
        Call SET_GUI_LABEL_LINK(lblUpit, False)
        Call SET_GUI_LABEL_LINK(lblPonuda, False)
        Call SET_GUI_LABEL_LINK(lblUserAssign, False)
        Call SET_GUI_LABEL_VALUE(lblHitno, False)
        Call SET_GUI_LABEL_VALUE(lblStatus, False)
        Call SET_GUI_LABEL_VALUE(lblPonPrih, False)
        Call SET_GUI_LABEL_VALUE(lblDateStart, False)
        Call SET_GUI_LABEL_VALUE(lblDateStop, False)
        ' The grid gets the read-only background color but the edit-mode font.
        grdUsers.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdUsers.Font = Var_Font_Mode_Edit

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

    End Sub

#Region "Data Loading Region"
    ''' <summary>
    ''' Refreshes data from database.
    ''' </summary>
    Public Sub RefreshData()
        ' Any failure, including m_Project being Nothing, is shown as a message and not rethrown,
        ' so the form stays open with its old data.
        Try
            LoadData(New PROJ_Project(m_Project.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Setting read only mode on document so no data can be edited
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        ' Fills the primary working area minus 10 pixels and sits at (5,5), leaving 5 pixels on
        ' each side; a 1920x1040 working area gives a 1910x1030 form.
        SplitContainer1.Panel2Collapsed = False
        Me.Size = New Size(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - 10, System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - 10)
        Me.Location = New System.Drawing.Point(5, 5)
        CancelToolStripMenuItem.Enabled = False
        ' pan3 takes the width of panMain beside Pan4, less a 5 pixel gap; with panMain at 1200
        ' and Pan4 at 300, pan3 becomes 895 wide.
        pan3.Size = New Drawing.Size(panMain.Width - Pan4.Width - 5, panMain.Height)
        Pan4.Visible = True
        btnADD.Enabled = True
        btnDelete.Enabled = True
        btnDetail.Enabled = True
        btnEdit.Visible = True
        btnSave.Visible = False
        btnListUsers.Visible = False
        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListOffers.Visible = False
        btnListStatusi.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        ' These labels take txtName's width so they line up with the text boxes in the same
        ' column.
        lblUserAssign.Width = txtName.Width
        lblCompany.Width = txtName.Width
        lblContact.Width = txtName.Width
        lblStatus.Width = txtName.Width

        lblPonuda.Width = lblUpit.Width

        Call SET_GUI_TEXTBOX(txtDescription, False, False, True)
        Call SET_GUI_TEXTBOX(txtName, False, False, False)
        Call SET_GUI_TEXTBOX(txtAPOSTILLE, False, False, False)
        Call SET_GUI_TEXTBOX(txtNumCopy, False, False, False)

        ' The date pickers and the urgency check box are hidden and their labels shown in their
        ' place.
        dtEnd.Visible = False
        dtStart.Visible = False
        lblDateStart.Visible = True
        lblDateStop.Visible = True
        lblHitno.Visible = True
        cbHitno.Visible = False
        cbEmail.Enabled = False
        cbMail.Enabled = False
        cbPouzece.Enabled = False
        cbUred.Enabled = False
        cbKurir.Enabled = False
    End Sub

#End Region

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Public ISChanged As Boolean = False

    Public Sub SetFormPosition()

        Try


            Dim screenWidth As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
            Dim screenHeight As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

            ' Uses the full screen bounds, not the working area; a form 700 high at Y=600 on a
            ' 1080 screen ends at 1300, so it moves to Y=(1080-700)/2=190, or to Y=0 if it is
            ' taller than the screen.
            If Me.Location.Y + Me.Size.Height > screenHeight Then
                If CDbl(screenHeight - Me.Size.Height) / 2 < 0 Then
                    Me.Location = New Point(Me.Location.X, 0)
                Else
                    Me.Location = New Point(Me.Location.X, CInt(CDbl(screenHeight - Me.Size.Height) / 2))
                End If

            End If

            ' The horizontal check runs on its own after the vertical one and keeps the Y just
            ' chosen.
            If Me.Location.X + Me.Size.Width > screenWidth Then

                If CDbl(screenWidth - Me.Size.Width) / 2 < 0 Then
                    Me.Location = New Point(0, Me.Location.Y)
                Else
                    Me.Location = New Point(CInt(CDbl(screenWidth - Me.Size.Width) / 2), Me.Location.Y)
                End If

            End If


        Catch ex As Exception

        End Try

    End Sub

    Public m_FileCount As Integer = 0

End Class

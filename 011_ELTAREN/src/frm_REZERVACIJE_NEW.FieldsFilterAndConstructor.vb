' Builds and restores the filter for the reservation calendar form. It also holds the form's
' drawing colours, pens and layout fields. The constructor takes the caller's filter object and
' applies the rights of the logged-in user to it. It may replace the date range with that of a
' resource-user item, then calls LoadFilter to copy the filter into the checkboxes, panels and
' labels. SetFilter goes the other way: it reads the controls back into m_Filter, clears each
' criterion that is unchecked or unset, and builds the printable summary m_FilterIspis through
' SetIspisFilter. Holiday helpers switch fixed-date day appearances on and off.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.Printing
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language
Imports DRATATO.mod_DataTable
Imports DRATATO.mod_Global
Imports DRATATO.mod_Direktiva
Imports DRATATO.mod_Globals
Imports DRATATO.Mod_Main
Imports DRATATO.Ins_lang
Imports DRATATO.mod_Export

Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

    Private frmDB As New frm_BASE_DB_Get("")
    Private m_ReloadOwners As Boolean = False
    ''' <summary>
    ''' Starts True. While it stays True, checking cbKorisnik from code (as LoadFilter does during
    ''' construction) does not open the user picker dialog.
    ''' </summary>
    Private _LOAD_ACTIV As Boolean = True

    ''' <summary>
    ''' These colours are copied from the global theme values when the form is created. Color is a
    ''' value type, so later changes to the globals do not reach an open form.
    ''' </summary>
    Public v_col_BackColor As Color = DRATATO.mod_Global.Var_Color_FormBackground
    Public v_col_Header_BackColor As Color = DRATATO.mod_Global.Var_Color_FormBackground
    Public v_col_Header_BackColor2 As Color = DRATATO.mod_Global.Var_Color_FormBackground
    Public v_col_Header_ForeColor As Color = DRATATO.mod_Global.Var_Color_FontColor
    Public v_col_HeaderActive_BackColor As Color = DRATATO.mod_Global.Var_Color_FormBackground
    Public v_col_HeaderActive_BackColor2 As Color = DRATATO.mod_Global.Var_Color_FormBackground
    Public v_col_HeaderActive_ForeColor As Color = DRATATO.mod_Global.Var_Color_FontColor
    Public v_col_HeaderToday_BackColor As Color = DRATATO.mod_Global.Var_Color_FormBackground
    Public v_col_HeaderToday_BackColor2 As Color = DRATATO.mod_Global.Var_Color_FormBackground
    Public v_col_HeaderToday_ForeColor As Color = DRATATO.mod_Global.Var_Color_FontColor
    Public v_col_Day_BackColor As Color = Color.White
    Public v_col_Day_ForeColor As Color = Color.SteelBlue
    Public v_col_Day_BorderColor As Color = Color.Gainsboro
    Public v_col_DayNonWork_BackColor As Color = Color.Gainsboro
    Public v_col_DayNonWork_BorderColor As Color = Color.Silver
    Public v_col_DaySel_BackColor As Color = Color.LightGreen
    Public v_col_DaySel_BackColor2 As Color = Color.LightGreen
    Public v_col_DaySel_ForeColor As Color = Color.Black
    Public v_col_DayToday_BackColor As Color = DRATATO.mod_Global.Var_Color_FontColor
    Public v_col_DayToday_ForeColor As Color = Color.Black
    Public v_col_DayTrailing_BackColor As Color = Color.Gainsboro

    Private iFindPosition As Integer = 0

    Private _LEFT_MARGIN_DRIVER_POS As Integer = 0
    Public RoomStringWidth As Integer = 50
    Private Color_Header_NonWork_BackColor1 As Color = Color.LightSteelBlue
    Private Color_Header_NonWork_BackColor2 As Color = Color.SteelBlue
    Private Color_Header_BackColor1 As Color = Color.Gainsboro
    Private Color_Header_BackColor2 As Color = Color.Gray
    ''' <summary>
    ''' Brushes.Maroon and Pens.Black are shared stock objects owned by the framework, so they must
    ''' not be disposed through these fields.
    ''' </summary>
    Private Color_Header_brush As Brush = Brushes.Maroon
    Private Color_Header_Pen As Pen = Pens.Black
    Private Color_Rooms_Brush As Brush = Brushes.Black
    Private Color_Day_NonWork_BackColor1 As Color = Color.White
    Private Color_Day_NonWork_BackColor2 As Color = Color.LightSteelBlue
    Private Color_Day_NonWork_Pen As Pen = Pens.LightSteelBlue
    Private Color_Day_BackColor1 As Color = Color.White
    Private Color_Day_BackColor2 As Color = Color.White
    Private Color_Day_Pen As Pen = Pens.Gainsboro
    Private Color_Appointment_Index1_Bc1 As Color = Color.Red
    Private Color_Appointment_Index1_Bc2 As Color = Color.Maroon
    Private Color_Appointment_Index2_Bc1 As Color = Color.SteelBlue
    Private Color_Appointment_Index2_Bc2 As Color = Color.DimGray
    Private Color_Appointment_Index3_Bc1 As Color = Color.DarkKhaki
    Private Color_Appointment_Index3_Bc2 As Color = Color.DarkGoldenrod
    Private Color_Appointment_Brush As Brush = Brushes.White
    Private Color_Appointment_Pen As Pen = Pens.Black
    Private Cur_Position_Y As Integer = 0
    Private ImageAlignIndex As Integer = 1
    Private v_Rect_FullLine As New RectangleF
    Private v_Rect_Right As New RectangleF
    Private v_Rect_Left As New RectangleF
    Private v_Rect_3Col_1 As New RectangleF
    Private v_Rect_3Col_2 As New RectangleF
    Private v_Rect_3Col_3 As New RectangleF
    Private v_Rect_Image As New RectangleF

    ''' <summary>
    ''' Each StringFormat starts with default settings; nothing here sets the alignment its name
    ''' implies.
    ''' </summary>
    Private strFormat_CENTERED As New StringFormat
    Private strFormat_LEFT As New StringFormat
    Private strFormat_RIGHT As New StringFormat


    ''' <summary>
    ''' Rebuilds m_FilterIspis from empty and appends one summary line for each criterion that stays
    ''' active. The date range is read only when panDate is visible. Both pickers go through
    ''' DateToMinHour and DateToMaxHour before they are stored.
    ''' </summary>
    Public Sub SetFilter()
        Try
            m_FilterIspis = ""
            If panDate.Visible Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)

                SetIspisFilter("Razdoblje od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            End If
            ' A criterion is kept only when its checkbox is checked and an ID is set. Otherwise
            ' its ID, name and label are all cleared, so unchecking a box discards a value chosen
            ' earlier.
            If cbPoslJed.Checked And m_Filter.CompanyID_Proizvodjac > 0 Then
                SetIspisFilter("Poslovna jedinica: " & m_Filter.CompanyName_Proizvodjac)
            Else
                m_Filter.CompanyID_Proizvodjac = 0
                m_Filter.CompanyName_Proizvodjac = ""
                lblPoslJed.Text = ""
            End If
            If cbTipResursa.Checked And m_Filter.TIP_ID > 0 Then
                SetIspisFilter("Tip resursa: " & m_Filter.TIP)
            Else
                m_Filter.TIP_ID = 0
                m_Filter.TIP = ""
                lblTipResursa.Text = ""
            End If

            ' In a single-line If, every colon-separated statement after Else belongs to the Else
            ' branch. For example, checked with KorisnikID 0 clears the ID, the name and the label
            ' together.
            If cbKorisnik.Checked And m_Filter.KorisnikID <> 0 Then SetIspisFilter("Odgovorni korisnik: " & m_Filter.Korisnik) Else m_Filter.KorisnikID = 0 : m_Filter.Korisnik = "" : lblKorisnik.Text = ""

            ' An unset contact is recognised by comparison with Nothing and is reset to Nothing.
            If cbContact.Checked And m_Filter.ContactID <> Nothing Then
                SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Nothing
                m_Filter.ContactName = ""
                lblContact.Text = ""
            End If

            ' The summary text for both groups comes from the label captions, and both use the
            ' same "Korisnik je u grupi" prefix.
            If cbGroup1.Checked And m_Filter.GROUP_ID <> 0 Then SetIspisFilter("Korisnik je u grupi: " & lblGrup1.Text) Else m_Filter.GROUP_ID = 0 : lblGrup1.Text = ""
            If cbGroup2.Checked And m_Filter.GROUP_ID_NO <> 0 Then SetIspisFilter("Korisnik je u grupi: " & lblGrup2.Text) Else m_Filter.GROUP_ID_NO = 0 : lblGrup2.Text = ""
            ' The capacity option only takes effect when panGrupa is visible, which the
            ' constructor allows only for object type 1.
            If cbCapacityFiled.Checked And panGrupa.Visible Then
                m_Filter.CHOSED_OPTION = 1
                SetIspisFilter(cbCapacityFiled.Text)
                ' The local setting is saved only when it differs from the checkbox, which avoids
                ' a write on every call.
                If G_Postavke_LOCAL.KAL_CAPACITY_OPTION <> cbCapacityFiled.Checked Then
                    G_Postavke_LOCAL.KAL_CAPACITY_OPTION = cbCapacityFiled.Checked
                    G_Postavke_LOCAL.Save()
                End If
            Else
                m_Filter.CHOSED_OPTION = 0
                ' This branch also saves the checkbox state, so a checked box with panGrupa hidden
                ' is stored as True even though CHOSED_OPTION becomes 0.
                If G_Postavke_LOCAL.KAL_CAPACITY_OPTION <> cbCapacityFiled.Checked Then
                    G_Postavke_LOCAL.KAL_CAPACITY_OPTION = cbCapacityFiled.Checked
                    G_Postavke_LOCAL.Save()
                End If
            End If
        Catch ex As Exception
            ' The error is only shown, not rethrown, so fields written before the failure stay
            ' changed in m_Filter.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Joins summary lines with CR LF. A separator is added only when the existing text is not
    ''' blank after trimming. For example, "" then "A" gives "A"; adding "B" then gives "A" CR LF
    ''' "B".
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim() <> "" Then m_FilterIspis += Chr(13) + Chr(10)
            m_FilterIspis += sMessage
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the user panel with the checkbox. The picker opens only after loading ends, and only
    ''' when the box becomes checked.
    ''' </summary>
    Private Sub cbKorisnik_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKorisnik.CheckedChanged
        panKorisnik.Visible = cbKorisnik.Checked
        If Not _LOAD_ACTIV Then If cbKorisnik.Checked Then btnListUsers_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The dialog is disposed by Using. Only an OK result copies the chosen user's name and ID;
    ''' Cancel leaves the earlier choice in place.
    ''' </summary>
    Private Sub btnListUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Try
            Using frmOznake As New DRATATO.frm_BASE_UserList_1(True, True, False)
            If frmOznake.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Filter.Korisnik = frmOznake.CHOSED_USER
                lblKorisnik.Text = frmOznake.CHOSED_USER
                m_Filter.KorisnikID = frmOznake.CHOSED_USER_ID
            End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reverses SetFilter for resource type, responsible user and date range only. Company, contact
    ''' and group selections are not pushed back to the controls here.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.TIP_ID > 0 Then
                cbTipResursa.Checked = True
                panTip.Visible = True
                lblTipResursa.Text = m_Filter.TIP
            Else
                cbTipResursa.Checked = False
                panTip.Visible = False
            End If
            If m_Filter.KorisnikID > 0 Then
                cbKorisnik.Checked = True
                panKorisnik.Visible = True
                lblKorisnik.Text = m_Filter.Korisnik
                ' Selecting a user for display also turns on LOAD_REMINDERS in the filter.
                m_Filter.LOAD_REMINDERS = True
            Else
                cbKorisnik.Checked = False
                panKorisnik.Visible = False
            End If
            ' A DateFrom of DateTime.MinValue means "no date range" and hides the panel. DateTo is
            ' copied without its own check.
            If Not m_Filter.DateFrom.Equals(DateTime.MinValue) Then
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                panDate.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters here. InitializeComponent must run before any control is touched. The
    ''' filter must be adjusted before LoadFilter copies it into the controls.
    ''' </summary>
    Public Sub New(ByVal iRER_OBJECT_TYPE As Integer, ByVal IsChoseForm As Boolean, ByVal eViewStyle As Integer, ByVal bShowAdministration As Boolean, ByVal oFilter As DRATATO.BASE_FILTER, Optional ByVal bGroupResources As Boolean = True, Optional ByVal iGroupType As Integer = -1, Optional ByVal bHideFilter As Boolean = False, Optional ByVal sTITLE As String = "REZERVACIJE")
        MyBase.New()

        Try
            InitializeComponent()

            m_Filter = oFilter
            lblTitle.Text = sTITLE

            ' A user who cannot view all reservations is fixed to their own ID and name. AutoCheck
            ' False stops the checkbox from being toggled by clicking, and the picker button is
            ' hidden. LoadFilter then checks the box, because the ID is above zero.
            If DRATATO.mod_Global.G_Korisnik_Logged.USR_REZ_CAN_VIEW_ALL Then
                cbKorisnik.AutoCheck = True
                btnListUsers.Visible = True
            Else
                m_Filter.KorisnikID = DRATATO.mod_Global.G_Korisnik_Logged.ID
                m_Filter.Korisnik = DRATATO.mod_Global.G_Korisnik_Logged.FIRST_NAME + " " + DRATATO.mod_Global.G_Korisnik_Logged.LAST_NAME
                cbKorisnik.AutoCheck = False
                btnListUsers.Visible = False
            End If

            ' A linked resource-user item overrides the filter's dates with its own start and
            ' stop. The item is loaded by ID only when none is held yet.
            If m_Filter.REZERVATION_RESOURCE_USER_ID > 0 Then
                If m_REZERVATION_RESOURCE_USER Is Nothing Then
                    m_REZERVATION_RESOURCE_USER = New DRATATO.RS_Item(m_Filter.REZERVATION_RESOURCE_USER_ID)
                End If
                m_Filter.DateFrom = m_REZERVATION_RESOURCE_USER.DATE_START
                m_Filter.DateTo = m_REZERVATION_RESOURCE_USER.DATE_STOP
            Else
            End If

            LoadFilter()

            SplitContainer1.Panel2Collapsed = Not bShowAdministration
            SplitContainer2.Panel1Collapsed = bHideFilter
            m_RER_OBJECT_TYPE = iRER_OBJECT_TYPE
            ' Object type 1 enables the group and capacity panel, disables the contact filter, and
            ' restores the saved capacity choice.
            If m_RER_OBJECT_TYPE = 1 Then
                panGrupa.Visible = True
                cbContact.Enabled = False
                cbCapacityFiled.Checked = G_Postavke_LOCAL.KAL_CAPACITY_OPTION
            Else
                panGrupa.Visible = False
                cbContact.Enabled = True
            End If
            m_IsChoseForm = IsChoseForm

            btnPrintPreview.Visible = Not m_IsChoseForm

            If m_IsChoseForm Then
                btnCANCEL.Visible = True
                btnChose.Visible = True
                btnClose.Visible = False
            Else
                btnCANCEL.Visible = False
                btnChose.Visible = False
                btnClose.Visible = True
            End If

            ' Resources are loaded once into the global G_RESOURCES and reused by later instances
            ' of the form.
            If G_RESOURCES Is Nothing Then LoadResources()
            Create_OWNER_DataTable()
            SetBindingsOwner()
            ViewStyle = CType(eViewStyle, ViewStyleEnum)

            ' Passing True means "use the saved preference". Passing False always turns grouping
            ' off.
            If bGroupResources = True Then bGroupResources = G_Postavke_LOCAL.REZ_GROUP_RESOURCE

            If bGroupResources Then
                ' Integer codes are cast to the calendar enums: 1 and 2 select the grouped styles,
                ' 0 the ungrouped ones.
                UltraWeekView1.OwnerDisplayStyle = CType(1, OwnerDisplayStyle)
                UltraDayView1.GroupingStyle = CType(2, DayViewGroupingStyle)
            Else
                UltraWeekView1.OwnerDisplayStyle = CType(0, OwnerDisplayStyle)
                UltraDayView1.GroupingStyle = CType(0, DayViewGroupingStyle)
            End If

            m_GroupIndex = iGroupType
            ' An iGroupType of -1 means "use the stored REZ_INDEX_GROUP".
            If m_GroupIndex = -1 Then
                m_GroupIndex = G_Postavke_LOCAL.REZ_INDEX_GROUP
            End If
        Catch ex As Exception
            ' An exception here is only reported, so the form still opens with the setup done so
            ' far.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblKorisnik_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' A detail view opens only when a user is actually selected.
            If m_Filter.KorisnikID <> 0 Then ShowUserDetail(m_Filter.KorisnikID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter runs the find button's handler directly, with Nothing for sender and event arguments.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Assigns named appearances to fixed month/day pairs, which repeat every year. Each name is
    ''' looked up in UltraCalendarLook1.Appearances, so that collection must contain the name.
    ''' </summary>
    Private Sub ShowHolidays()

        With Me.UltraCalendarLook1

            .DaysOfYearLook(1, 1).Appearance =
            .Appearances("New Year's Day")

            .DaysOfYearLook(2, 14).Appearance =
            .Appearances("St. Valentine's Day")

            .DaysOfYearLook(3, 17).Appearance =
            .Appearances("St. Patrick's Day")

            .DaysOfYearLook(7, 4).Appearance =
            .Appearances("Independence Day")

            .DaysOfYearLook(10, 31).Appearance =
            .Appearances("Halloween")

            .DaysOfYearLook(12, 25).Appearance =
            .Appearances("Christmas")

            .DaysOfYearLook(12, 31).Appearance =
            .Appearances("New Year's Eve")

        End With
    End Sub

    ''' <summary>
    ''' Resetting the days-of-year looks removes the appearances that ShowHolidays assigned.
    ''' </summary>
    Private Sub HideHolidays()

        With Me.UltraCalendarLook1

            .ResetDaysOfYearLook()

        End With
    End Sub

End Class

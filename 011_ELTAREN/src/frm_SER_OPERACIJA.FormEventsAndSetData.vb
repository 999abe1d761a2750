' Keeps one service operation on screen and writes the edited values back into m_OPERACIJA. The
' constructor stores an optional order, and the Load handler styles the panels and labels.
' Keyboard shortcuts go to the button handlers, and m_mode decides which ones are active: in mode
' 2, F6 edit works while add and save are blocked, and closing asks no question. Cost totals are
' recalculated whenever a rate or planned-hours editor changes. SetData copies every editor value
' into m_OPERACIJA.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.CULTURE

Partial Public Class frm_SER_OPERACIJA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing Nothing leaves M_NALOG empty, so IS_SERVISNI_NALOG later returns False.
    ''' </summary>
    Public Sub New(Optional ByVal oNalog As SER_Nalog = Nothing)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        M_NALOG = oNalog
    End Sub
    ''' <summary>
    ''' Returns True only when a service order object was supplied. Any exception falls through to
    ''' False.
    ''' </summary>
    Public Function IS_SERVISNI_NALOG() As Boolean
        Try
            If Not (M_NALOG Is Nothing) Then Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Same test as IS_SERVISNI_NALOG, applied to M_REZERVACIJA.
    ''' </summary>
    Public Function IS_REZERVACIJA() As Boolean
        Try
            If Not (M_REZERVACIJA Is Nothing) Then Return True
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Any error during styling is swallowed silently, so the form still opens.
    ''' </summary>
    Private Sub frm_RM_ZPC_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'GUI
            LoadStaticStrings()
            pan1.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
            pan2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
            SplitContainer1.Panel2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
            Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground
            Me.pbOperacijaDrow.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_TITLE_SMALL(lblTitle2)
            SET_GUI_TITLE_SMALL(lblTitle4)
            SET_GUI_LABEL_LINK(lblTehnology, False)
            SET_GUI_LABEL_VALUE(lblHitno, False)
            SET_GUI_LABEL_VALUE(lblStatus, False)
            SET_GUI_LABEL_LINK(lblNalog, False)
            SET_GUI_LABEL_LINK(lblParentOperacija, False)
            SET_GUI_LABEL_VALUE(lblUserAssigned, False)
            SET_GUI_LABEL_VALUE(lblPlanedStroj, False)
            ' Restricted users never see the planning panel.
            panPlan.Visible = Not G_Postavke_LOCAL.IS_RESTRECTED_USER
        Catch ex As Exception

        End Try
    End Sub
    Dim m_FileCount As Int32 = 0
    Dim m_FileCountArtical As Int32 = 0
    ''' <summary>
    ''' When True, FormClosing skips the unsaved-changes question.
    ''' </summary>
    Dim FormClose_OK As Boolean = False
    Public ISChanged As Boolean = False


    Public Sub LoadStaticStrings()

        Try
            '/* ALL FORMS START WITH THIS LINES */
            'Static Strings
            ttInfo.SetToolTip(btnListUsers, "Lista artikala")
            ttInfo.SetToolTip(btnListTehnologies, "Lista korisnika")
            ttInfo.SetToolTip(btnEdit, "Izmjena stavke (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje stavke (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje stavke (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
            ttInfo.SetToolTip(btnAddMaterijal, "Dodavanje stavke (F5 ili Insert)")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub frm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Mora postojati mogucnost zatvaranja prozora bez snimanja izmjena i uz snimanje izmjena !! Pitanje treba postojati
        If (m_mode <> 2 And FormClose_OK = False) Then
            ' The question is asked only outside mode 2 and when FormClose_OK is False. Anything
            ' but OK sets e.Cancel, which keeps the form open.
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub


    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            ' Closing this way still runs FormClosing, so the exit question applies here too.
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
            ' F5/Insert and F9 are ignored in mode 2, while F6 works only in mode 2. Handlers get
            ' Nothing for sender and e.
            If m_mode = 2 Then
                Exit Sub
            End If
            btnAddMaterijal_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then
                Exit Sub
            End If
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            If m_mode = 2 Then
                Exit Sub
            End If
            btnSave_Click(Nothing, Nothing)
        Else
            ' All other keys are passed to ShowPrecaci.
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Fields are assigned in order. If one throws, the later fields keep their old values and only
    ''' a message box is shown.
    ''' </summary>
    Public Sub SetData()
        Try
            m_OPERACIJA.HOURS_STROJ = nePlanedHours_Stroj.Value
            m_OPERACIJA.HOURS_RADNIK = nePlanedHours_Radnici.Value
            m_OPERACIJA.SAT_VPC_RADNIK = neSatVPC_Radnik.Value
            m_OPERACIJA.SAT_NC_RADNIK = neSAT_NC_RADNIK.Value
            m_OPERACIJA.SAT_VPC_STROJ = neSatVPC_Stroj.Value
            m_OPERACIJA.SAT_NABAVA_STROJ = neSatNABAVA_Stroj.Value
            m_OPERACIJA.DATE_FINISHED = Check_DBNULL(dtDateFinished.Value)
            m_OPERACIJA.DATE_PLAN_FINISHED = Check_DBNULL(dtDatePlanedEnd.Value)
            m_OPERACIJA.DATE_PLAN_START = Check_DBNULL(dtDatePlanedStart.Value)
            m_OPERACIJA.USERS_COUNT = nePlanedUsers.Value
            m_OPERACIJA.OPIS = txtOpis.Text
            m_OPERACIJA.HITNO = cbHITNO.Checked
            m_OPERACIJA.COUNT = neCount.Value

            ' The picture is stored as a byte array through ImageToBytes.
            m_OPERACIJA.SNO_IMAGE_BYTE_ARR = ImageToBytes(pbOperacijaDrow.Image)

            ' The operation receives the form's m_dtDataSource table object itself.
            m_OPERACIJA.dtImput = m_dtDataSource
        Catch ex As Exception
            MessageBox.Show(ex.Message,  "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all six rate and hours editors, so both totals stay in step with any
    ''' single change.
    ''' </summary>
    Private Sub PromjeneVrijednostiNumericEditora(ByVal sender As Object, ByVal e As System.EventArgs) Handles neSatVPC_Stroj.ValueChanged,
                                                                                                              neSatNABAVA_Stroj.ValueChanged, nePlanedHours_Radnici.ValueChanged, nePlanedHours_Stroj.ValueChanged, neSAT_NC_RADNIK.ValueChanged, neSatVPC_Radnik.ValueChanged
        Try
            ' Cost total is worker cost rate times worker hours plus machine purchase rate times
            ' machine hours. For example, 10 × 3 + 20 × 2 = 70. The VPC total on the next line
            ' uses the VPC rates in the same way.
            nePlanedNC_TOTAL.Value = (neSAT_NC_RADNIK.Value * nePlanedHours_Radnici.Value) + (neSatNABAVA_Stroj.Value * nePlanedHours_Stroj.Value)
            nePlanedVPC_TOTAL.Value = (neSatVPC_Radnik.Value * nePlanedHours_Radnici.Value) + (neSatVPC_Stroj.Value * nePlanedHours_Stroj.Value)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class

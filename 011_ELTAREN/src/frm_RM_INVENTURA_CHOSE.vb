' A dialog that collects the options for an inventory count: a required warehouse, an optional
' article group and parent group, an article-activity choice and four yes/no flags. The
' constructor stores the caller's BASE_FILTER before Load runs, and Load calls LoadFilter to show
' the warehouse already in it. The picker buttons write their choices straight into m_Filter. On
' accept, the code checks for a warehouse, then SetFilter zeroes every criterion whose box is
' unticked and builds the printable summary. The checkbox flags are then copied into the public
' fields and DialogResult is set to OK, which the caller reads after ShowDialog.
Imports DRATATO

Public Class frm_RM_INVENTURA_CHOSE
    ''' <summary>
    ''' The warehouse ID shown in lblSkladiste. LoadFilter sets it from m_Filter, and the warehouse
    ''' list sets it from the chosen row.
    ''' </summary>
    Public CHOSED_ID As Integer
    Private bIsDecimal As Boolean
    Public m_Filter As BASE_FILTER
    ''' <summary>
    ''' A summary with one criterion per line, built by SetIspisFilter. SetFilter rebuilds it from
    ''' empty on each accept.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' This and the next three public flags are read by the caller after an OK result.
    ''' </summary>
    Public m_STATE_ZERO_NO_LOAD As Boolean
    Public m_SET_ZATECENO_AS_STVARNO_STANJE As Boolean
    Public m_ARTICALS_NO_LOAD As Boolean
    Public m_ARTICALS_WITH_NO_MOVEMENT As Boolean
    '
    Private Sub frm_DateTimeSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any exception here is swallowed, so the form opens with its designer colours and
        ' settings. LoadFilter catches and reports its own errors.
        Try
            Me.pan1.BackColor = Var_Color_PanelBackground
            Me.pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            '
            Call SET_GUI_LABEL_VALUE(Me.lblOpisZahtjeva, True)
            Call SET_GUI_LABEL_VALUE(Me.lblSkladiste, True)
            Call SET_GUI_LABEL_VALUE(Me.lblGrupa, False)
            Call SET_GUI_LABEL_VALUE(Me.lblNadGrupa, False)
            Call SET_GUI_COMBO(Me.cmbActivity, True, False)
            '
            Call LoadFilter()
            ' The index, not the text, goes into m_Filter.ACTIVITY, so this picks the second item
            ' ("Aktivni") by default; reordering the combo items changes what each stored value
            ' means.
            Me.cmbActivity.SelectedIndex = 1
            '
        Catch ex As Exception
            '
        End Try
    End Sub
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes before ShowPrecaci, so shortcut handling never sees it.
            Me.Close()
            Exit Sub
        End If
        '
        Call ShowPrecaci(e)
        '
    End Sub
    Public Sub LoadFilter()
        ' If reading m_Filter throws, the message is shown and both CHOSED_ID and the label keep
        ' their old values.
        Try
            '
            CHOSED_ID = m_Filter.SKLADISTE_ID
            Me.lblSkladiste.Text = m_Filter.SKLADISTE
            '
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub New(ByVal sTitle As String, ByVal oFilter As BASE_FILTER)
        '
        ' This call is required by the designer.
        InitializeComponent()
        '
        m_Filter = oFilter
        '
        Try
            Me.lblOpisZahtjeva.Text = sTitle
        Catch ex As Exception
            '
        End Try
        '
    End Sub
    ''' <summary>
    ''' A criterion counts only when its checkbox is ticked and its ID is positive. For example, if
    ''' GROUP_ID is 7 but cbGroup is unticked, the ID becomes 0 and no "Grupa artikala" line is
    ''' written.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' Reset so that pressing accept again does not append the same lines twice.
            m_FilterIspis = ""
            '
            If m_Filter.SKLADISTE_ID > 0 Then
                Call SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
            Else
                m_Filter.SKLADISTE_ID = 0
                m_Filter.SKLADISTE = ""
                Me.lblSkladiste.Text = ""
            End If
            '
            If Me.cbGroup.Checked And m_Filter.GROUP_ID > 0 Then
                Call SetIspisFilter("Grupa artikala: " & Me.lblGrupa.Text)
            Else
                m_Filter.GROUP_ID = 0
                Me.lblGrupa.Text = ""
            End If
            If Me.cbGroupMain.Checked And m_Filter.GROUP_MAIN_ID > 0 Then
                Call SetIspisFilter("Nad grupa artikala: " & Me.lblNadGrupa.Text)
            Else
                m_Filter.GROUP_MAIN_ID = 0
                Me.lblNadGrupa.Text = ""
            End If
            ' Example: with the box ticked and the third item selected, ACTIVITY becomes 2 and
            ' "Aktivnost artikla: " plus that item's text is appended.
            If Me.cbArticalActivity.Checked Then
                Call SetIspisFilter("Aktivnost artikla: " & Me.cmbActivity.Text)
                ' An unchecked activity box stores 0, the same value as the first item ("Svi").
                m_Filter.ACTIVITY = Me.cmbActivity.SelectedIndex
            Else
                m_Filter.ACTIVITY = 0
            End If
            '
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            '
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & vbNewLine
            End If
            m_FilterIspis = m_FilterIspis & sMessage
            '
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub ClearAllTextBoxes()
        '
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the modal form. Any picks the list buttons already wrote
        ' into m_Filter remain there.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnChose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChose.Click
        ' DialogResult is set last, so an exception anywhere above is swallowed and the dialog
        ' stays open without a message. SetFilter reports its own errors.
        Try
            ' Only 0 is rejected here; a negative ID passes and is reset to 0 by SetFilter.
            ' DialogResult stays unset, so the dialog remains open.
            If m_Filter.SKLADISTE_ID = 0 Then
                MessageBox.Show("Odaberite skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnListaSkladista.Focus()
                Exit Sub
            End If
            '
            Call SetFilter()
            ' These flags are copied only on accept; after Cancel they keep their earlier values.
            m_STATE_ZERO_NO_LOAD = Me.cb_STATE_ZERO.Checked
            m_SET_ZATECENO_AS_STVARNO_STANJE = Me.cbAutoSet.Checked
            m_ARTICALS_NO_LOAD = Me.cbNoArticals.Checked
            '
            m_ARTICALS_WITH_NO_MOVEMENT = Me.cbARTICALS_WITH_NO_MOVEMENT.Checked
            '
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            '
        End Try
    End Sub
    Private Sub neImput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter works as the accept button. Passing Nothing is harmless because btnChose_Click
        ' never reads sender or e.
        If e.KeyCode = Keys.Enter Then
            Call btnChose_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub btnListaSkladista_IZLAZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaSkladista.Click
        Try
            '
            Dim oFrmList As New frm_RM_SkladisteLista(True, 3)
            ' Cancelling the list, or having no active row, keeps the warehouse chosen before.
            If oFrmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' CHOSED_ID is assigned before the name is read. If the CStr conversion throws,
                ' CHOSED_ID has already changed while m_Filter has not.
                If oFrmList.grdItems.ActiveRow IsNot Nothing Then
                    CHOSED_ID = CInt(GetValue(oFrmList.grdItems.ActiveRow, "SKL_ID"))
                    Me.lblSkladiste.Text = CStr(GetValue(oFrmList.grdItems.ActiveRow, "SKL_NAME"))
                    ' CHOSED_ID and m_Filter.SKLADISTE_ID are kept equal here and in LoadFilter.
                    m_Filter.SKLADISTE_ID = CHOSED_ID
                    m_Filter.SKLADISTE = Me.lblSkladiste.Text
                End If
            End If
            ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
            ' disposed here explicitly.
            oFrmList.Dispose()
            '
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub cbGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGroup.CheckedChanged
        ' Hiding the panel does not clear GROUP_ID; SetFilter does that on accept.
        Me.panArtGroup.Visible = Me.cbGroup.Checked
    End Sub
    Private Sub cbGroupMain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGroupMain.CheckedChanged
        Me.panArtGroupMain.Visible = Me.cbGroupMain.Checked
    End Sub
    Private Sub btnListGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListGroups.Click
        Try
            '
            Dim oFrmList As New frm_FIN_ArtikalGrupaLista(True)
            If oFrmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oFrmList.grdItems.ActiveRow IsNot Nothing Then
                    ' GROUP_ID and GROUP are only set here. SetFilter may zero GROUP_ID afterwards
                    ' if cbGroup is unticked.
                    Me.lblGrupa.Text = oFrmList.CHOSED_NAME
                    m_Filter.GROUP_ID = oFrmList.CHOSED_ID
                    m_Filter.GROUP = oFrmList.CHOSED_NAME
                End If
            End If
            oFrmList.Dispose()
            '
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListNadGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNadGroups.Click
        Try
            '
            Dim oFrmList As New frm_ITEM_LIST(True, 4, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            ' As with the other pickers, Cancel or no active row leaves the previous parent group
            ' in place.
            If oFrmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If oFrmList.grdItems.ActiveRow IsNot Nothing Then
                    Me.lblNadGrupa.Text = oFrmList.CHOSED_NAME
                    ' Only the ID is stored for the parent group; its printed text comes from
                    ' lblNadGrupa.
                    m_Filter.GROUP_MAIN_ID = oFrmList.CHOSED_ID
                End If
            End If
            oFrmList.Dispose()
            '
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub cbArticalActivity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbArticalActivity.CheckedChanged
        ' This only changes visibility. SetFilter decides whether the combo's index is stored.
        Me.cmbActivity.Visible = Me.cbArticalActivity.Checked
    End Sub
End Class

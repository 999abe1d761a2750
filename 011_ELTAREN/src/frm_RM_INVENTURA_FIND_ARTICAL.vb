' Implements an inventory counting dialog that finds an article in a caller-supplied inventory
' list by name, code or barcode, and hands the counted quantity back to the owner through events
' rather than a return value. Pressing Enter in txtFIND runs GetArtikleFromList, which stores the
' match's id, name and book quantity in fields. SetKolicinaEnabled then raises Mark and shows or
' hides the quantity editor. Confirming the quantity raises AddCount or SetCount and resets the
' form for the next article. The F3 article list fills the search text and may raise AddArtical
' before searching again.
Imports DRATATO

Public Class frm_RM_INVENTURA_FIND_ARTICAL

    Public CHOSED_ID As Integer
    Dim bIsDecimal As Boolean

    Private Sub frm_DateTimeSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try


            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground

            Call SET_GUI_COMBO(cmbPocetnaPretragaArtikala, True, False)

            Call SET_GUI_TEXTBOX(txtFIND, True, False, False)

            Call SET_GUI_NUMERIC_EDITOR(neCount, False, True, 2)

            lblINFO.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            If varConfig_FISKALIZACIJA Is Nothing Then Call Init_Config_Fiskalizacija()

            cmbPocetnaPretragaArtikala.SelectedIndex = varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX

            If G_Postavke_LOCAL.INV_ADD_COUNT Then
                rb_INV_ADD_COUNT.Checked = True
            Else
                rb_INV_SET_COUNT.Checked = True
            End If

            SetKolicinaEnabled()

            Me.ttInfo.SetToolTip(btnListArtikli, "Lista artikala (F3)")

        Catch ex As Exception

        End Try

        ' This is set outside the Try, so radio-button changes are saved even if part of the setup
        ' above threw. Before this point, setting the radio buttons during Load does not write the
        ' setting back.
        _IS_LOADED = True

    End Sub

    Private Sub frm_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.KeyCode = Keys.F3 Then
                ' F3 opens the same article list as the button, whichever control has focus.
                btnListArtikli_Click(Nothing, Nothing)
            ElseIf e.Control Then
                Call ShowPrecaci(e)
            Else
                ' When ControlAceptText returns True for the focused control, the key is left to
                ' that control and is not redirected to the search box.
                If ControlAceptText(ActiveControl) Then Exit Sub
                ' With KeyPreview on, a letter, a digit without Shift or a number-pad digit typed
                ' outside a text control replaces txtFIND's text with that character. The caret is then moved to the end.
                If SearchKeyText(e) <> "" Then
                    If txtFIND.Focused = False Then
                        txtFIND.Text = SearchKeyText(e)
                        txtFIND.Select(txtFIND.Text.Length, txtFIND.Text.Length)
                        txtFIND.Focus()
                    End If
                End If
            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only the DataTable reference is kept. Rows that the owner adds to or changes in that same
    ''' table are seen by later searches, including rows added in an AddArtical handler.
    ''' </summary>
    Public Sub New(ByVal sTitle As String, ByRef dtList As DataTable, ByVal _ALLOW_ADD As Boolean)
        _IS_LOADED = False


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try

            Me.Text = sTitle
            m_LISTA = dtList

            m_ALLOW_ADD = _ALLOW_ADD
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Rows are read through the columns NAZIV, CODE, ART_BAR_KOD, DELETED, ARTIKAL_ID and
    ''' QUANTITY_KNJIGOVOTSTVO, so the caller's table needs all of them.
    ''' </summary>
    Private m_LISTA As DataTable
    ''' <summary>
    ''' Zero means no article is currently selected, and SetKolicinaEnabled and btnChose_Click both
    ''' treat it that way.
    ''' </summary>
    Private m_ARTIKAL_ID As Integer
    ''' <summary>
    ''' Holds the id picked in the article-list dialog, or zero when nothing was picked. It is only
    ''' used to decide whether an article missing from the inventory list should be added.
    ''' </summary>
    Private m_ARTIKAL_ID_FROM_ARTIKLI_LIST As Integer
    Private m_IS_IN_LIST As Boolean = False
    Private m_ARTIKAL_KNJIGOVODSTVENA_COUNT As Double
    Private m_ARTIKAL As String
    Private m_ALLOW_ADD As Boolean
    Private _IS_LOADED As Boolean


    Public Sub ClearAllTextBoxes()


    End Sub

    ''' <summary>
    ''' Mark is raised on every SetKolicinaEnabled call with the current id, including zero after a
    ''' failed search or a confirmed count.
    ''' </summary>
    Public Event Mark(ByVal iArtikleID As Integer)
    Public Event SetCount(ByVal iArtikleID As Integer, ByVal dCount As Double)
    Public Event AddCount(ByVal iArtikleID As Integer, ByVal dCount As Double)
    Public Event AddArtical(ByVal iArtikleID As Integer, ByVal dCount As Double)

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnChose_Click(sender As System.Object, e As System.EventArgs) Handles btnChose.Click
        Try

            ' Nothing is reported unless an article was found and the editor is enabled. The
            ' editor is disabled whenever m_ALLOW_ADD is False.
            If m_ARTIKAL_ID = 0 Or neCount.Enabled = False Then Exit Sub

            ' The radio buttons decide whether the owner should add the typed quantity to the
            ' existing count or replace it.
            If rb_INV_ADD_COUNT.Checked Then
                RaiseEvent AddCount(m_ARTIKAL_ID, CDbl(neCount.Value))
            Else
                RaiseEvent SetCount(m_ARTIKAL_ID, CDbl(neCount.Value))
            End If

            ' With cbClose unchecked, the modal dialog stays open and the lines below clear it for
            ' the next article.
            If cbClose.Checked Then Me.DialogResult = System.Windows.Forms.DialogResult.OK

            m_ARTIKAL_ID = 0
            m_ARTIKAL_ID_FROM_ARTIKLI_LIST = 0

            txtFIND.Text = ""
            SetKolicinaEnabled()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub neImput_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then btnChose_Click(Nothing, Nothing)

    End Sub

    Private Sub txtFind_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFIND.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If txtFIND.Text.Trim = "" Then
                    m_ARTIKAL_ID = 0
                End If

                ' The search runs even on empty text. For names and barcodes, the lookup then
                ' finds a row only if that field is also empty.
                m_ARTIKAL_ID = GetArtikleFromList(Me.cmbPocetnaPretragaArtikala.SelectedIndex, txtFIND.Text)

                ' The article from the list is added only when the search missed, adding is
                ' allowed, the add option is checked, and the article was picked from the article
                ' list in this round. The second search finds it only if the AddArtical handler
                ' put a matching row into the shared table.
                If m_ARTIKAL_ID_FROM_ARTIKLI_LIST > 0 And m_ARTIKAL_ID = 0 And m_ALLOW_ADD And cbArticalAddToList.Checked And m_IS_IN_LIST = False Then
                    RaiseEvent AddArtical(m_ARTIKAL_ID_FROM_ARTIKLI_LIST, 0)
                    m_ARTIKAL_ID = GetArtikleFromList(Me.cmbPocetnaPretragaArtikala.SelectedIndex, txtFIND.Text)
                End If

                SetKolicinaEnabled()
            End If


        Catch ex As Exception

        End Try

    End Sub

    Public Sub SetKolicinaEnabled()

        Try

            RaiseEvent Mark(m_ARTIKAL_ID)

            ' With m_ALLOW_ADD False, the quantity controls stay hidden even for a found article,
            ' so the form can only locate and mark articles.
            If m_ARTIKAL_ID = 0 Or m_ALLOW_ADD = False Then
                Call SET_GUI_NUMERIC_EDITOR(neCount, False, True, 2)
                Me.ActiveControl = txtFIND
                btnChose.Visible = False
                neCount.Visible = False
                txtFIND.SelectAll()
            Else
                Call SET_GUI_NUMERIC_EDITOR(neCount, True, True, 2)
                Me.ActiveControl = neCount
                btnChose.Visible = True
                neCount.Visible = True

                ' This pre-fills the expected quantity. A book quantity of 12.5 puts 12.5 in the
                ' editor, while 0 or a negative value falls back to 1.
                If cbSetKnjigovodstvena.Checked Then
                    If m_ARTIKAL_KNJIGOVODSTVENA_COUNT > 0 Then
                        neCount.Value = m_ARTIKAL_KNJIGOVODSTVENA_COUNT
                    Else
                        neCount.Value = 1
                    End If
                Else
                    neCount.Value = 1
                End If

                neCount.SelectAll()

            End If

            ' The label shows a dash for an empty search, a red not-found message for a failed
            ' one, and the name in green for a match.
            If m_ARTIKAL_ID = 0 Then
                If txtFIND.Text.Trim = "" Then
                    lblINFO.Text = " - "
                Else
                    lblINFO.Text = " ARTIKAL NIJE PRONAĐEN U INVENTURNOJ LISTI"
                End If
                lblINFO.Appearance.ForeColor = Color.Red
            Else
                lblINFO.Text = m_ARTIKAL
                lblINFO.Appearance.ForeColor = Color.Green
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the ARTIKAL_ID of the first row that is not deleted and whose field matches. INDEX 0
    ''' compares the name, 1 the code and 2 the barcode, and any other index returns zero. Only
    ''' SEARCH is trimmed, and the comparison ignores case, so " abc " matches the code "ABC" but
    ''' not " ABC". Any exception while reading rows is swallowed and gives zero.
    ''' </summary>
    Public Function GetArtikleFromList(ByVal INDEX As Integer, ByVal SEARCH As String) As Integer

        GetArtikleFromList = 0
        ' m_ARTIKAL and the book quantity are not cleared on a miss. Callers rely on a non-zero
        ' return before using them.
        m_IS_IN_LIST = False
        Try

            Dim iRow As Integer
            For iRow = 0 To m_LISTA.Rows.Count - 1
                If INDEX = 0 Then
                    If GetStringValue(m_LISTA.Rows(iRow), "NAZIV").ToUpper = SEARCH.Trim.ToUpper Then
                        If GetValue(m_LISTA.Rows(iRow), "DELETED") = False Then
                            m_ARTIKAL = GetValue(m_LISTA.Rows(iRow), "NAZIV")
                            m_ARTIKAL_KNJIGOVODSTVENA_COUNT = GetValue(m_LISTA.Rows(iRow), "QUANTITY_KNJIGOVOTSTVO")
                            m_IS_IN_LIST = True
                            Return GetValue(m_LISTA.Rows(iRow), "ARTIKAL_ID")
                        End If
                    End If

                ElseIf INDEX = 1 Then
                    If GetValue(m_LISTA.Rows(iRow), "CODE").ToUpper.Equals(SEARCH.Trim.ToUpper) Then
                        If GetValue(m_LISTA.Rows(iRow), "DELETED") = False Then
                            m_ARTIKAL = GetValue(m_LISTA.Rows(iRow), "NAZIV")
                            m_ARTIKAL_KNJIGOVODSTVENA_COUNT = GetValue(m_LISTA.Rows(iRow), "QUANTITY_KNJIGOVOTSTVO")
                            m_IS_IN_LIST = True
                            Return GetValue(m_LISTA.Rows(iRow), "ARTIKAL_ID")
                        End If
                    End If
                ElseIf INDEX = 2 Then

                    If GetStringValue(m_LISTA.Rows(iRow), "ART_BAR_KOD").ToUpper = SEARCH.Trim.ToUpper Then
                        If GetValue(m_LISTA.Rows(iRow), "DELETED") = False Then
                            m_ARTIKAL = GetValue(m_LISTA.Rows(iRow), "NAZIV")
                            m_ARTIKAL_KNJIGOVODSTVENA_COUNT = GetValue(m_LISTA.Rows(iRow), "QUANTITY_KNJIGOVOTSTVO")
                            m_IS_IN_LIST = True
                            Return GetValue(m_LISTA.Rows(iRow), "ARTIKAL_ID")
                        End If
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Function

    Private Sub nePovratnaNaknada_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles neCount.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                ' Enter in the quantity editor confirms the count. If the option is checked, the
                ' article list then opens again so the next article can be picked at once.
                btnChose_Click(Nothing, Nothing)

                If cbArticalListAutoOpen.Checked Then
                    btnListArtikli_Click(Nothing, Nothing)
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so one switch can run it twice. Each run stores the
    ''' state of rb_INV_ADD_COUNT, so the saved value ends up the same.
    ''' </summary>
    Private Sub rb_INV_ADD_COUNT_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_INV_SET_COUNT.CheckedChanged, rb_INV_ADD_COUNT.CheckedChanged
        If _IS_LOADED Then
            G_Postavke_LOCAL.INV_ADD_COUNT = rb_INV_ADD_COUNT.Checked
            Save_LOCAL_Params()
        End If
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing the search mode returns focus to the search box so the user can type the next
    ''' value.
    ''' </summary>
    Private Sub cmbPocetnaPretragaArtikala_ValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbPocetnaPretragaArtikala.ValueChanged
        txtFIND.Focus()
    End Sub

    Private Sub btnListArtikli_Click(sender As System.Object, e As System.EventArgs) Handles btnListArtikli.Click
        Try

            ' Cleared first, so an id picked in an earlier round cannot trigger AddArtical for
            ' this search.
            m_ARTIKAL_ID_FROM_ARTIKLI_LIST = 0

            Dim frmAA As New frm_FIN_ArticleList(5, True, False, -1, False, False, False, 3, False, "", False, "", False, 2, False)

            If frmAA.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                ' The search box is filled with the field that matches the current search mode, so
                ' the simulated Enter below looks the article up by that same field.
                If cmbPocetnaPretragaArtikala.SelectedIndex = 0 Then
                    txtFIND.Text = frmAA.CHOSED_NAME
                ElseIf cmbPocetnaPretragaArtikala.SelectedIndex = 1 Then
                    txtFIND.Text = frmAA.CHOSED_CODE
                ElseIf cmbPocetnaPretragaArtikala.SelectedIndex = 2 Then
                    txtFIND.Text = frmAA.CHOSED_BARCODE
                End If

                m_ARTIKAL_ID_FROM_ARTIKLI_LIST = frmAA.CHOSED_ID

                frmAA.Dispose()

                ' Runs the normal Enter handling: the lookup, an optional add to the list, and the
                ' update of the quantity controls.
                txtFind_KeyDown(Nothing, New KeyEventArgs(Keys.Enter))
            Else
                frmAA.Dispose()
                m_ARTIKAL_ID_FROM_ARTIKLI_LIST = 0
                m_ARTIKAL_ID = 0
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub neCount_ValueChanged(sender As Object, e As EventArgs) Handles neCount.ValueChanged

    End Sub
End Class

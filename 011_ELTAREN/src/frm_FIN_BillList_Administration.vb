' Drives a bill-list form: on load it styles the panels, labels and search box through shared GUI
' helpers, then runs the search handler once to fill the list. Keyboard handling closes the form,
' adds a bill, or sends arrow keys and typed characters to the grid or the search box. Column
' sorting is split between the grid itself and the sort string of m_dvResult, and label sorting is
' replaced by a year-then-number sort.
Imports System.ComponentModel
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.IO.Ports
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Microsoft.Reporting.WinForms

Partial Public Class frm_FIN_BillList_Administration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses in this partial class can
    ''' bind their events.
    ''' </summary>
    Friend WithEvents btnList_CLANSKA_ISKAZNICA As Misc.UltraButton
    Friend WithEvents panDocument As System.Windows.Forms.Panel
    Friend WithEvents btnDocumentList As Misc.UltraButton
    Friend WithEvents lblDocument As Misc.UltraLabel
    Friend WithEvents cbDokument As System.Windows.Forms.CheckBox
    Friend WithEvents lblCLANSKA_ISKAZNICA As Misc.UltraLabel
    Friend WithEvents lblNacinPlacanja As Misc.UltraLabel
    Friend WithEvents lblCompany As Misc.UltraLabel
    Friend WithEvents lblUserAssign As Misc.UltraLabel
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents panBillSpecificarion As System.Windows.Forms.Panel
    Friend WithEvents btnListBillSpecificarion As Misc.UltraButton
    Friend WithEvents lblBillSpecificarion As Misc.UltraLabel
    Friend WithEvents cbBillSpecificarion As System.Windows.Forms.CheckBox
    Friend WithEvents btnFiskalCheck As Misc.UltraButton
    Friend WithEvents panKontakt As System.Windows.Forms.Panel
    Friend WithEvents lblContact As Misc.UltraLabel
    Friend WithEvents btnListContacts As Misc.UltraButton
    Friend WithEvents cbKontakt As System.Windows.Forms.CheckBox
    Friend WithEvents btnFilter As Misc.UltraButton
    Friend WithEvents cbProfitniCentar As System.Windows.Forms.CheckBox
    Friend WithEvents panProfitniCentar As System.Windows.Forms.Panel
    Friend WithEvents lblProfitniCentar As Misc.UltraLabel
    Friend WithEvents btnListProfitniCentri As Misc.UltraButton
    Friend WithEvents btnAlati As Misc.UltraButton
    Friend WithEvents btnAddVrsta As Misc.UltraButton
    Friend WithEvents panSkladiste As System.Windows.Forms.Panel
    Friend WithEvents lblSkladiste As Misc.UltraLabel
    Friend WithEvents btnListaSkladista As Misc.UltraButton
    Friend WithEvents cbSklasiste As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrintHUB3 As Misc.UltraButton
    Friend WithEvents bwMulty As System.ComponentModel.BackgroundWorker

    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panSelect.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground

        ' The fiscal check button is visible only when the local settings are in test mode.
        btnFiskalCheck.Visible = G_Postavke_LOCAL.TEST_MODE


        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        SET_GUI_TEXTBOX(txtFind, True, True, False)

        SET_GUI_LABEL_LINK(lblCLANSKA_ISKAZNICA, False)
        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lblContact, False)

        SET_GUI_LABEL_VALUE(lblNacinPlacanja, False)
        SET_GUI_LABEL_VALUE(LBLNU, False)

        SET_GUI_LABEL_VALUE(lblPoslovniProstor, False)
        SET_GUI_LABEL_LINK(lblUserAssign, False)
        SET_GUI_LABEL_VALUE(lblResult, True)


        SET_GUI_LABEL_VALUE(lblDocument, False)

        SET_GUI_LABEL_VALUE(lblBillSpecificarion, False)

        SET_GUI_LABEL_VALUE(lblProfitniCentar, False)

        SET_GUI_LABEL_VALUE(lblSkladiste, False)


        ttInfo.SetToolTip(btnAdd, "Novi račun (F5 ili Insert)")
        ttInfo.SetToolTip(btnDetail, "Detalji računa")
        ttInfo.SetToolTip(btnDelete, "Izbriši račun")
        ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")

        ' The list is filled by calling the search handler directly with no sender, and
        ' m_FORM_LOADED is set only after that first search has run.
        btnFind_Click(Nothing, Nothing)


        m_FORM_LOADED = True

    End Sub
    Sub SetControls()
        Try
            ' The default range runs from the start to the end of the current day, as produced by
            ' the hour helpers.
            dtStart.Value = DateToMinHour(Now)
            dtEnd.Value = DateToMaxHour(Now)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            ElseIf e.Control = True Then
                ShowPrecaci(e)
            Else
                If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                    btnAdd_Click(Nothing, Nothing)
                Else
                    If ControlAceptText(Me.ActiveControl) = True Then
                        'Ne diraj ako pretrazuje
                    ElseIf e.KeyCode = Keys.Down Then
                        ' Focus moves to the grid and one row is stepped only when the grid is not
                        ' already focused; once focused, the grid handles its own arrows.
                        If Not grdItems.Focused Then
                            grdItems.Focus()
                            grdItems.PerformAction(UltraGridAction.NextRow)
                        End If


                    ElseIf e.KeyCode = Keys.Up Then
                        If Not grdItems.Focused Then
                            grdItems.Focus()
                            grdItems.PerformAction(UltraGridAction.PrevRow)
                        End If
                    ElseIf SearchKeyText(e) <> "" Then
                        ' The first typed character replaces the search text and the caret goes to
                        ' its end, so later keystrokes, now in the focused box, append after it.
                        If txtFind.Focused = False Then
                            txtFind.Focus()
                            txtFind.Text = SearchKeyText(e)
                            txtFind.Select(txtFind.Text.Length, 0)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            'Moze se desiti da formu pristupam preko centra obavijesti
        End Try
    End Sub
    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub grdItems_AfterSortChange(ByVal sender As Object, ByVal e As BandEventArgs) Handles grdItems.AfterSortChange
        Try
            ' The handler leaves early when band 0 has no sorted column, so SortedColumns(0) below
            ' is never read from an empty list of band 0.
            If grdItems.DisplayLayout.Bands(0).SortedColumns.Count = 0 Then Exit Sub
            Dim sortedColumn As UltraGridColumn = e.Band.SortedColumns(0)
            Dim strDirection As String = " ASC"

            If sortedColumn.SortIndicator = SortIndicator.Ascending Then
                strDirection = " ASC"
            Else
                strDirection = " DESC"
            End If

            If sortedColumn.Key = "BL_LABEL" Then
                ' Ne moze se sotirati po label komuje dio i broj (3-A, 2-a, 1-A) tako da ponovimo condition za godinu i POZNATI broj
                grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
                ' The second argument marks the column as descending, so year and then number are
                ' both sorted descending whatever direction was clicked; strDirection is not used
                ' here.
                grdItems.DisplayLayout.Bands(0).SortedColumns.Add("BL_GODINA", True)
                grdItems.DisplayLayout.Bands(0).SortedColumns.Add("BL_BROJ", True)
            ElseIf sortedColumn.Key = "BL_BROJ" Then


            ElseIf sortedColumn.Key = "BL_GODINA" Then

            Else
                ' Other columns are sorted through the data view, for example a descending click
                ' on a column keyed K gives the sort string "K DESC".
                m_dvResult.Sort = sortedColumn.Key & strDirection

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

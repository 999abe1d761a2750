' Extends a partial Windows Forms dialog with its control fields, its closing and keyboard
' handling, and a price total calculation. The field m_mode controls behaviour. In mode 2 the form
' closes with no prompt and F6 runs the edit handler. In any other mode F9 runs the save handler
' and closing asks for confirmation. Escape closes the form through the FormClosing handler, so
' the same prompt applies, and leaving the special tax amount editor adds that amount to
' nePriceMPC to fill nePP_TOTAL.
Imports InfragisticsWinControlsHelper

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.Win.UltraWinChart


Imports DRATATO
Imports TELRAVO_OOXML
Imports TELRAVO_UBL
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinGanttView

Partial Public Class frm_FIN_Article_MARZA_PNP_PP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class, such as the one on nePP_IZNOS.Leave, attach
    ''' to these controls, and removing it from a handled field breaks that handler at compile time.
    ''' </summary>
    Friend WithEvents nePakiranje As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents panPN As System.Windows.Forms.Panel
    Friend WithEvents lblProizvodjac As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompProiz As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblUvoznik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListCompUvoznik As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbState As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCoppy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNormativ As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNormativs As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cb_IS_KOMISIJA As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnListKonto As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statKonto As System.Windows.Forms.Label
    Friend WithEvents lblKonto As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panNabava As System.Windows.Forms.Panel
    Friend WithEvents lblStaticMarzaLabel As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents btnDokumenti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwFileCount As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnAmbalaza As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OpenFileDialog_Image As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents neSkladMin As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents neSkladOptimal As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnLokacije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panMarza As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents neMarza As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblMarzaIznos As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nePP_TOTAL As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents nePP_IZNOS As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents nePriceMPC4 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnListKPD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtSifraKPD As Infragistics.Win.UltraWinEditors.UltraTextEditor

#Region "Forms Events"

    ''' <summary>
    ''' Runs on every close attempt, including Escape from frm_KeyDown, and setting e.Cancel keeps
    ''' the form open.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'prodaja

        If m_mode = 2 Then
            ' In mode 2 the form closes with no confirmation.
            Exit Sub
        End If

        ' The prompt text is looked up through mod_Language.SetControlStatic, and any result other
        ' than OK, such as Cancel or dismissing the box, cancels the close.
        If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Keys typed in focused child controls reach this form-level handler only when the form's
    ''' KeyPreview is on.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
            Exit Sub
        End If

        If (e.KeyCode = Keys.F6) Then
            ' F6 acts only in mode 2 and F9 only outside it, so each key is ignored in the other
            ' state. Both handlers get Nothing for sender and e, so they must not depend on
            ' either.
            If (m_mode <> 2) Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
            Exit Sub
        End If
        If (e.KeyCode = Keys.F9) Then
            If (m_mode = 2) Then Exit Sub
            btnSave_Click(Nothing, Nothing)
            Exit Sub
        End If

        ' Only keys other than Escape, F6 and F9 get here, because those three exit above even
        ' when the mode makes them do nothing.
        ShowPrecaci(e)

    End Sub

#End Region

#Region "Artikli Cijena"

    ''' <summary>
    ''' Passing Nothing as sender also triggers the recompute, so code can call this directly as
    ''' well as through Leave. Example: an amount of 12.50 and a nePriceMPC of 100.00 give a total
    ''' of 112.50.
    ''' </summary>
    Private Sub CalculatePosebanPorez(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nePP_IZNOS.Leave
        Try
            If sender Is Nothing Then
                nePP_TOTAL.Value = nePP_IZNOS.Value + nePriceMPC.Value
            ElseIf sender.Equals(nePP_IZNOS) Then
                nePP_TOTAL.Value = nePP_IZNOS.Value + nePriceMPC.Value
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class

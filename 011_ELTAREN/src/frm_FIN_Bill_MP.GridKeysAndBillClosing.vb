' Handles the retail bill's item grid and the closing of the bill. InitializeRow locks or unlocks
' the price and article-identity cells of each row. KeyDown turns Enter, the arrow keys and Tab
' into grid navigation actions. StartOption_ZAKLJUCIVANJE_RACUNA checks and saves the bill in a
' fixed order: year lock, grid commit, SetData, stock and margin checks, ValidateFields, split
' payment, then either InsertAndFiscal or Update, followed by a reload and an optional e-invoice
' prompt. The remaining handlers change fields of m_Bill through pick lists, clear linked
' references, copy label text, or print and mail the bill, and nearly all of them depend on m_mode
' and m_Bill.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports System.Math
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class frm_FIN_Bill_MP
  Inherits System.Windows.Forms.Form

  'PRIVTE


  Private Sub grdStavke_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdStavke.InitializeRow
    ' Any exception is swallowed, so a row whose cells cannot be read keeps whatever activation it
    ' already had.
    Try
      ' MPC becomes editable only when IS_USLUGA holds a value, the local setting allows price
      ' changes for such rows, m_mode is not 2, and neither fiscal flag is set on the bill; a null
      ' or DBNull IS_USLUGA falls to the Else branch and disables the cell. IgnoreRowColActivation
      ' makes this cell setting override the row and column activation.
      If e.Row.Cells("IS_USLUGA").Value IsNot Nothing AndAlso e.Row.Cells("IS_USLUGA").Value IsNot DBNull.Value AndAlso (e.Row.Cells("IS_USLUGA").Value And G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA And (m_mode <> 2 And Not (m_Bill.IS_FISKAL1 Or m_Bill.IS_FISKAL2_ERN))) Then
        e.Row.Cells("MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        e.Row.Cells("MPC").IgnoreRowColActivation = True
      Else
        e.Row.Cells("MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        e.Row.Cells("MPC").IgnoreRowColActivation = True
      End If

      If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
        ' A DBNull ARTIKAL_ID fails this conversion, and the empty Catch then leaves the identity
        ' cells editable.
        Dim o As Integer = e.Row.Cells("ARTIKAL_ID").Value
        ' Once a row holds an article ID above zero, its barcode, code and name can no longer be
        ' typed over; a row with ID 0, such as a new add-row, stays open for entering an article.
        If o > 0 Then
          e.Row.Cells("ART_BAR_KOD").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
          e.Row.Cells("ART_BAR_KOD").IgnoreRowColActivation = True
          e.Row.Cells("CODE").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
          e.Row.Cells("CODE").IgnoreRowColActivation = True
          e.Row.Cells("NAZIV").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
          e.Row.Cells("NAZIV").IgnoreRowColActivation = True
        End If
      End If
    Catch ex As Exception

    End Try
  End Sub

  Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown
    Try
      ' Every branch below reads ActiveRow or ActiveCell, so without both the key keeps its
      ' default behaviour.
      If grdStavke.ActiveRow Is Nothing Then Exit Sub
      If grdStavke.ActiveCell Is Nothing Then Exit Sub

      ' In the OPIS column every key except Tab is passed to the cell editor, so Enter and the
      ' arrow keys work inside the description text.
      If grdStavke.ActiveCell.Column.Key = "OPIS" Then
        If Not e.KeyCode = Keys.Tab Then
          e.Handled = False
          Exit Sub
        End If
      End If

      If e.KeyCode = Keys.Enter Then
        e.Handled = True
        ' Enter on the DELETE column sets the DELETED flag instead of removing the row, then calls
        ' Recalculate_Bill and returns focus to the grid.
        If grdStavke.ActiveCell.Column.Key = "DELETE" Then
          grdStavke.ActiveRow.Cells("DELETED").Value = True
          Recalculate_Bill()
          grdStavke.Focus()
        ElseIf (grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then

          grdStavke.Focus()

          ' When the setting is on, Enter on an article-identifying column jumps to the packaging
          ' count, otherwise to QUANTITY. The enter/exit pair leaves the new cell active but out
          ' of edit mode.
          If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL Then
            grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PAK_NUM")
          Else
            grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
          End If
          grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
          grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)

        Else
          ' Any other Enter moves one cell down. If that lands on the add-row,
          ' EnterEditModeOnAddRow starts entry there.
          grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
          grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
          If grdStavke.ActiveRow.IsAddRow Then
            EnterEditModeOnAddRow()
          End If



        End If
      ElseIf e.KeyCode = Keys.Down Then
        ' Down in NAZIV or CODE is left unhandled, so the cell's own editor receives it.
        If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
          e.Handled = False
          Exit Sub
        End If
        e.Handled = True
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
      ElseIf e.KeyCode = Keys.Up Then
        ' Up follows the same rule as Down for NAZIV and CODE.
        If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
          e.Handled = False
          Exit Sub
        End If
        e.Handled = True
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)

      ElseIf e.KeyCode = Keys.Right Then
        ' Right and Left behave like Tab and Shift+Tab, wrapping across rows, and always end
        ' outside edit mode.
        e.Handled = True
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
      ElseIf e.KeyCode = Keys.Left Then
        e.Handled = True
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab)
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
      ElseIf e.KeyCode = Keys.Tab Then
        ' In mode 2 Tab keeps the grid's default behaviour.
        If m_mode = 2 Then Exit Sub  'IZLISTAVANJE 

        e.Handled = True

        ' Tab skips cells that refuse edit mode. For example, if MPC follows QUANTITY and is
        ' disabled, EnterEditMode fails there, so the loop tabs again to the next editable cell.
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)  ' 'iskorak na sljedecu celiju
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        Dim lActCell As Infragistics.Win.UltraWinGrid.UltraGridCell = grdStavke.ActiveCell
        ' The loop ends when no cell is active, the active cell is in edit mode, or NextCellByTab
        ' reports it could not move at the last cell of the grid.
        While Not lActCell Is Nothing AndAlso Not lActCell.IsInEditMode
          If Not grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab) Then Exit While
          grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
          lActCell = grdStavke.ActiveCell
        End While
      End If

    Catch ex As Exception

    End Try


  End Sub

  Private Sub bwFileSave_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwFileSave.DoWork
    Try
      ' The report must already be rendered in m_frmRep; a blank FIN_BILL_PATH skips saving. This
      ' runs on the BackgroundWorker thread.
      If G_Postavke_DB.FIN_BILL_PATH.Trim <> "" Then Dim tP As New BASE_PrintReport : tP.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_BILL_PATH, False)
    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnCoppy_Click(sender As Object, e As EventArgs) Handles btnCoppy.Click
    Try

      ' The copy proceeds only when CanEdit_BILLS approves the current bill.
      If mod_Functions.CanEdit_BILLS(m_Bill, False, True) = False Then Exit Sub

      DuplicateBill(m_Bill)

    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
    StartOption_ZAKLJUCIVANJE_RACUNA()
  End Sub
  Public Sub StartOption_ZAKLJUCIVANJE_RACUNA()
    Try

      If G_Postavke_DB.SYS_YEAR_CLOSED Then
        MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If

      ' Moving the active cell ends the pending cell edit, so SetData reads the grid with the last
      ' typed value.
      grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)

         If SetData() = False Then Exit Sub


      ' frm_FIN_RUC is only constructed, never shown; its m_IS_COUNT_OK and m_IS_MARZA_OK flags
      ' are read right after construction.
      If G_Postavke_LOCAL.ALERT_MIN_KOLICINA Or G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA Or G_Postavke_LOCAL.MP_STOP_MIN_KOLICINA Then
        Dim tembal As New frm_FIN_RUC(m_Bill, True, False, True)

        If Not tembal.m_IS_COUNT_OK Or Not tembal.m_IS_MARZA_OK Then

          ' The branches are checked in order. A stock shortage with MP_STOP_MIN_KOLICINA set
          ' always blocks the close. A shortage together with a negative margin asks once,
          ' whichever alert is on. A single failure asks only when its own alert setting is on;
          ' otherwise the close continues silently.
          If Not tembal.m_IS_COUNT_OK And G_Postavke_LOCAL.MP_STOP_MIN_KOLICINA Then
            MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbNewLine & _
                       "Prilagodite količine na računu onima na skladistu!", _
                       "Info", MessageBoxButtons.OK)
            Exit Sub
          ElseIf Not tembal.m_IS_COUNT_OK And Not tembal.m_IS_MARZA_OK Then
            If MessageBox.Show("Postoje artikli s nedovoljnim stanjem i negativnom zaračunatom maržom na skladištu!" & vbNewLine & _
                               " Želite li nastaviti s zaključivanjem računa?", _
                               "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
              Exit Sub
            End If
          ElseIf Not tembal.m_IS_COUNT_OK And G_Postavke_LOCAL.ALERT_MIN_KOLICINA Then
            If MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbNewLine & _
                               " Želite li nastaviti s zaključivanjem računa?", _
                               "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
              Exit Sub
            End If
          ElseIf Not tembal.m_IS_MARZA_OK And G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA Then
            If MessageBox.Show("Postoje artikli s negativnom zaračunatom maržom na skladištu!" & vbNewLine & _
                               " Želite li nastaviti s zaključivanjem računa?", _
                               "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
              Exit Sub
            End If
          End If
        End If
      End If

      ' Field validation runs only after the stock and margin checks have passed or been
      ' confirmed.
      If Not ValidateFields() Then Exit Sub

      If DRATATO.mod_Functions.GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
        ' The dialog opens only when the three split amounts, rounded to 2 decimals, differ from
        ' Fisk_total. For example, 60 + 40 + 0 against 100 skips it, while 60 + 30 + 0 against 100
        ' opens it; cancelling the dialog aborts the close.
        If Not Math.Round(m_Bill.BL_TOTAL1 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL3, 2) = m_Bill.Fisk_total Then
          Using MP As New frm_FIN_PaymentTypeMulty(m_Bill)
            MP.LoadData(m_Bill, 1)
            If MP.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
          End Using
        End If

        ' When only one split amount is non-zero, the bill's payment type becomes that split's
        ' type. For example, TOTAL1 = 0, TOTAL2 = 100 and TOTAL3 = 0 selects BL_NP2_ID. If all
        ' three are zero, the first branch matches and NP1 is used.
        If m_Bill.BL_TOTAL2 = 0 And m_Bill.BL_TOTAL3 = 0 Then
          m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP1_ID
        ElseIf m_Bill.BL_TOTAL1 = 0 And m_Bill.BL_TOTAL3 = 0 Then
          m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP2_ID
        ElseIf m_Bill.BL_TOTAL1 = 0 And m_Bill.BL_TOTAL2 = 0 Then
          m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP3_ID
        End If
      End If


      ' The empty-items check comes after the split-payment dialog, so that dialog can appear for
      ' a bill without items.
      If m_Bill.dtImput.Rows.Count = 0 Then
        MessageBox.Show(str_pageKonobarTouch_Msg_NoArticles, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If

      ' In mode 3 the bill is inserted and fiscalised first; a failure there stops the close.
      If m_mode = 3 Then
        Dim tempUsr As New BASE_User(m_Bill.USR_ID_FACTURED)

        If Not InsertAndFiskalBill(m_Bill, False) Then Exit Sub

        ' An empty result means the bill may be closed. Because the check runs after the insert,
        ' the bill is already stored when a refusal message appears.
        Dim lRzult As String = IsAlowedToCloseBill(m_Bill)
        If Not lRzult = "" Then
          MessageBox.Show(lRzult, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
          Exit Sub
        End If

        ' ISChanged is set and the form is reloaded from m_Bill so the screen shows the stored
        ' state.
        ISChanged = True
        LoadData(m_Bill)

        ' A failure to post project income is only reported and does not undo the closed bill.
        If m_PROJECT_ID > 0 And m_PROJECT_STATUS_ID > 0 Then
          'AKO mamo povezan projekt
          Try
            Dim m_DB_PROJECT As New DAL_DB_PROJECT(G_Postavke_LOCAL.EXTERN_TELRAVO)
            m_DB_PROJECT.PROJECTTASKINCOME_Insert_EXTERNAL(m_Bill, m_PROJECT_ID, m_PROJECT_STATUS_ID)
          Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
          End Try

        End If
        'Print and close option

        If G_Postavke_LOCAL.NALOG_AUTO_PRINT_AND_CLOSE Or G_Postavke_LOCAL.REZ_AUTO_PRINT_AND_CLOSE Or G_Postavke_LOCAL.MEM_AUTO_PRINT_AND_CLOSE Then
          ' MP_ISPIS_INDEX 0 uses the standard print and 1 uses the POS print. Either route may
          ' then show the cash-return dialog when the fiscal sign is "G" and open the cash drawer.
          ' Any other index prints nothing but still closes the form.
          If varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0 Then
            btnPrint_Click(Nothing, Nothing)

            If varConfig_FISKALIZACIJA.POVRAT_NOVCA = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
              Dim frm As New frm_FIN_PovratNovca(m_Bill)
              frm.ShowDialog()
              frm.Dispose()
            End If
            If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then
              btnLadica_Click(Nothing, Nothing)
            End If

          ElseIf varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1 Then
            btnPrint_POS_Click(Nothing, Nothing)


            If varConfig_FISKALIZACIJA.POVRAT_NOVCA = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
              Dim frm As New frm_FIN_PovratNovca(m_Bill)
              frm.ShowDialog()
              frm.Dispose()
            End If
            If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then
              btnLadica_Click(Nothing, Nothing)
            End If

          End If

          ' DoEvents lets pending window messages from printing run before the form closes.
          Application.DoEvents()
          btnClose_Click(Nothing, Nothing)

        End If
      Else
        ' Outside mode 3 the existing bill is updated. For company bills with fiscal sign "T"
        ' whose BILL_TYPE_ID is not 2 or 5, open advance references are then refreshed.
        m_Bill.Update()
        'aop popuniti referenca opcija
        If m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And Not (m_Bill.BILL_TYPE_ID = 2 Or m_Bill.BILL_TYPE_ID = 5) Then
          m_Bill.CheckOpenAvans_and_upadte_reference()
        End If
        ISChanged = True
        LoadData(m_Bill)
      End If
      'Slanje eRačuna
      If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And Not m_Bill.BS_ID = 10 And Not m_Bill.BS_ID = 11 And Not m_Bill.BS_ID = 16 Then
        If MessageBox.Show("Želite li pokrenuti opciju slanja eRačuna?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
          btn_eRacun_Click(Nothing, Nothing)
        End If
      End If
    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnLadica_Click(sender As Object, e As EventArgs)
    Try
      ' Builds a POS printer from varConfig_InfoObjPrintMain and sends it the drawer command.
      Dim tempPrt As New cls_prt_pos_printer(varConfig_InfoObjPrintMain)
      tempPrt.PRINT__LADICA()
    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
    ' Edit mode (1) is entered only when CanEdit_BILLS allows editing this bill.
    If CanEdit_BILLS(m_Bill, True, True) = False Then Exit Sub

    SetMode(1, Nothing)
  End Sub

  Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
    ' In edit mode, Cancel discards unsaved changes by reloading the bill from the database; in
    ' any other mode it closes the form.
    If m_mode = 1 Then
      RefreshData()
    Else
      Me.Close()
    End If
  End Sub


  Sub RefreshData()
    Try
      ' A fresh FIN_Bill is built from the current ID, so values edited in memory are replaced.
      LoadData(New FIN_Bill(m_Bill.ID))
    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
    Try

      ' Both copy menu items share this handler; the copied text comes from the control that
      ' opened the owning context menu. Errors are ignored.
      Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
      Dim contextMenuStrip As ContextMenuStrip = CType(menuItem.Owner, ContextMenuStrip)
      Dim controlTxt As String = contextMenuStrip.SourceControl.Text

      Clipboard.SetDataObject(controlTxt, False)

    Catch ex As Exception

    End Try
  End Sub

  Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
    ' Mode 2 is read-only, so clearing is refused there.
    If m_mode = 2 Then Exit Sub

    Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    Dim contextMenuStrip As ContextMenuStrip = CType(menuItem.Owner, ContextMenuStrip)

    ' The source control decides which link is cleared. Clearing the company also resets
    ' m_COMPANY_RABAT, and the contact is set to Nothing while the other IDs are set to 0.
    If contextMenuStrip.SourceControl.Equals(lblCompany) Then
      m_Bill.COMPANY_ID = 0
      lblCompany.Text = ""
      m_COMPANY_RABAT = 0
    ElseIf contextMenuStrip.SourceControl.Equals(lblContact) Then
      m_Bill.CONTACT_ID = Nothing
      lblContact.Text = ""
    ElseIf contextMenuStrip.SourceControl.Equals(lblServisniNalog) Then
      m_Bill.SERVICE_NALOG_ID = 0
      lblServisniNalog.Text = ""
    ElseIf contextMenuStrip.SourceControl.Equals(lblSellerOrder) Then
      m_Bill.SO_ID = 0
      lblSellerOrder.Text = ""
    ElseIf contextMenuStrip.SourceControl.Equals(lblProfitniCentar) Then
      m_Bill.PROFITNI_CENTAR_ID = 0
      lblProfitniCentar.Text = ""
    End If
  End Sub

  Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
    Try
      Dim FRMLIST As New frm_BASE_UserList_1(True, True, False)
      If FRMLIST.ShowDialog = Windows.Forms.DialogResult.OK Then
        ' The bill's user is changed only when the list returns OK with a positive user ID.
        If FRMLIST.CHOSED_USER_ID > 0 Then

          m_Bill.USER_FACTURED = FRMLIST.CHOSED_USER
          lblUserFactured.Text = FRMLIST.CHOSED_USER
          m_Bill.USR_ID_FACTURED = FRMLIST.CHOSED_USER_ID
        End If
      End If
    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub lblUserResponsable_Click(sender As Object, e As EventArgs)
    Try

      ' Opens the detail view for the bill's factured user.
      DRATATO.mod_Functions.ShowUserDetail(m_Bill.USR_ID_FACTURED)

    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnListPaymentType_Click(sender As Object, e As EventArgs) Handles btnListPaymentType.Click
    Try
      Dim is_PT_CHOOSED As Boolean = False
      Dim frmLIST As New frm_BASE_PaymentTypeista(True, False, False, False, True)
      If frmLIST.ShowDialog = Windows.Forms.DialogResult.OK Then
        ' A positive ID copies the name, the ID and the fiscal sign, which is stored in both
        ' PAYMENT_TYPE_FISKAL_SIGN and Fisk_fis_np.
        If frmLIST.CHOSED_PT_ID > 0 Then

          m_Bill.PAYMENT_TYPE = frmLIST.CHOSED_PT_NAME
          lblPaymentType.Text = frmLIST.CHOSED_PT_NAME
          m_Bill.PAYMENT_TYPE_ID = frmLIST.CHOSED_PT_ID
          m_Bill.PAYMENT_TYPE_FISKAL_SIGN = frmLIST.CHOSED_PT_FISKAL_SIGN
          m_Bill.Fisk_fis_np = frmLIST.CHOSED_PT_FISKAL_SIGN
          is_PT_CHOOSED = True

          ' In mode 3 the label is styled as a link when the chosen type allows multi-payment, and
          ' as a plain value otherwise.
          If m_mode = 3 Then
            If DRATATO.mod_Functions.GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
              Dim t As Infragistics.Win.Misc.UltraLabel = lblPaymentType
              SET_GUI_LABEL_LINK(t, False)
              lblPaymentType = t
            Else
              Dim t As Infragistics.Win.Misc.UltraLabel = lblPaymentType
              SET_GUI_LABEL_VALUE(t, False)
              lblPaymentType = t
            End If
          End If

        ElseIf frmLIST.CHOSED_PT_ID = -1 Then
          Dim tfrm_MoneyPT As New frm_MONRY_CONNECTOR(2, dTotal - dAvans, m_Bill, 0, Nothing)
          tfrm_MoneyPT.ShowDialog()
          lblPaymentType.Text = m_Bill.PAYMENT_TYPE
          tfrm_MoneyPT.Dispose()
        End If

      End If
      ' SetNacinePlacanja runs even when the list is cancelled.
      SetNacinePlacanja()
    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
    Try

      Dim tFrm As New frm_GRID_SETTINGS(False)
      ' The grid appearance is reapplied only when the settings dialog returns OK.
      If tFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
        SetDataGridAppearence()
      End If

    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnPlacanja_Click(sender As Object, e As EventArgs) Handles btnPlacanja.Click
    Try
      Dim FRM As New frm_FIN_ZatvaranjaLista(m_Bill)

      FRM.ShowDialog()

      ' The bill is reloaded only when the payments list reports a change.
      If FRM.IsChanged Then
        ISChanged = True
        RefreshData()
      End If
      FRM.Dispose()
    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click
    Dim filePath As String = ""
    Try

      Dim rep As New Microsoft.Reporting.WinForms.LocalReport
      Dim frm_KALK As New frm_Report
      Dim IS_DEVIZNI As Boolean = False

      ' The foreign-currency layout is used only when the feature is on and the company country is
      ' non-blank and not "HRVATSKA" in any letter case. A base currency of EUR always switches it
      ' back off.
      If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
        If Not m_Bill.COMPANY_COUNTRY.Trim = "" Then
          'Ako je račun za stranku u inozemstvu
          If Not m_Bill.COMPANY_COUNTRY.Trim.ToUpper = "HRVATSKA" Then
            IS_DEVIZNI = True
          End If
        End If
      End If
      'Ako je valuta racuna EURO
      If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then IS_DEVIZNI = False

      ' The report is exported as a PDF into the temp folder. The attachment path is that folder
      ' plus DisplayName and ".PDF", with every backslash doubled before it is attached.
      If frm_KALK.FIN_ISPIS_Racun(rep, m_Bill, IS_DEVIZNI, False, False) Then

        filePath = System.IO.Path.GetTempPath

        Dim tPrint As New BASE_PrintReport
        tPrint.PrintReport(rep, 0, filePath, "")

        filePath = filePath & rep.DisplayName & ".PDF"
        filePath = filePath.Replace("\", "\\")

        Dim TMail As New BASE_MAPI
        TMail.AddAttachment(filePath)

        TMail.AddRecipientTo(m_Bill.GetBillMail)
        TMail.SendMailPopup(m_Bill.GetBill_EMAIL_SUBJECT, m_Bill.GetBill_EMAIL_Message)
      End If

    Catch ex As Exception
      ' The log entry includes the attachment path built so far, which stays empty if the failure
      ' happened before export.
      DRATATO.mod_Log.ErrorFileWrite("btnSendMail_Click" & vbNewLine & ex.ToString & vbNewLine & filePath)
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
    Try
      ' Opens the article list for a retail bill type with an empty filter.
      OpenArticalList(False, FIN_BILL_TYPE.MALOPRODAJA, "")
    Catch ex As Exception
      SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

End Class

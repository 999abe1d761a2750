' Keeps a user-built list of bills in m_dtItems, bound to grdItems, and turns that list into one
' combined report. Bills are added through a selection dialog, which skips any BL_ID already
' listed. They are removed one at a time, opened for detail by button, double-click, Enter or cell
' button, and can be written to an Excel sheet. Both print buttons set m_CHOSED_OPTION, start
' bwMulty and show a modal progress form. The worker fetches a DataSet per bill, merges its first
' two tables into m_DT_TOTAL_AMBALAZA and m_DT_TOTAL_ARTIKLI, and builds header text in
' m_RACUNI_ARRAY. The completed handler reads those shared fields and either previews or prints,
' so they hold this run's data only after the worker has finished.
Imports DRATATO
Imports DRATATO.Mod_Main

Public Class frm_FIN_AMBALAZA_MULTY_BILLS


  ''' <summary>
  ''' The bill list itself. Create_DataSource builds it on load and it is bound to grdItems; adding,
  ''' deleting, exporting and reporting all read or change this one table.
  ''' </summary>
  Dim m_dtItems As DataTable
  Dim m_isExelImported As Boolean = False
  Dim M_PERCENTAGE_CHANGE As Double
  Dim M_IZNOS_CHANGE As Double
  ''' <summary>
  ''' Progress form shared by the background workers. Each start replaces it, the ProgressChanged
  ''' handlers update it, and the RunWorkerCompleted handlers close and dispose it.
  ''' </summary>
  Dim _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES
    ''' <summary>
    ''' Declared WithEvents so that its ArticleFromCjenik event reaches AddArticalInList while the
    ''' dialog opened in btnUvoz_Click is shown.
    ''' </summary>
    Private WithEvents _FRM_CJENIK_UVOZ As frm_FIN_ArtikliUvozCjenik
  ''' <summary>
  ''' 1 means preview and any other value means print. The two print buttons set it before bwMulty
  ''' starts, and bwMulty_RunWorkerCompleted reads it.
  ''' </summary>
  Dim m_CHOSED_OPTION As Integer
  Dim _FRM_PROGRESS_DB As DRATATO.frm_HELP_PROGRES
  ''' <summary>
  ''' Filled by bwMulty_DoWork: table 0 of the first bill's DataSet, with table 0 of every later
  ''' bill merged in; m_DT_TOTAL_ARTIKLI does the same with table 1. Both keep the previous run's
  ''' data until a new run replaces them.
  ''' </summary>
  Dim m_DT_TOTAL_AMBALAZA As DataTable
  Dim m_DT_TOTAL_ARTIKLI As DataTable
  Dim M_DS As DataSet
  ''' <summary>
  ''' Report header built by bwMulty_DoWork: "Partner:" and the first row's partner, a line break,
  ''' then each bill label with "-" and its description when that is not empty. Entries are joined
  ''' by ", ".
  ''' </summary>
  Dim m_RACUNI_ARRAY As String

  ''' <summary>
  ''' Escape closes the form before ShowPrecaci is reached; every other key is handed to
  ''' ShowPrecaci.
  ''' </summary>
  Private Sub frm_ALATI_Group_MPC_CHNGE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Escape Then
      Me.Close()
      Exit Sub
    End If


    ShowPrecaci(e)

  End Sub

  Private Sub uctrlMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    pan2.BackColor = Var_Color_PanelBackground
    SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
    SplitContainer1.Panel1.BackColor = Var_Color_PanelBackground
    Me.BackColor = Var_Color_FormBackground

    lblTitle2.BackColor = Var_Color_TitleBackground
    lblTitle2.ForeColor = Var_Color_FontColor

    grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
    grdItems.Font = Var_Font_Mode_Edit

    LoadStaticStrings()

    ' Must run before the grid is bound below, because the DataSource assignment needs m_dtItems
    ' to exist.
    Create_DataSource()

    ' Binding raises grdItems.InitializeLayout, which applies the column settings in
    ' SetCampaignContactsGridAppearence.
    grdItems.DataSource = m_dtItems

  End Sub

  Sub LoadStaticStrings()
    Try


      ttInfo.SetToolTip(Me.btnAdd, "Dodavanje kontakta / firme u listu (F5 ili Insert)")

      ttInfo.SetToolTip(Me.btnDetail, "Detalji")
      ttInfo.SetToolTip(Me.btnDelete, "Izbriši")


    Catch ex As Exception
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' Commas and semicolons become spaces, then the text is split on single spaces. So "a,b;c" gives
  ''' three entries, but "a, b" becomes "a  b" and gives "a", an empty entry and "b". Trim only
  ''' removes outer spaces. If the input is Nothing, Replace raises, the message is shown, and the
  ''' result stays Nothing.
  ''' </summary>
  Public Function GetEmailAddresses(ByVal sEmail As String) As String()
    GetEmailAddresses = Nothing

    Try

      Dim sEmailTmp As String
      sEmailTmp = sEmail.Replace(",", " ")
      sEmailTmp = sEmailTmp.Replace(";", " ")
      sEmailTmp = sEmailTmp.Trim

      GetEmailAddresses = sEmailTmp.Split(" ")

    Catch ex As Exception
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Function


  ''' <summary>
  ''' Applies the shared grid colours, then caption, layout values and display format for the four
  ''' visible bill columns. BL_ID and BL_DESCRIPTION get no settings here. The date format shows
  ''' day, month and year with the time, and "#,##0.00" shows group separators and two decimals.
  ''' </summary>
  Public Sub SetCampaignContactsGridAppearence()
    Try

      mod_GUI.GridSettingsColors(grdItems, True)

      mod_GUI.GridSettingsColumns(grdItems, "BL_LABEL", "Račun", 80, 1, Infragistics.Win.HAlign.Left, Nothing)
      mod_GUI.GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 150, 3, Infragistics.Win.HAlign.Left, Nothing)
      mod_GUI.GridSettingsColumns(grdItems, "BL_DATE_DOCUMENT", "Datum računa", 100, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
      mod_GUI.GridSettingsColumns(grdItems, "BL_TOTAL", "Iznos", 100, 11, Infragistics.Win.HAlign.Right, "#,##0.00")

    Catch ex As Exception
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' Hands each sheet row to AddContactExcel in order; an empty table adds nothing.
  ''' </summary>
  Sub LoadExcel(ByVal dtContacts As DataTable)
    Try

      If dtContacts.Rows.Count > 0 Then
        Dim i As Integer

        For i = 0 To dtContacts.Rows.Count - 1
          AddContactExcel(dtContacts.Rows(i))
        Next

      End If

    Catch ex As Exception
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Sub SetImputs()

  End Sub

  Sub AddContact(ByVal myRow As DataRow)
    Try

      Dim NewRow As DataRow = m_dtItems.Rows.Add(New Object() {False})
      NewRow("CompanyName") = myRow("CompanyName")
      NewRow("COMPANY_ID") = myRow("COMPANY_ID")

      If Not myRow("Kontakt_id").Equals(System.DBNull.Value) Then
        NewRow("Kontakt") = myRow("Kontakt")
        NewRow("Kontakt_id") = myRow("Kontakt_id")
        NewRow("Pozicija") = myRow("Pozicija")
        NewRow("Pozicija_id") = myRow("Pozicija_id")
        NewRow("EMAIL") = myRow("EMAIL")
      Else
        NewRow("Kontakt") = ""
        NewRow("Kontakt_id") = New Guid
        NewRow("Pozicija") = ""
        NewRow("Pozicija_id") = Nothing
        NewRow("EMAIL") = myRow("EMAIL")
      End If


      NewRow("STATUS") = myRow("CS_NAME")
      NewRow("StatusDate") = myRow("DatumStatusa")

      NewRow("CC_ID") = myRow("CC_ID")


    Catch ex As Exception
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Sub AddContactExcel(ByVal myRow As DataRow)
    Try

      Dim NewRow As DataRow = m_dtItems.Rows.Add(New Object() {False})
      If myRow.ItemArray.Length > 2 Then


        NewRow("Kontakt") = myRow("Kontakt")
        NewRow("Kontakt_id") = myRow("Kontakt_id")

        NewRow("COMPANY_ID") = myRow("COMPANY_ID")
        NewRow("CompanyName") = myRow("CompanyName")

        NewRow("EMAIL") = myRow("EMAIL")

        NewRow("COMPANY_ID") = myRow("COMPANY_ID")
        NewRow("CC_ID") = myRow("CC_ID")

        NewRow("STATUS") = ""
        NewRow("StatusDate") = DBNull.Value


      End If 'RIJESENO ZA PRAZNE REDOVE KADA SU PODACI IZVUCENI SA VECEG BROJA REDOVA OD STVARNIH PODATAKA U EXSELU


    Catch ex As Exception
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' Defines the six columns of the bill list. BL_ID is the key read by AlreadyExists,
  ''' btnDetail_Click and bwMulty_DoWork. BL_DESCRIPTION is not set up for the grid but is added to
  ''' the report header.
  ''' </summary>
  Sub Create_DataSource()
    Try

      m_dtItems = New DataTable

      m_dtItems.Columns.Add("BL_ID", GetType(Int32))
      m_dtItems.Columns.Add("BL_LABEL", GetType(String))
      m_dtItems.Columns.Add("PARTNER_NAME", GetType(String))
      m_dtItems.Columns.Add("BL_DATE_DOCUMENT", GetType(Date))
      m_dtItems.Columns.Add("BL_TOTAL", GetType(Double))
      m_dtItems.Columns.Add("BL_DESCRIPTION", GetType(String))

    Catch ex As Exception
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' Keeps the activated row selected; any error raised here is ignored.
  ''' </summary>
  Private Sub grdOffers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate

    Try
      grdItems.ActiveRow.Selected = True
    Catch ex As Exception
    End Try

  End Sub


  ''' <summary>
  ''' Only a button in the ART_NAZIV column opens the detail view.
  ''' </summary>
  Private Sub grdItems_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
    Try
      If e.Cell.Column.Key = "ART_NAZIV" Then
        btnDetail_Click(Nothing, Nothing)
      End If
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Maps the cursor to a grid element and walks up its parent chain. The first CellUIElement found
  ''' opens the active row's detail. Header and empty-area hits match no cell, so they do nothing.
  ''' </summary>
  Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
    Try

      Try

        Dim point As New System.Drawing.Point
        point = System.Windows.Forms.Cursor.Position


        ' ElementFromPoint works in grid client coordinates, so the screen position of the cursor
        ' is converted first.
        point = grdItems.PointToClient(point)


        Dim oUIElement As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(point)

        If Not oUIElement Is Nothing Then


          While Not oUIElement Is Nothing

            If oUIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then

              btnDetail_Click(Nothing, Nothing)

              Exit While
            ElseIf oUIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then

            ElseIf oUIElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then

            End If
            ' Climbing to the parent also catches clicks on elements nested inside a cell, whose
            ' own type is not CellUIElement.
            oUIElement = oUIElement.Parent

          End While

        End If


      Catch ex As Exception

        MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End Try

    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Runs each time a data source is bound, so the column settings are reapplied after every
  ''' rebinding of m_dtItems.
  ''' </summary>
  Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
    SetCampaignContactsGridAppearence()
  End Sub

  Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    OFD.CheckFileExists = True
    OFD.Title = "Odaberite datoteku za import!"

    OFD.CheckFileExists = True
    OFD.Multiselect = False
    OFD.Filter = "xls File(*.xls)|*.xls|All files (*.*)|*.*"
    OFD.FilterIndex = 1
    OFD.RestoreDirectory = True

    If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then

    Else
      Exit Sub
    End If

    Dim sPath As String = OFD.FileName

    Dim dr As DataRow
    Dim conn2 As New OleDb.OleDbConnection
    Dim cmd As OleDb.OleDbCommand
    Dim da As OleDb.OleDbDataAdapter
    Dim sSheetName As String = ""
    Dim schemaTable As DataTable
    Try


      Dim connbeka As OleDb.OleDbConnection
      ' Paths ending in "xls" open through Jet with the first row as headers. Any other path opens
      ' through ACE with HDR=NO, so its first row is read as data. IMEX=1 makes the provider read
      ' mixed-type columns as text.
      If sPath.EndsWith("xls") Then
        connbeka = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sPath & ";Extended Properties=" & Chr(34) & "Excel 8.0;HDR=YES;IMEX=1" & Chr(34))
      Else
        connbeka = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sPath & ";Extended Properties=" & Chr(34) & "Excel 12.0;HDR=NO;IMEX=1" & Chr(34))
      End If

      'Create Connection to Excel Workbook
      connbeka.Open()


      schemaTable = connbeka.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, _
        New Object() {Nothing, Nothing, Nothing, "TABLE"})

      ' Only sheet names that contain "$" and, ignoring case, "GROUPMAIL" qualify; the first match
      ' wins.
      For Each dr In schemaTable.Rows
        If dr(3) = "TABLE" Then
          If InStr(CStr(dr(2)), "$") Then
            If dr(2).ToString.ToUpper.IndexOf("GROUPMAIL") > -1 Then
              sSheetName = CStr(dr(2))
              Exit For
            End If
          End If
        End If

      Next


      If sSheetName.Trim = "" Then
        MessageBox.Show("Nepostojeći list 'GroupMail'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)


        Exit Sub
      End If

      ' Puts a constant first column named export ahead of the sheet's own columns, which adds one
      ' to the ItemArray length checked in AddContactExcel.
      Dim sSql = "select 1 as export, *  from [" & sSheetName & "]"


      Dim da2 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter()

      da2.SelectCommand = New OleDb.OleDbCommand(sSql, connbeka)

      Dim dt As New DataTable
      da2.Fill(dt)

      m_isExelImported = True

      LoadExcel(dt)
      grdItems.DataSource = m_dtItems


    Catch ex As Exception
      MessageBox.Show(ex.Message)
    Finally

      conn2.Close()
      conn2 = Nothing
      cmd = Nothing
      da = Nothing

      schemaTable = Nothing
      dr = Nothing

    End Try

  End Sub

  Private Sub btnSaveExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveExcel.Click
    Try


      ' Returns silently when the logged-in user may not export.
      If Not G_Korisnik_Logged.CanExportToExcell() Then
        Exit Sub
      End If

      ' Creating a SaveFileDialog to request a path and filename to save to.
      Dim saveDialog As SaveFileDialog = New SaveFileDialog()

      ' Default file extension
      With saveDialog
        .DefaultExt = ".xls"
        .Filter = "xls Files|*.xls"
      End With

      Dim sPath As String
      ' Showing the SaveFileDialog
      If saveDialog.ShowDialog() = DialogResult.OK Then
        sPath = saveDialog.FileName
      Else
        Exit Sub
      End If



      ' Creating a new workbook
      Dim myExcel As Infragistics.Documents.Excel.Workbook = New Infragistics.Documents.Excel.Workbook()
      ' Adding a new worksheet
      Dim sheet1 As Infragistics.Documents.Excel.Worksheet = myExcel.Worksheets.Add("GroupMail")
      Dim nRow, nColumn As Int32

      ' Row 0 receives the column names in table order, so data cells line up under their headers.
      For nColumn = 0 To m_dtItems.Columns.Count - 1
        sheet1.Rows(0).Cells(nColumn).Value = m_dtItems.Columns(nColumn).ColumnName

      Next

      ' Data starts below the header row; for example, a list of 3 bills fills sheet rows 1 to 3.
      nRow = 1

      For Each dr As DataRow In m_dtItems.Rows
        Dim NewExcelRow As Infragistics.Documents.Excel.WorksheetRow
        NewExcelRow = sheet1.Rows(nRow)
        nRow = nRow + 1
        For nColumn = 0 To dr.ItemArray.Length - 1

          NewExcelRow.Cells(nColumn).Value = dr.ItemArray(nColumn)
        Next

      Next

      ' Saving
      myExcel.Save(sPath)

      ' Resetting the cursor
      Cursor.Current = Cursors.Default

      MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & sPath, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

    Catch ex As Exception
      ' Errors are written to the error file and shown to the user.
      ErrorFileWrite("Export_to_excell_Click: " & ex.ToString)
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Sub New()

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  ''' <summary>
  ''' Shows the row count in the grid caption, for example "Broj stavki u listi 3" for three bills.
  ''' Add and delete both call it.
  ''' </summary>
  Sub setHeader()
    Try
      grdItems.Text = "Broj stavki u listi " & m_dtItems.Rows.Count.ToString

    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Remembers the deleted row's index so the same position stays active, or the row before it if
  ''' the last row was deleted. Example: deleting index 4 of 5 leaves 4 rows, so index 3 is
  ''' activated.
  ''' </summary>
  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    Try


      If grdItems.ActiveRow IsNot Nothing Then

        Dim iIndex As Integer = grdItems.ActiveRow.Index

        ' The False argument skips the grid's own delete prompt.
        grdItems.ActiveRow.Delete(False)

        setHeader()


        If grdItems.Rows.Count > 0 Then

          If grdItems.Rows.Count > iIndex Then
            grdItems.Rows(iIndex).Activate()
          Else
            grdItems.Rows(iIndex - 1).Activate()
          End If
        End If

      End If


    Catch ex As Exception
      MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub


  ''' <summary>
  ''' Enter opens the detail view only when a row is active.
  ''' </summary>
  Private Sub grdItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
    If e.KeyCode = Keys.Enter Then
      If Not grdItems.ActiveRow Is Nothing Then
        btnDetail_Click(Nothing, Nothing)
      End If
    End If

  End Sub

  Private Sub bwMPC_CALCULATE_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwMPC_CALCULATE.ProgressChanged
    Try

      ' Both checks are needed because the progress form may be unassigned or already disposed by
      ' the completed handler when a report arrives.
      If Not _FRM_PROGRESS Is Nothing Then
        If _FRM_PROGRESS.IsDisposed = False Then
          _FRM_PROGRESS.SetProgres(e.UserState, 0)
        End If
      End If


      mod_GUI.GridSettingsColumns(grdItems, "ART_MPC_NEW", "Novi MPC", 200, 15, Infragistics.Win.HAlign.Right, Nothing, False, True, 0, False, False, False, False)
      mod_GUI.GridSettingsColumns(grdItems, "STATUS", "Status", 400, 16, Infragistics.Win.HAlign.Left, Nothing, False, False, 0, False, False, False, False)

    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Closing the progress form ends the ShowDialog call in the handler that started the worker.
  ''' Rebinding then shows the current contents of m_dtItems.
  ''' </summary>
  Private Sub bwMPC_CALCULATE_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwMPC_CALCULATE.RunWorkerCompleted

    Try
      If _FRM_PROGRESS.IsDisposed = False Then
        _FRM_PROGRESS.Close()

        _FRM_PROGRESS.Dispose()

      End If

      grdItems.DataSource = m_dtItems

    Catch ex As Exception
    End Try

  End Sub

  Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    Try

      ' The worker starts before _FRM_PROGRESS is created, which is why the ProgressChanged
      ' handlers test it for Nothing.
      bwMPC_CALCULATE = New System.ComponentModel.BackgroundWorker
      bwMPC_CALCULATE.WorkerSupportsCancellation = True
      bwMPC_CALCULATE.WorkerReportsProgress = True
      bwMPC_CALCULATE.RunWorkerAsync()

      _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Slanje SMS -ova na na mobilne brojeve s liste!", 0, m_dtItems.Rows.Count, True)
      ' ShowDialog blocks until the completed handler closes the form or the user cancels.
      If _FRM_PROGRESS.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
        bwMPC_CALCULATE.CancelAsync()
      End If


    Catch ex As Exception
      DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' Linear scan of m_dtItems by BL_ID. It returns False when the table is Nothing or empty, and
  ''' also when reading a row fails, because the Catch leaves the default.
  ''' </summary>
  Function AlreadyExists(ByVal iID As Integer) As Boolean
    AlreadyExists = False
    Try
      Dim iID_Temp As Integer
      If m_dtItems Is Nothing = False Then
        For i As Integer = 0 To m_dtItems.Rows.Count - 1

          iID_Temp = DRATATO.mod_Global.GetValue(m_dtItems.Rows(i), "BL_ID")
          If iID_Temp = iID Then
            Return True
          End If
        Next
      End If

    Catch ex As Exception
    End Try
  End Function

  ''' <summary>
  ''' Opens the bill list dialog with a default filter. On OK it copies six fields from each chosen
  ''' row, and choosing a bill that is already listed keeps just the one row. setHeader runs even
  ''' when the dialog is cancelled.
  ''' </summary>
  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    Try
      Dim mybaseFilter As New BASE_FILTER

      Dim myFrm As New frm_FIN_BillList_Administration(mybaseFilter, True, True)

      If myFrm.ShowDialog = System.Windows.Forms.DialogResult.OK Then

        For i As Integer = 0 To myFrm.CHOSED_ROWS.Count - 1
          Dim iID As Integer = DRATATO.mod_Global.GetValue(myFrm.CHOSED_ROWS(i), "BL_ID")


          ' The empty Then branch skips duplicates without any message.
          If AlreadyExists(iID) Then
          Else
            Dim NewRow As DataRow = m_dtItems.Rows.Add()

            NewRow("BL_ID") = DRATATO.mod_Global.GetValue(myFrm.CHOSED_ROWS(i), "BL_ID")
            NewRow("BL_LABEL") = DRATATO.mod_Global.GetValue(myFrm.CHOSED_ROWS(i), "BL_LABEL")
            NewRow("PARTNER_NAME") = DRATATO.mod_Global.GetValue(myFrm.CHOSED_ROWS(i), "PARTNER_NAME")
            NewRow("BL_DATE_DOCUMENT") = DRATATO.mod_Global.GetValue(myFrm.CHOSED_ROWS(i), "BL_DATE_DOCUMENT")
            NewRow("BL_TOTAL") = DRATATO.mod_Global.GetValue(myFrm.CHOSED_ROWS(i), "BL_TOTAL")
            NewRow("BL_DESCRIPTION") = DRATATO.mod_Global.GetValue(myFrm.CHOSED_ROWS(i), "BL_DESCRIPTION")

          End If

        Next


      End If

      ' Disposed on both OK and cancel, after CHOSED_ROWS has been read.
      myFrm.Dispose()

      setHeader()

    Catch ex As Exception
      DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Sub AddArticalInList(ByVal oArtical As FIN_Artical, ByVal dNewMPC As Double, ByVal dNEW_PDV As Double, ByVal dNEW_PNP As Double) Handles _FRM_CJENIK_UVOZ.ArticleFromCjenik
    Try
      Dim NewRow As DataRow = m_dtItems.Rows.Add()

      NewRow("ART_ID") = oArtical.ArticleID
      NewRow("ART_NAZIV") = oArtical.NAZIV
      NewRow("ART_SIFRA") = oArtical.SIFRA
      NewRow("ART_MJERA") = oArtical.MJERA
      NewRow("ART_VPC") = oArtical.PRICE

      NewRow("ART_MPC") = oArtical.MPC
      NewRow("ART_PN") = oArtical.POVRATNA_NAKNADA
      NewRow("ART_NABAVA") = oArtical.PRICE_NABAVA
      NewRow("ART_IS_MARZA") = oArtical.TAX_IS_PP_MARZA
      NewRow("ART_GRUPA") = oArtical.GROUP
      NewRow("ART_TARIFA_NAME") = oArtical.TAX_NAME
      NewRow("ART_PNP_TAX_VALUE") = oArtical.TAX_PNP_VALUE
      NewRow("ART_PDV_TAX_VALUE") = oArtical.TAX_value
      NewRow("ART_IS_ACTIVE") = oArtical.ISACTIVE
      NewRow("ART_MPC_NEW") = dNewMPC


    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Reads BL_ID from the active row and opens that bill through ShowBillDetail. Any error, for
  ''' example with no active row, is swallowed.
  ''' </summary>
  Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
    Try

      Dim iCCS As Integer

      iCCS = DRATATO.mod_Global.GetValue(grdItems.ActiveRow, "BL_ID")

      ShowBillDetail(iCCS)

    Catch ex As Exception

    End Try
  End Sub

  Private Sub UltraButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    Try


      ' The grid stays unbound until bw_MPC_SET_RunWorkerCompleted binds m_dtItems again.
      grdItems.DataSource = Nothing
      bw_MPC_SET = New System.ComponentModel.BackgroundWorker
      bw_MPC_SET.WorkerSupportsCancellation = True
      bw_MPC_SET.WorkerReportsProgress = True
      bw_MPC_SET.RunWorkerAsync()

      ' The progress range runs from 0 to the number of rows in the list.
      _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Postavi nove maloprodajne cijene za " & m_dtItems.Rows.Count.ToString & " artikala!", 0, m_dtItems.Rows.Count, True)


      If _FRM_PROGRESS.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
        bw_MPC_SET.CancelAsync()
      End If

    Catch ex As Exception
      DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

  Private Sub bw_MPC_SET_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_MPC_SET.ProgressChanged


    Try

      If Not _FRM_PROGRESS Is Nothing Then
        If _FRM_PROGRESS.IsDisposed = False Then
          _FRM_PROGRESS.SetProgres(e.UserState, 0)
        End If
      End If

    Catch ex As Exception

    End Try

  End Sub

  Private Sub bw_MPC_SET_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_MPC_SET.RunWorkerCompleted

    Try
      If _FRM_PROGRESS.IsDisposed = False Then
        _FRM_PROGRESS.Close()

        _FRM_PROGRESS.Dispose()

      End If

      ' Rebinding raises InitializeLayout first, then ART_MPC_NEW and STATUS get their settings on
      ' top.
      grdItems.DataSource = m_dtItems

      mod_GUI.GridSettingsColumns(grdItems, "ART_MPC_NEW", "Novi MPC", 200, 15, Infragistics.Win.HAlign.Right, Nothing, False, True, 0, False, False, False, False)
      mod_GUI.GridSettingsColumns(grdItems, "STATUS", "Status", 400, 16, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)

    Catch ex As Exception
    End Try
  End Sub

  Private Sub btnUvoz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try

      ' Refused when the year is closed, or when the user has neither article rights nor admin
      ' rights.
      If G_Postavke_DB.SYS_YEAR_CLOSED Then
        MessageBox.Show(mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If


      If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False And G_Korisnik_Logged.IsAdmin = False Then
        MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If

      ' While this dialog is shown, its ArticleFromCjenik events run AddArticalInList.
      _FRM_CJENIK_UVOZ = New frm_FIN_ArtikliUvozCjenik()
      _FRM_CJENIK_UVOZ.ShowDialog()
      _FRM_CJENIK_UVOZ.Dispose()

    Catch ex As Exception

      DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try


  End Sub

  Private Sub lblTitle2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle2.Click

  End Sub

  Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
    Try

      ' Option 1 selects the on-screen preview in bwMulty_RunWorkerCompleted.
      m_CHOSED_OPTION = 1
      ' bwMulty's handlers use Handles clauses, so assigning a new BackgroundWorker to the
      ' WithEvents field attaches DoWork, ProgressChanged and RunWorkerCompleted to the new
      ' instance.
      bwMulty = New System.ComponentModel.BackgroundWorker
      bwMulty.WorkerSupportsCancellation = True
      bwMulty.WorkerReportsProgress = True
      bwMulty.RunWorkerAsync()

      ' The maximum is the bill count. The worker reports i + 1 for each bill after the first, so
      ' with 3 bills it reports 2 and then 3.
      _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Kreiranje izvještaja ambalaže za račune iz liste !", 0, m_dtItems.Rows.Count, True)
      If _FRM_PROGRESS.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
        bwMulty.CancelAsync()
      End If
    Catch ex As Exception
      DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

    End Try

  End Sub

  ''' <summary>
  ''' The first invoice seeds the result tables and the header text. Every further invoice is
  ''' fetched and merged into those same tables. With an empty list, Rows(0) raises and the outer
  ''' Catch passes the error on to the completed handler, which reports it and builds no report.
  ''' </summary>
  Private Sub bwMulty_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwMulty.DoWork
    Dim i As Integer
    Dim sID As String
    Dim oDB As DAL_DB_FINANCE
    Try

      Dim sRacuni As String



      sRacuni = ""
      m_RACUNI_ARRAY = ""
      ' Only the first row's partner goes into the header. Example: partner "A", label "R1" and
      ' description "x" give "Partner:A", a line break, then "R1-x".
      m_RACUNI_ARRAY = "Partner:" + GetValue(m_dtItems.Rows(0), "PARTNER_NAME") + vbNewLine + m_RACUNI_ARRAY + GetValue(m_dtItems.Rows(0), "BL_LABEL")

      If Not (GetValue(m_dtItems.Rows(0), "BL_DESCRIPTION") = "") Then
        m_RACUNI_ARRAY = m_RACUNI_ARRAY + "-" + GetValue(m_dtItems.Rows(0), "BL_DESCRIPTION")
      End If


      sID = GetValue(m_dtItems.Rows(0), "BL_ID")
      oDB = New DAL_DB_FINANCE(G_ConString)

      ' Tables 0 and 1 of this DataSet become the total tables themselves, so later merges add
      ' into the first bill's tables.
      M_DS = oDB.BILL_AMBALAZA_Artikli_GetBy_BILL_ID(sID)
      m_DT_TOTAL_AMBALAZA = M_DS.Tables(0)
      m_DT_TOTAL_ARTIKLI = M_DS.Tables(1)
      Dim dsTemp As DataSet
      ' Starts at 1 because row 0 already seeded the tables and the header above.
      For i = 1 To m_dtItems.Rows.Count - 1
        ' An error for one bill is shown and the loop continues, so the report covers the bills
        ' that loaded. A bill's label is added only after both merges succeed.
        Try

          sID = GetValue(m_dtItems.Rows(i), "BL_ID")
          dsTemp = oDB.BILL_AMBALAZA_Artikli_GetBy_BILL_ID(sID)
          ' DataTable.Merge matches rows by primary key when the tables have one; without a key
          ' the incoming rows are appended.
          m_DT_TOTAL_AMBALAZA.Merge(dsTemp.Tables(0))
          m_DT_TOTAL_ARTIKLI.Merge(dsTemp.Tables(1))

          m_RACUNI_ARRAY = m_RACUNI_ARRAY + ", " + GetValue(m_dtItems.Rows(i), "BL_LABEL")
          If Not (GetValue(m_dtItems.Rows(i), "BL_DESCRIPTION") = "") Then
            m_RACUNI_ARRAY = m_RACUNI_ARRAY + "-" + GetValue(m_dtItems.Rows(i), "BL_DESCRIPTION")
          End If

          ' The count goes through UserState, not percentProgress, and bwMulty_ProgressChanged
          ' passes it to SetProgres. Example: i = 1 reports 2.
          bwMulty.ReportProgress(0, i + 1)

        Catch ex As Exception
          DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
      Next


    Catch ex As Exception
      Throw
    End Try


  End Sub

  Private Sub bwMulty_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwMulty.ProgressChanged
    Try

      If Not _FRM_PROGRESS Is Nothing Then
        If _FRM_PROGRESS.IsDisposed = False Then
          _FRM_PROGRESS.SetProgres(e.UserState, 0)
        End If
      End If

    Catch ex As Exception
    End Try


  End Sub


  Private Sub btnPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    Try

      ' Option 2 makes the completed handler print instead of preview; otherwise this starts
      ' exactly like btnPrint_Click.
      m_CHOSED_OPTION = 2
      bwMulty = New System.ComponentModel.BackgroundWorker
      bwMulty.WorkerSupportsCancellation = True
      bwMulty.WorkerReportsProgress = True
      bwMulty.RunWorkerAsync()

      _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Kreiranje izvještaja ambalaže za račune iz liste !", 0, m_dtItems.Rows.Count, True)
      If _FRM_PROGRESS.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
        bwMulty.CancelAsync()
      End If
    Catch ex As Exception
      DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

    End Try
  End Sub

  Private Sub bwMulty_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwMulty.RunWorkerCompleted
    Try
      ' The progress form is closed first, which returns control from ShowDialog in the handler
      ' that started the worker.
      If _FRM_PROGRESS.IsDisposed = False Then
        _FRM_PROGRESS.Close()

        _FRM_PROGRESS.Dispose()

      End If

      ' When the worker failed, nothing is shown or printed.
      If e.Error IsNot Nothing Then
        DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(e.Error.Message)
        Exit Sub
      End If

      If m_CHOSED_OPTION = 1 Then
        Dim myFrm As New frm_Report
        ' Preview: the report is filled into the form's own viewer and the form is shown modally.
        myFrm.FIN_ISPIS_AMBALAZA_LISTA_RN(myFrm.rptViewer.LocalReport, m_DT_TOTAL_AMBALAZA, m_DT_TOTAL_ARTIKLI, m_RACUNI_ARRAY)


        myFrm.ShowDialog()
        myFrm.Dispose()
      Else
        m_CHOSED_OPTION = 2
        ' Print: the report is filled into a standalone LocalReport, and it is printed only when
        ' FIN_ISPIS_AMBALAZA_LISTA_RN returns True.
        Dim myViewer As New Microsoft.Reporting.WinForms.LocalReport

        Dim myFrm As New frm_Report
        If myFrm.FIN_ISPIS_AMBALAZA_LISTA_RN(myViewer, m_DT_TOTAL_AMBALAZA, m_DT_TOTAL_ARTIKLI, m_RACUNI_ARRAY) Then


          Dim myPrint As New BASE_PrintReport
          Dim iCopies As Integer
          If G_Postavke_LOCAL.FIN_NUMBER_COPY = 0 Then
            iCopies = 1
          Else
            iCopies = 1
          End If

          myPrint.PrintReport(myViewer, iCopies, "", "")

        End If

        myViewer.Dispose()
        myFrm.Dispose()

      End If

    Catch ex As Exception
      DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
    End Try
  End Sub

End Class

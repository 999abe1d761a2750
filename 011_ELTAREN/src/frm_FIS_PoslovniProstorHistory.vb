' A Windows form that shows the stored history of one business-premises record in a grid and can
' export that grid to an Excel workbook. The constructor keeps the record id and loads data at
' once through a modal frm_BASE_DB_Get dialog that runs action 200 with that id. The dialog's
' result becomes the grid's data source, and the grid's InitializeLayout handler then captions and
' formats the columns. The choose and cancel buttons set DialogResult, so a caller that opens the
' form with ShowDialog gets OK or Cancel back.
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_DB_UI
Imports DRATATO.Mod_Main
Imports Infragistics.Win
Imports DRATATO.mod_Enums
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Excel

Public Class frm_FIS_PoslovniProstorHistory
    Private m_dvIMPUTS As DataView
    Private m_Filter As String = " TRUE "

    ''' <summary>
    ''' Applies the global colour settings to the title label, the three panels and the form when it
    ''' first loads.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()

        Me.lblTitle.BackColor = Var_Color_TitleBackground
        Me.lblTitle.ForeColor = Var_Color_FontColor
        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.pan3.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
    End Sub

    ''' <summary>
    ''' Escape closes the form. Any other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Private bIsSelectActive As Boolean = False
    ''' <summary>
    ''' Id of the premises whose history is shown. It is passed as the parameter of database action
    ''' 200.
    ''' </summary>
    Private m_pp_id As Integer

    ''' <summary>
    ''' Creating the form already queries the database. setInputs runs after InitializeComponent
    ''' because it binds data to grdItems, which must exist by then, so the fetch dialog appears
    ''' before this form is shown.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        m_pp_id = iID
        setInputs()
        ' Add any initialization after the InitializeComponent() call.
        bIsSelectActive = False
        ' Only pan2 is visible at start. pan3 stays hidden.
        pan3.Visible = False
        pan2.Visible = True
    End Sub

    Public Sub setInputs()
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "Events"

    ''' <summary>
    ''' Keeps selection in step with activation by selecting each row as it becomes active. Any
    ''' exception, such as when no row is active, is ignored.
    ''' </summary>
    Private Sub grdOffers_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fires when a new data source is bound, so every refresh reapplies these column settings.
    ''' </summary>
    Private Sub grdCompanys_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            With Me.grdItems
                GridSettingsColors(Me.grdItems, True)
                ' Two header lines let captions that contain CR LF show as two rows.
                .DisplayLayout.Bands(0).ColHeaderLines = 2
                ' Each call passes the field name, caption, width, a number that rises from 0 to
                ' 12 in listing order, alignment and an optional display format.
                GridSettingsColumns(Me.grdItems, "PP_NAZIV", "Naziv" & Chr(13) & Chr(10) & "posl. prostora", 90, 0, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PP_OZNAKA", "Oznaka", 40, 1, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PP_OIB", "OIB" & Chr(13) & Chr(10) & "firme", 60, 2, HAlign.Left, Nothing)

                GridSettingsColumns(Me.grdItems, "PP_SPEC_NAMJENA", "OIB" & Chr(13) & Chr(10) & "proizvođača", 50, 3, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "ADRESA", "Adresa", 70, 4, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "MJESTO", "Mjesto", 70, 5, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PP_RADNO_VRIJEME", "Radno" & Chr(13) & Chr(10) & "vrijeme", 80, 6, HAlign.Left, Nothing)
                ' This date column shows only the day, as in 05.03.2021. The two timestamp columns
                ' below also show the time down to seconds.
                GridSettingsColumns(Me.grdItems, "PP_DATUM_POCETKA", "Početak" & Chr(13) & Chr(10) & "rada", 80, 7, HAlign.Right, "dd.MM.yyyy")
                GridSettingsColumns(Me.grdItems, "PP_OZNAKA_ZATVARANJA", "Oznaka" & Chr(13) & Chr(10) & "zatvaranja", 40, 8, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PP_ADR_OSTALI_TIP", "Ostali" & Chr(13) & Chr(10) & "tip", 80, 9, HAlign.Left, Nothing)
                GridSettingsColumns(Me.grdItems, "PP_SLJEDIVOST", "Sljedivost", 40, 10, HAlign.Right, Nothing)

                GridSettingsColumns(Me.grdItems, "PP_VRIJEME_SLANJA", "Vrijeme" & Chr(13) & Chr(10) & "slanja", 50, 11, HAlign.Left, "dd.MM.yyyy. HH:mm:ss")
                GridSettingsColumns(Me.grdItems, "PP_DATE_CHANGE", "Datum" & Chr(13) & Chr(10) & "promjene", 50, 12, HAlign.Left, "dd.MM.yyyy. HH:mm:ss")

            End With
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region


#Region "Load Data"
    ''' <summary>
    ''' Has no Handles clause and runs only from setInputs and btnDelete_Click. On success the
    ''' result replaces the grid's data source. On failure the dialog's error text is shown and the
    ''' grid keeps its previous rows. The dialog is disposed in both cases.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim dsOrder As New frm_BASE_DB_Get
            dsOrder.SetAction(200, m_pp_id)
            dsOrder.ShowDialog()
            If dsOrder.isOK Then
                Me.grdItems.DataSource = dsOrder.ResObj
            Else
                MessageBox.Show(dsOrder.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            dsOrder.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stops without a message if no row is active. Otherwise it needs the warehouse-administration
    ''' right and a Yes answer before it deletes the RM_Document whose id is in the row's SDZ_ID
    ''' cell, then reloads the grid.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Logirani korisnik nema prava za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("Jeste li sigurni da želite brisati račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim SDZID As Integer = CInt(GetValue(grdItems.ActiveRow, "SDZ_ID"))
            Dim objSDZ As New RM_Document(SDZID)
            objSDZ.Delete()
            btnRefresh_Click(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnChose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region

    ''' <summary>
    ''' Setting DialogResult on a form shown modally closes it and returns OK to the caller.
    ''' </summary>
    Private Sub btnChose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChose.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraGridExcelExporter2_ExportStarted(sender As Object, e As ExportStartedEventArgs) Handles UltraGridExcelExporter2.ExportStarted

    End Sub

    ''' <summary>
    ''' Stops silently if the logged-in user may not export to Excel.
    ''' </summary>
    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Try

            If Not G_Korisnik_Logged.CanExportToExcell() Then Exit Sub
            Dim saveFileDialog As SaveFileDialog = New SaveFileDialog()

            With saveFileDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim fileName As String

            ' The save dialog is disposed on both branches. Cancelling ends the export before any
            ' workbook is built.
            If (saveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                fileName = saveFileDialog.FileName
                saveFileDialog.Dispose()
            Else
                saveFileDialog.Dispose()
                Exit Sub
            End If

            Dim workbook As Workbook = New Workbook()

            Dim worksheet As Worksheet = workbook.Worksheets.Add("PoslovniProstorPovijest")

            ' Writes the grid into the single worksheet, starting at row index 1 and column 0, so
            ' the first sheet row stays empty.
            UltraGridExcelExporter2.Export(Me.grdItems, worksheet, 1, 0)

            workbook.Save(fileName)

            Windows.Forms.Cursor.Current = Cursors.Default

            ' After a successful save, the user may open the file at once.
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" + Chr(13) + Chr(10) + fileName + Chr(13) + Chr(10) + "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim fileFolder As String = fileName
                Dim myProcess As New Process
                ' The path is wrapped in quotes so paths with spaces stay one argument. The file
                ' itself is the program to start, so the system's handler for .xls files opens it.
                Dim myStr As String = Chr(34) & fileFolder & Chr(34) + " /e"
                myProcess.StartInfo.Arguments = myStr
                myProcess.StartInfo.FileName = fileFolder
                myProcess.Start()
                myProcess.Dispose()
            End If
        Catch ex As Exception
            ' Any failure while saving or opening the file resets the cursor and shows the
            ' exception text.
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class

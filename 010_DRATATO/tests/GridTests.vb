Imports System.Reflection
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Grids of DRATATO's screens as a user works them under Xvfb: a cell typed into, a button cell
''' clicked, and the export of a grid to Excel through the save dialog.
''' </summary>
Public Class GridTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        Assert.Empty(MessageBoxesOf(Sub() LoadPostavkeDB()))
    End Sub

    Private Shared Function Grid(ByVal frm As Form) As UltraGrid
        Return CType(frm.Controls.Find("grdItems", True)(0), UltraGrid)
    End Function

    Private Shared Function Dgv(ByVal grd As UltraGrid) As DataGridView
        Return grd.Controls.OfType(Of DataGridView)().First()
    End Function

    ''' <summary>The grid cell of the row and column (by key), as the screen shows it.</summary>
    Private Shared Function CellOf(ByVal grd As UltraGrid, ByVal iRow As Integer, ByVal sKey As String) As DataGridViewCell
        Dim g As DataGridView = Dgv(grd)
        Dim oCol As DataGridViewColumn = g.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = sKey OrElse c.Name = sKey)
        Return g.Rows(iRow).Cells(oCol.Index)
    End Function

    ''' <summary>A left mouse click in the middle of the cell.</summary>
    Private Shared Sub ClickCell(ByVal grd As UltraGrid, ByVal iRow As Integer, ByVal sKey As String)
        Dim g As DataGridView = Dgv(grd)
        Dim oCell As DataGridViewCell = CellOf(grd, iRow, sKey)
        Dim r As Drawing.Rectangle = g.GetCellDisplayRectangle(oCell.ColumnIndex, iRow, False)
        Dim a As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each sMethod As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, New Object() {a})
        Next
    End Sub

    ' A name entered in the payment types' grid reaches its DataTable row and is saved at once.
    <Fact>
    Public Sub TypedCellIsSavedFromTheBoundRow()
        Dim o As New BASE_PaymentType With {.NAZIV = "Ček " & Guid.NewGuid().ToString("N").Substring(0, 6)}
        Dim iID As Integer = New DAL_DB_BASE_MODUL(G_ConString).BASE_PAYMENTTYPES_Insert(o)
        G_PAYMENT_TYPES = Nothing
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_BASE_PaymentTypeista(False, False, True, True, False)
            frm.Show()
            Application.DoEvents()
            Dim iRow As Integer = Grid(frm).Rows.Cast(Of UltraGridRow)().First(Function(r) CInt(GetValue(r, "PAY_ID")) = iID).Index
            Dim g As DataGridView = Dgv(Grid(frm))
            g.CurrentCell = CellOf(Grid(frm), iRow, "PAY_NAME")
            Assert.False(g.CurrentCell.ReadOnly)
            g.CurrentCell.Value = "Kartica Maestro"
            Assert.Equal("Kartica Maestro", CType(Grid(frm).Rows(iRow).ListObject, DataRowView)("PAY_NAME"))
        End Using
                                    End Sub))
        Assert.Equal("Kartica Maestro", New BASE_PaymentType(iID).NAZIV)
    End Sub

    ' Clicking the button cell of an option picks that option and closes the chooser.
    <Fact>
    Public Sub ButtonCellPicksItsOption()
        Assert.Empty(MessageBoxesOf(Sub()
        Using frm As New frm_BASE_ChoseFORM
            frm.ADD_OPTION(7, "Ponuda", 70)
            frm.ADD_OPTION(9, "Račun", 90)
            frm.Show()
            Application.DoEvents()
            ClickCell(Grid(frm), 1, "NAZIV")
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal(9, frm.OptionChosed)
            Assert.Equal(90, frm.Option_Predlozak_ID)
        End Using
                                    End Sub))
    End Sub

    ' The user card's rights: DA picked with the mouse from a cell's drop-down is taken; a value typed wrong shows its error box
    ' once, and the cell goes back to its value.
    <Fact>
    Public Sub RightIsPickedFromTheCellsDropDownWithTheMouse()
        Dim WndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using frm As New frm_BASE_User
            frm.LoadData(New BASE_User)
            frm.SetMode(3)
            frm.Show()
            CType(frm.Controls.Find("UltraTabControl1", True)(0), Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs(1).Selected = True
            Application.DoEvents()
            Dim grd As UltraGrid = CType(frm.Controls.Find("grdRights", True)(0), UltraGrid)
            Dim g As DataGridView = Dgv(grd)
            Dim oRows As List(Of UltraGridRow) = grd.Rows.Cast(Of UltraGridRow)().ToList()
            Dim iRow As Integer = oRows.First(Function(r) CStr(GetValue(r, "NAME")) = "USR_CAN_EXPORT_TO_EXCELL").Index
            g.Focus()
            g.CurrentCell = CellOf(grd, iRow, "VALUE")
            g.BeginEdit(True)
            Dim lst As ListBox = grd.Controls.OfType(Of ListBox)().First(Function(l) l.Visible)
            Dim oRect As Drawing.Rectangle = lst.GetItemRectangle(lst.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString() = "DA"))
            Dim lParam As New IntPtr((oRect.Y + oRect.Height \ 2) * 65536 + oRect.X + 5)
            For Each iMsg As Integer In {&H201, &H202}
                WndProc.Invoke(lst, New Object() {Message.Create(lst.Handle, iMsg, New IntPtr(If(iMsg = &H201, 1, 0)), lParam)})
            Next
            Application.DoEvents()
            Assert.Equal(True, GetValue(grd.Rows(iRow), "VALUE"))

            Dim iOther As Integer = oRows.First(Function(x) CStr(GetValue(x, "NAME")) = "USR_IS_ADMIN").Index
            g.CurrentCell = CellOf(grd, iOther, "VALUE")
            g.BeginEdit(True)
            g.EditingControl.Text = "X"
            ' after the box's OK, the form activated again ends the edit on the DataGridView's leave and on the grid's
            Dim lShown As List(Of String) = MessageBoxesOf(Sub()
                                                                grd.PerformAction(UltraGridAction.ExitEditMode)
                                                                g.EndEdit()
                                                                grd.UpdateData()
                                                            End Sub)
            Assert.Equal({"Error"}, lShown)
            Assert.Equal(False, GetValue(grd.Rows(iOther), "VALUE"))
        End Using
    End Sub

    ' The viewer's "save to Excel" writes the grid through the save dialog; the file holds its cells.
    <Fact>
    Public Sub GridIsExportedToExcelThroughTheSaveDialog()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "grid_" & Guid.NewGuid().ToString("N") & ".xls")
        Dim dt As New DataTable
        dt.Columns.Add("SIFRA")
        dt.Columns.Add("NAZIV")
        dt.Columns.Add("CIJENA", GetType(Decimal))
        dt.Rows.Add("A1", "Vijak", 1.5D)
        dt.Rows.Add("A2", "Matica", 0.75D)
        Dim lShown As List(Of String)
        Using oAnswer As New Timer With {.Interval = 300}
            ' The save dialog gets the file name typed in and its Save button pressed.
            AddHandler oAnswer.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                             If f.GetType().Name = "DialogForm" Then
                                                 Dim all = AllControls(f)
                                                 all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sFile
                                                 all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                                             End If
                                         Next
                                     End Sub
            oAnswer.Start()
            lShown = MessageBoxesOf(Sub()
            Using frm As New frm_DBF_VIEWER
                frm.Show()
                frm.SetData("", dt)
                Application.DoEvents()
                Dim btn = frm.Controls.Find("btnSaveExcel", True)(0)
                CType(btn, Infragistics.Win.Misc.UltraButton).PerformClick()
            End Using
                                    End Sub)
        End Using
        Assert.Equal({"Info"}, lShown)
        Using oBook As New ClosedXML.Excel.XLWorkbook(File.OpenRead(sFile))
            Dim ws = oBook.Worksheet(1)
            Assert.Equal("NAZIV", ws.Cell(1, 2).GetString())
            Assert.Equal("Matica", ws.Cell(3, 2).GetString())
            Assert.Equal(0.75, ws.Cell(3, 3).GetDouble())
        End Using
        File.Delete(sFile)
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each x As Control In c.Controls
            l.Add(x)
            l.AddRange(AllControls(x))
        Next
        Return l
    End Function

End Class

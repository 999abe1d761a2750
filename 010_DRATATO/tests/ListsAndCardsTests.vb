Imports System.Reflection
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinSchedule

''' <summary>
''' The partner and contact lists as a user works them: the columns share the list's width also
''' after Osvježi; a birthday picked from the new contact's drop-down calendar, and the card goes on
''' taking clicks until it is saved.
''' </summary>
Public Class ListsAndCardsTests
    Implements IClassFixture(Of StartDatabase)

    Public Sub New(ByVal oDB As StartDatabase)
        G_ConString = oDB.ConnString
        G_Korisnik_Logged = New BASE_User(1)
        G_Postavke_LOCAL = New BASE_Postavke_Local With {.GRID_FONT_SIZE = 8}
        Assert.Empty(MessageBoxesOf(Sub() LoadPostavkeDB()))
    End Sub

    <Fact>
    Public Sub ColumnsFillTheListAfterRefresh()
        Using frm As New frm_BASE_CompanyList(0, False)
            frm.Show()
            Find(Of Button)(frm, "btnRefresh").PerformClick()
            Application.DoEvents()
            Dim g As DataGridView = frm.grdItems.Controls.OfType(Of DataGridView)().First()
            Dim lShown As List(Of DataGridViewColumn) = g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).ToList()
            Assert.Equal(7, lShown.Count)
            Assert.True(lShown.Sum(Function(c) c.Width) > g.ClientSize.Width * 0.9, String.Join(", ", lShown.Select(Function(c) c.HeaderText & " " & c.Width)))
            ' Naziv (250) stays the widest, Pošt. broj (70) the narrowest.
            Assert.Equal("Naziv", lShown.OrderByDescending(Function(c) c.Width).First().HeaderText)
            Assert.Equal("Pošt. broj", lShown.OrderBy(Function(c) c.Width).First().HeaderText)
        End Using
    End Sub

    ''' <summary>
    ''' Mono's window-system layer: the focused window, and a left click on a control as the X
    ''' server hands it to the window's message loop (a click raised on the control itself would not
    ''' pass that loop).
    ''' </summary>
    Private Shared ReadOnly m_tXplat As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")

    Private Shared Function FocusedControl() As Control
        Return Control.FromHandle(CType(m_tXplat.GetMethod("GetFocus", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing), IntPtr))
    End Function

    Private Shared Sub PostClick(ByVal c As Control)
        Dim tMsg As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")
        Dim mi As MethodInfo = m_tXplat.GetMethod("PostMessage", BindingFlags.NonPublic Or BindingFlags.Static, Nothing, {GetType(IntPtr), tMsg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
        mi.Invoke(Nothing, {c.Handle, [Enum].ToObject(tMsg, &H201), New IntPtr(1), New IntPtr(5 << 16 Or 5)})
        mi.Invoke(Nothing, {c.Handle, [Enum].ToObject(tMsg, &H202), IntPtr.Zero, New IntPtr(5 << 16 Or 5)})
    End Sub

    ' The new contact's birthday picked from its drop-down calendar (its Danas button), then a click
    ' into the name: the card goes on (no box) and stores the contact with that birthday.
    <Fact>
    Public Sub BirthdayPickedFromTheCalendarIsSaved()
        Dim sSurname As String = "Kalendar " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim iStep As Integer
        Dim lBoxes As List(Of String)
        Using frm As New frm_BASE_ContactList(0, "", False), oTimer As New Timer With {.Interval = 200}
            frm.Show()
            AddHandler oTimer.Tick, Sub()
                                        Dim card As frm_BASE_Contact_FOOL = Application.OpenForms.OfType(Of frm_BASE_Contact_FOOL).FirstOrDefault(Function(f) f.Visible)
                                        If card Is Nothing Then Return
                                        iStep += 1
                                        Dim cal As UltraCalendarCombo = Find(Of UltraCalendarCombo)(card, "datBirthday")
                                        If iStep = 1 Then
                                            cal.DroppedDown = True
                                        ElseIf iStep = 2 Then
                                            Dim oMonth As Control = FocusedControl()
                                            oMonth.Parent.Controls.OfType(Of Button).Single(Function(b) b.Text = "Danas").PerformClick()
                                            PostClick(Find(Of Control)(card, "txtName"))
                                        ElseIf iStep = 4 Then
                                            Find(Of Control)(card, "txtName").Text = "Iva"
                                            Find(Of Control)(card, "txtFamilyName").Text = sSurname
                                            Find(Of Button)(card, "btnSave").PerformClick()
                                        ElseIf iStep = 5 Then
                                            card.Close()
                                        End If
                                    End Sub
            oTimer.Start()
            lBoxes = MessageBoxesOf(Sub() Find(Of Button)(frm, "btnADD").PerformClick())
        End Using
        Assert.Empty(lBoxes)
        Dim dt As DataTable = New DAL_DB_BASE_MODUL(G_ConString).BASE_Contacts_GetByFilter(New BASE_FILTER)
        Dim oRow As DataRow = Assert.Single(dt.Rows.Cast(Of DataRow).Where(Function(r) CStr(r("Kontakt")).Contains(sSurname)))
        Assert.Equal(Date.Today, CDate(oRow("BIRTHDATE")).Date)
    End Sub

End Class

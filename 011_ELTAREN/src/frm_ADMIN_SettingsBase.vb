Imports System.Reflection

''' <summary>
''' Common frame of the small settings screens (frm_ADMIN_ISPIS_POS, _MALOPRODAJA, _FISKALIZACIJA_MP,
''' frm_Admin_Offer, _SYSTEM_RECEPTI, _SYSTEM_PROJEKTI, _VAGA and the connector screens): each field is a
''' member of a settings object (a POS settings file object, G_Postavke_LOCAL or G_Postavke_DB) shown as a
''' check box, number, date or text box by the member's type. "Spremi" checks the fields (ValidateData),
''' writes them back (SaveData: local settings to the settings file, DB fields to their DB_SETTINGS column,
''' the POS objects through the screen's own SaveTargets), reloads them and sets IsChanged.
''' </summary>
Public Class frm_ADMIN_SettingsBase
    Inherits System.Windows.Forms.Form

    Public IsChanged As Boolean = False

    Protected Class SettingField
        Public Target As Func(Of Object)
        Public Member As String
        Public Column As String
        Public IsPath As Boolean
        Public IsConnString As Boolean
        Public Ctl As Control
    End Class

    Protected m_Fields As New List(Of SettingField)
    Protected panFields As Panel
    Protected panButtons As FlowLayoutPanel
    Protected m_Y As Integer = 8
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdData As Infragistics.Win.UltraWinGrid.UltraGrid

    Public Sub New()
        Me.New("Postavke")
    End Sub

    Public Sub New(ByVal sTitle As String)
        panFields = New Panel With {.Name = "panFields", .Dock = DockStyle.Top, .AutoScroll = True, .Height = 40}
        panButtons = New FlowLayoutPanel With {.Name = "panButtons", .Dock = DockStyle.Bottom, .Height = 42, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(4)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Size = New Size(104, 30)}
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Size = New Size(104, 30)}
        panButtons.Controls.AddRange(New Control() {btnClose, btnSave})
        Controls.AddRange(New Control() {panFields, panButtons})
        ClientSize = New Size(660, 120)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        MinimizeBox = False
        ShowIcon = False
        Text = sTitle
    End Sub

    ''' <summary>Adds one setting: member of the object fTarget returns; sColumn (DB fields) is its DB_SETTINGS column.</summary>
    Protected Function AddField(ByVal fTarget As Func(Of Object), ByVal sMember As String, ByVal sCaption As String,
                                Optional ByVal sColumn As String = Nothing, Optional ByVal bPath As Boolean = False,
                                Optional ByVal bConnString As Boolean = False) As Control
        Dim f As New SettingField With {.Target = fTarget, .Member = sMember, .Column = sColumn, .IsPath = bPath, .IsConnString = bConnString}
        Dim t As Type = MemberType(fTarget(), sMember)
        Dim ctl As Control
        If t Is GetType(Boolean) Then
            ctl = New CheckBox With {.Text = sCaption, .Location = New Point(10, m_Y), .Size = New Size(560, 24)}
        Else
            panFields.Controls.Add(New Label With {.Text = sCaption & ":", .Location = New Point(10, m_Y + 3), .Size = New Size(250, 22)})
            If t Is GetType(Integer) OrElse t Is GetType(Double) OrElse t Is GetType(Decimal) Then
                ctl = New NumberField With {.Minimum = -1000000, .Maximum = 1000000000, .DecimalPlaces = If(t Is GetType(Integer), 0, 2), .Location = New Point(264, m_Y), .Size = New Size(120, 24)}
            ElseIf t Is GetType(Date) Then
                ctl = New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Location = New Point(264, m_Y), .Size = New Size(160, 24)}
            Else
                ctl = New TextBox With {.Location = New Point(264, m_Y), .Size = New Size(If(bPath, 300, 336), 24)}
                If bPath Then
                    Dim btn As New Button With {.Text = "...", .Tag = ctl, .Location = New Point(568, m_Y - 1), .Size = New Size(32, 26)}
                    AddHandler btn.Click, AddressOf BrowsePath_Click
                    panFields.Controls.Add(btn)
                End If
            End If
        End If
        ctl.Name = "fld" & sMember
        ctl.Tag = f
        f.Ctl = ctl
        panFields.Controls.Add(ctl)
        m_Fields.Add(f)
        m_Y += 30
        Return ctl
    End Function

    ''' <summary>Adds a button to the bottom bar (left of Spremi).</summary>
    Protected Function AddAction(ByVal sText As String, ByVal hClick As EventHandler) As Infragistics.Win.Misc.UltraButton
        Dim b As New Infragistics.Win.Misc.UltraButton With {.Name = "btn" & sText.Replace(" ", ""), .Text = sText, .Size = New Size(130, 30)}
        AddHandler b.Click, hClick
        panButtons.Controls.Add(b)
        Return b
    End Function

    ''' <summary>Adds the result grid under the fields (connector screens).</summary>
    Protected Sub AddGrid()
        grdData = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdData", .Dock = DockStyle.Fill}
        Controls.Add(grdData)
        grdData.BringToFront()
        ClientSize = New Size(Math.Max(ClientSize.Width, 900), 560)
    End Sub

    ''' <summary>Sizes the form to its fields; the constructors of the screens call it last.</summary>
    Protected Sub FinishLayout()
        panFields.Height = Math.Min(m_Y + 8, 520)
        If grdData Is Nothing Then ClientSize = New Size(ClientSize.Width, panFields.Height + panButtons.Height)
    End Sub

    Private Shared Function FindMember(ByVal o As Object, ByVal sMember As String) As MemberInfo
        Dim t As Type = o.GetType()
        Dim fi As FieldInfo = t.GetField(sMember, BindingFlags.Public Or BindingFlags.Instance)
        If fi IsNot Nothing Then Return fi
        Dim pi As PropertyInfo = t.GetProperty(sMember, BindingFlags.Public Or BindingFlags.Instance)
        If pi Is Nothing Then Throw New MissingMemberException(t.Name, sMember)
        Return pi
    End Function

    Private Shared Function MemberType(ByVal o As Object, ByVal sMember As String) As Type
        Dim m As MemberInfo = FindMember(o, sMember)
        Return If(TypeOf m Is FieldInfo, CType(m, FieldInfo).FieldType, CType(m, PropertyInfo).PropertyType)
    End Function

    Protected Shared Function GetMember(ByVal o As Object, ByVal sMember As String) As Object
        Dim m As MemberInfo = FindMember(o, sMember)
        Return If(TypeOf m Is FieldInfo, CType(m, FieldInfo).GetValue(o), CType(m, PropertyInfo).GetValue(o, Nothing))
    End Function

    Protected Shared Sub SetMember(ByVal o As Object, ByVal sMember As String, ByVal v As Object)
        Dim m As MemberInfo = FindMember(o, sMember)
        Dim t As Type = MemberType(o, sMember)
        Dim vt As Object = Convert.ChangeType(v, t)
        If TypeOf m Is FieldInfo Then CType(m, FieldInfo).SetValue(o, vt) Else CType(m, PropertyInfo).SetValue(o, vt, Nothing)
    End Sub

    ''' <summary>Value the control of a field holds now.</summary>
    Protected Function FieldValue(ByVal f As SettingField) As Object
        If TypeOf f.Ctl Is CheckBox Then Return CType(f.Ctl, CheckBox).Checked
        If TypeOf f.Ctl Is NumericUpDown Then Return CType(f.Ctl, NumericUpDown).Value
        If TypeOf f.Ctl Is DateTimePicker Then Return CType(f.Ctl, DateTimePicker).Value
        Return f.Ctl.Text.Trim
    End Function

    Private Sub frm_ADMIN_SettingsBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    ''' <summary>Shows the stored value of every field.</summary>
    Public Overridable Sub LoadData()
        Try
            For Each f As SettingField In m_Fields
                Dim o As Object = f.Target()
                If o Is Nothing Then Continue For
                Dim v As Object = GetMember(o, f.Member)
                If TypeOf f.Ctl Is CheckBox Then
                    CType(f.Ctl, CheckBox).Checked = CBool(If(v, False))
                ElseIf TypeOf f.Ctl Is NumericUpDown Then
                    Dim n As NumericUpDown = CType(f.Ctl, NumericUpDown)
                    n.Value = Math.Min(n.Maximum, Math.Max(n.Minimum, CDec(If(v, 0))))
                ElseIf TypeOf f.Ctl Is DateTimePicker Then
                    Dim d As Date = CDate(If(v, Date.MinValue))
                    CType(f.Ctl, DateTimePicker).Value = If(d < DateTimePicker.MinimumDateTime, Today, d)
                Else
                    f.Ctl.Text = If(v Is Nothing, "", v.ToString)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Reads the system settings (DB_SETTINGS) again and shows them.</summary>
    Public Sub RefreshData()
        Try
            G_Postavke_DB = New BASE_Postavke_System
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        LoadData()
    End Sub

    ''' <summary>Checks the typed values; returns the message of the first mistake, "" when all is right.</summary>
    Protected Overridable Function ValidateData() As String
        For Each f As SettingField In m_Fields
            Dim s As String = If(TypeOf f.Ctl Is TextBox, f.Ctl.Text.Trim, "")
            If s = "" Then Continue For
            If f.IsPath AndAlso Not IO.Directory.Exists(s) Then Return "Mapa '" & s & "' ne postoji!"
            If f.IsConnString Then
                Try
                    Dim cs As New SqlClient.SqlConnectionStringBuilder(s)
                    If CStr(cs.DataSource) = "" Then Return "U vezi na bazu nedostaje poslužitelj (Data Source)!"
                Catch ex As Exception
                    Return "Neispravan niz za spajanje na bazu: " & ex.Message
                End Try
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Writes every field back: DB fields (with a column) to DB_SETTINGS and G_Postavke_DB read again, the
    ''' others into their object; local settings are saved to the settings file; then SaveTargets.
    ''' </summary>
    Protected Overridable Sub SaveData()
        Dim bLocal As Boolean = False, bDB As Boolean = False
        For Each f As SettingField In m_Fields
            Dim o As Object = f.Target()
            If o Is Nothing Then Continue For
            SetMember(o, f.Member, FieldValue(f))
            If f.Column IsNot Nothing Then
                Using conn As New SqlClient.SqlConnection(G_ConString)
                    Dim cmd As New SqlClient.SqlCommand("UPDATE DB_SETTINGS SET " & f.Column & " = @VALUE", conn)
                    cmd.Parameters.AddWithValue("@VALUE", GetMember(o, f.Member))
                    conn.Open()
                    cmd.ExecuteNonQuery()
                End Using
                bDB = True
            ElseIf o Is G_Postavke_LOCAL Then
                bLocal = True
            End If
        Next
        If bLocal Then modFile_SaveObject_Serialized(G_Postavke_LOCAL, G_ApplicationPath & G_ConfigFile)
        SaveTargets()
        If bDB Then G_Postavke_DB = New BASE_Postavke_System
    End Sub

    ''' <summary>Saves the screen's own settings objects (POS settings files); nothing by default.</summary>
    Protected Overridable Sub SaveTargets()
    End Sub

    ''' <summary>Validates and saves; returns False (with the message shown) when a value is refused.</summary>
    Public Function SaveSettings() As Boolean
        Dim sErr As String = ValidateData()
        If sErr <> "" Then
            MessageBox.Show(sErr, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Try
            SaveData()
            IsChanged = True
            LoadData()
            MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveSettings()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub BrowsePath_Click(sender As Object, e As EventArgs)
        Dim txt As TextBox = CType(CType(sender, Button).Tag, TextBox)
        Using fbr As New FolderBrowserDialog With {.SelectedPath = txt.Text}
            If fbr.ShowDialog = DialogResult.OK Then txt.Text = fbr.SelectedPath
        End Using
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    ''' <summary>The control of a field, by member name.</summary>
    Protected Function FieldControl(ByVal sMember As String) As Control
        For Each f As SettingField In m_Fields
            If f.Member = sMember Then Return f.Ctl
        Next
        Return Nothing
    End Function

    Protected dtpFrom As DateTimePicker
    Protected dtpTo As DateTimePicker

    ''' <summary>Adds the period (from - to, this month by default) of the connector screens.</summary>
    Protected Sub AddDateRange()
        panFields.Controls.Add(New Label With {.Text = "Razdoblje od - do:", .Location = New Point(10, m_Y + 3), .Size = New Size(250, 22)})
        dtpFrom = New DateTimePicker With {.Name = "dtpFrom", .Format = DateTimePickerFormat.Short, .Location = New Point(264, m_Y), .Size = New Size(120, 24), .Value = New Date(Today.Year, Today.Month, 1)}
        dtpTo = New DateTimePicker With {.Name = "dtpTo", .Format = DateTimePickerFormat.Short, .Location = New Point(392, m_Y), .Size = New Size(120, 24), .Value = Today}
        panFields.Controls.AddRange(New Control() {dtpFrom, dtpTo})
        m_Y += 30
    End Sub

    ''' <summary>The period as a filter (DateTo to the end of its day); Nothing, with a message, when "from" is after "to".</summary>
    Protected Function DateFilter() As BASE_FILTER
        If dtpFrom.Value.Date > dtpTo.Value.Date Then
            MessageBox.Show("Početni datum je veći od završnog!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If
        Dim oFilter As New BASE_FILTER
        oFilter.DateFrom = dtpFrom.Value.Date
        oFilter.DateTo = DRATATO.Mod_Main.DateToMaxHour(dtpTo.Value.Date)
        Return oFilter
    End Function

    ''' <summary>
    ''' Writes a table as a ';'-separated file named sName into the accounting export folder
    ''' (G_Postavke_LOCAL.KNJIGOVODSTVO_FILE_PATH, asked for when not set); returns the file path or "".
    ''' </summary>
    Protected Function ExportTable(ByVal dt As DataTable, ByVal sName As String) As String
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            MessageBox.Show("Nema podataka za izvoz!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return ""
        End If
        Dim sFolder As String = If(G_Postavke_LOCAL.KNJIGOVODSTVO_FILE_PATH, "")
        If sFolder = "" OrElse Not IO.Directory.Exists(sFolder) Then
            Using fbr As New FolderBrowserDialog
                If fbr.ShowDialog <> DialogResult.OK Then Return ""
                sFolder = fbr.SelectedPath
            End Using
        End If
        Dim sPath As String = IO.Path.Combine(sFolder, sName)
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine(String.Join(";", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
        For Each r As DataRow In dt.Rows
            sb.AppendLine(String.Join(";", r.ItemArray.Select(Function(v) If(IsDBNull(v), "", Convert.ToString(v, Globalization.CultureInfo.InvariantCulture).Replace(";", ",").Replace(vbCr, " ").Replace(vbLf, " ")))))
        Next
        IO.File.WriteAllText(sPath, sb.ToString, System.Text.Encoding.UTF8)
        MessageBox.Show("Izvezeno " & dt.Rows.Count & " redaka u " & sPath, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return sPath
    End Function

    ''' <summary>Shows a table in the result grid.</summary>
    Protected Sub ShowResult(ByVal dt As DataTable)
        If grdData Is Nothing Then Exit Sub
        grdData.DataSource = dt
    End Sub

End Class

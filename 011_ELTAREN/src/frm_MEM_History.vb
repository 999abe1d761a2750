' Shows a history of membership records in a grid. The caller hands a DataTable to LoadDATA, which
' binds it to the grid. The grid's InitializeLayout then sets column captions, widths, order and
' date formats, and adds an extra "Aktivnost" column. InitializeRow then fills that column for
' each row and colours the row from its deleted and active flags. Each handler shows its errors in
' a message box instead of passing them on, and Escape closes the window.
Imports System.Windows.Forms
Imports DRATATO

Public Class frm_MEM_History

    ''' <summary>
    ''' Escape closes the window, and every other key is ignored here.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Binding the table raises the grid's layout and row events, so the setup below runs from
    ''' here. An exception is only shown to the user, so the caller cannot tell that loading failed.
    ''' </summary>
    Public Sub LoadDATA(ByVal dtRes As DataTable)
        Try
            Me.grdImputs.DataSource = dtRes
            Me.grdImputs.UpdateData()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdImputs_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdImputs.InitializeLayout
        Try
            mod_GUI.GridSettingsColors(Me.grdImputs, True)
            Me.grdImputs.DisplayLayout.Bands(0).Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' Each call passes a column key, a caption, a width and a position from 0 to 9. Date
            ' columns also get a display format, and text columns pass Nothing.
            mod_GUI.GridSettingsColumns(Me.grdImputs, "MEM_IDENTIFICATION", mod_Language.var_MEM_MemberCardNumber, 100, 0, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdImputs, "KORISNIK_PROMJENIO", "Korisnik izmjenio", 200, 1, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdImputs, "MEM_DATE_MODIFIED", "Datum" & vbCrLf & "izmjene", 90, 2, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            mod_GUI.GridSettingsColumns(Me.grdImputs, "CompanyName", mod_Language.var_MEM_UmbrellaOrganisation, 150, 3, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdImputs, "ContactName", mod_Language.var_MEM_Member, 150, 4, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdImputs, "MTY_NAZIV", mod_Language.var_MEM_MembershipType, 150, 5, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdImputs, "MEM_DATE_VALIDITY_LJECNICKI", mod_Language.var_MEM_DateValidityMedical, 90, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            mod_GUI.GridSettingsColumns(Me.grdImputs, "MEM_DATE_VALIDITY", mod_Language.var_MEM_DateValidity, 90, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            mod_GUI.GridSettingsColumns(Me.grdImputs, "MEM_DATE_SIGNEOUT", mod_Language.var_MEM_DateSignedOut, 90, 8, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            ' "Aktivnost" does not come from the data; it is added so InitializeRow has a cell to
            ' write into. If the layout runs again, the column already exists, so it is only
            ' unhidden and not added a second time.
            If Not grdImputs.DisplayLayout.Bands(0).Columns.Exists("Aktivnost") Then
                grdImputs.DisplayLayout.Bands(0).Columns.Add("Aktivnost")
            Else
                grdImputs.DisplayLayout.Bands(0).Columns("Aktivnost").Hidden = False
            End If
            mod_GUI.GridSettingsColumns(Me.grdImputs, "Aktivnost", mod_Language.var_MEM_Activity, 90, 9, Infragistics.Win.HAlign.Left, Nothing)

            '-----edit----------
            Me.grdImputs.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Me.grdImputs.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False


        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub grdImputs_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdImputs.InitializeRow
        Try
            ' Both flag cells are read directly as Booleans, so the bound table must hold
            ' MEM_DELETED and MEM_IS_ACTIVE columns that convert to True or False. For example,
            ' deleted True and active False gives a red background, white text and "NEAKTIVNA".
            If e.Row.Cells("MEM_DELETED").Value Then
                e.Row.Appearance.BackColor = Color.Red
            End If
            ' The text colour follows activity, so a deleted active entry shows green text on red;
            ' a deleted inactive entry uses white text so it stays readable on red.
            If e.Row.Cells("MEM_IS_ACTIVE").Value Then
                e.Row.Cells("Aktivnost").Value = "AKTIVNA"
                e.Row.Appearance.ForeColor = Color.Green
            Else
                If e.Row.Cells("MEM_DELETED").Value Then
                    e.Row.Appearance.ForeColor = Color.White
                Else
                    e.Row.Appearance.ForeColor = Color.Red
                End If
                e.Row.Cells("Aktivnost").Value = "NEAKTIVNA"
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Background colour and font come from shared global settings.
    ''' </summary>
    Private Sub frm_MEM_History_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.grdImputs.DisplayLayout.Appearance.BackColor = mod_Global.Var_Color_Mode_ReadOnly
        Me.grdImputs.Font = mod_Global.Var_Font_Mode_Edit
    End Sub
End Class

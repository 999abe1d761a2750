''' <summary>
''' Settings of the work-hours module (DB_SETTINGS): saved with RADNI_SATI_POSTAVKE_UPDATE and read
''' back into G_Postavke_DB.
''' </summary>
Public Class frm_RS_Admin_RADNI_SATI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each flag's check box, with the flag's property name in Tag; btnSave_Click writes the boxes
    ''' back to G_Postavke_DB by that name.
    ''' </summary>
    Protected m_Boxes As New List(Of CheckBox)
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        Me.New(New String(,) {{"RS_BILL_BLOCK_IF_EXPECTED_DATE_REACHED", "Blokiraj račun kad je prošlo očekivano vrijeme završetka"},
                              {"RS_BILL_BLOCK_IF_NOT_LOGGRD", "Blokiraj račun ako djelatnik nije prijavljen"},
                              {"RS_EXPECTED_DATE_END_MANDATOTY", "Očekivano vrijeme završetka obavezno"},
                              {"RS_IS_RESOURSE_MANDATORY", "Resurs obavezan"}}, "Postavke - radni sati")
    End Sub

    ''' <summary>One check box per DB_SETTINGS flag (name, caption).</summary>
    Protected Sub New(aFlags As String(,), sTitle As String)
        ' Row i is placed 28 pixels below the one before (row 0 at y 12, row 3 at y 96), and its
        ' state is read late-bound by name, so every flag name must be a readable property of
        ' G_Postavke_DB that converts to Boolean.
        For i = 0 To aFlags.GetUpperBound(0)
            Dim cb As New CheckBox With {.Name = "cb" & aFlags(i, 0), .Tag = aFlags(i, 0), .Text = aFlags(i, 1), .Location = New Point(12, 12 + i * 28), .Size = New Size(420, 24)}
            cb.Checked = CBool(CallByName(G_Postavke_DB, aFlags(i, 0), CallType.Get))
            m_Boxes.Add(cb)
            Controls.Add(cb)
        Next
        ' The buttons go under the last box: with four flags y = 20 + 4 * 28 = 132, so the client
        ' area is 172 high.
        Dim y As Integer = 20 + (aFlags.GetUpperBound(0) + 1) * 28
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(232, y), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(336, y), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {btnSave, btnClose})
        ClientSize = New Size(444, y + 40)
        StartPosition = FormStartPosition.CenterParent
        Text = sTitle
    End Sub

    ''' <summary>
    ''' Overridable, so a derived form stores the same G_Postavke_DB through its own update call.
    ''' </summary>
    Protected Overridable Sub SaveSettings(oDB As DAL_DB_BASE_MODUL)
        oDB.RADNI_SATI_POSTAVKE_UPDATE(G_Postavke_DB)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            For Each cb In m_Boxes
                ' The flags are written into G_Postavke_DB before the save so the update sends
                ' them; if the save then throws, the error is shown, the form stays open and the
                ' flags already written remain in G_Postavke_DB.
                CallByName(G_Postavke_DB, CStr(cb.Tag), CallType.Let, cb.Checked)
            Next
            SaveSettings(New DAL_DB_BASE_MODUL(G_ConString))
            LoadPostavkeDB()
            MessageBox.Show("Postavljeno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class

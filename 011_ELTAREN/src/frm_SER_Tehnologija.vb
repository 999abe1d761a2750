''' <summary>
''' Technology (kind of work of an operation) card: name, group, active, and the hourly prices of the
''' work (VPC sale, NC cost). SetMode(3) starts a new one; LoadData edits a stored one. "Spremi"
''' inserts or updates m_Tehnlogija and sets ISChanged; a technology without a name is refused.
''' </summary>
Public Class frm_SER_Tehnologija
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only after Insert or Update succeeds, just before the form closes. A caller can
    ''' read it after the dialog returns to decide whether to reload its own data.
    ''' </summary>
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' LoadData replaces this object. btnGrupa_Click writes the group into it as soon as one is
    ''' picked, while btnSave_Click writes the other fields only when saving. Closing without saving
    ''' can therefore still leave a new group on the object that was passed to LoadData.
    ''' </summary>
    Public m_Tehnlogija As New SER_Tehnologija
    Friend WithEvents txtNaziv As TextBox
    Friend WithEvents lblGrupa As Label
    Friend WithEvents btnGrupa As Button
    Friend WithEvents chkActive As CheckBox
    Friend WithEvents neVPC As NumericUpDown
    Friend WithEvents neNC As NumericUpDown
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        txtNaziv = New TextBox With {.Name = "txtNaziv", .Location = New Point(150, 12), .Size = New Size(280, 24)}
        lblGrupa = New Label With {.Name = "lblGrupa", .Location = New Point(150, 48), .Size = New Size(240, 22), .BorderStyle = BorderStyle.FixedSingle}
        btnGrupa = New Button With {.Name = "btnGrupa", .Text = "...", .Location = New Point(396, 45), .Size = New Size(34, 26)}
        chkActive = New CheckBox With {.Name = "chkActive", .Text = "Aktivna", .Location = New Point(150, 80), .Size = New Size(200, 24), .Checked = True}
        ' Both price fields keep two decimals and stop at 1,000,000. LoadData raises a negative
        ' stored price to 0 before it assigns the value.
        neVPC = New NumberField With {.Name = "neVPC", .DecimalPlaces = 2, .Maximum = 1000000, .Location = New Point(150, 112), .Size = New Size(120, 24)}
        neNC = New NumberField With {.Name = "neNC", .DecimalPlaces = 2, .Maximum = 1000000, .Location = New Point(150, 144), .Size = New Size(120, 24)}
        Controls.Add(New Label With {.Text = "Naziv:", .Location = New Point(10, 15), .Size = New Size(135, 22)})
        Controls.Add(New Label With {.Text = "Grupa:", .Location = New Point(10, 50), .Size = New Size(135, 22)})
        Controls.Add(New Label With {.Text = "Cijena sata (VPC):", .Location = New Point(10, 115), .Size = New Size(135, 22)})
        Controls.Add(New Label With {.Text = "Cijena sata (NC):", .Location = New Point(10, 147), .Size = New Size(135, 22)})
        btnSave = New Infragistics.Win.Misc.UltraButton With {.Name = "btnSave", .Text = "Spremi", .Location = New Point(230, 184), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(334, 184), .Size = New Size(96, 30)}
        Controls.AddRange(New Control() {txtNaziv, lblGrupa, btnGrupa, chkActive, neVPC, neNC, btnSave, btnClose})
        ClientSize = New Size(442, 224)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        Text = "Tehnologija"
    End Sub

    ''' <summary>3 starts a new technology.</summary>
    Public Sub SetMode(ByVal iMode As Integer)
        ' A new technology is created with IS_ACTIVE True, so the checkbox starts ticked. Any
        ' other mode does nothing, and the form keeps its current object.
        If iMode = 3 Then LoadData(New SER_Tehnologija With {.IS_ACTIVE = True})
    End Sub

    Public Sub LoadData(ByVal oTehnologija As SER_Tehnologija)
        m_Tehnlogija = oTehnologija
        ' A null name or group name shows as an empty text, not as an error.
        txtNaziv.Text = If(m_Tehnlogija.NAZIV, "")
        lblGrupa.Text = If(m_Tehnlogija.GRUPA_NAZIV, "")
        chkActive.Checked = m_Tehnlogija.IS_ACTIVE
        ' Example: a stored VPC price of -5 shows as 0. Because btnSave_Click writes the control
        ' value back, saving then stores 0.
        neVPC.Value = CDec(Math.Max(0, m_Tehnlogija.TEH_PRICE_USER_SAT_VPC))
        neNC.Value = CDec(Math.Max(0, m_Tehnlogija.TEH_PRICE_USER_SAT_NC))
    End Sub

    Private Sub btnGrupa_Click(sender As Object, e As EventArgs) Handles btnGrupa.Click
        Try
            Dim frm As New frm_ITEM_LIST(True, frm_ITEM_LIST.eLists.TEHNOLOGIJA_GRUPE, False)
            ' Cancelling, or a chosen ID of 0 or less, leaves the current group untouched.
            If frm.ShowDialog = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                m_Tehnlogija.GRUPA_ID = frm.CHOSED_ID
                m_Tehnlogija.GRUPA_NAZIV = frm.CHOSED_NAME
                lblGrupa.Text = frm.CHOSED_NAME
            End If
            ' Dispose is reached only when no exception was thrown above.
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A name made only of spaces counts as empty. The form stays open and focus returns to the
        ' name box.
        If txtNaziv.Text.Trim = "" Then
            MessageBox.Show("Unesite naziv!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ActiveControl = txtNaziv
            Exit Sub
        End If
        Try
            m_Tehnlogija.NAZIV = txtNaziv.Text.Trim
            m_Tehnlogija.IS_ACTIVE = chkActive.Checked
            ' The decimal control values are stored as Double on the object.
            m_Tehnlogija.TEH_PRICE_USER_SAT_VPC = CDbl(neVPC.Value)
            m_Tehnlogija.TEH_PRICE_USER_SAT_NC = CDbl(neNC.Value)
            ' An ID above 0 means the row is already stored, so it is updated. An ID of 0 or below
            ' is inserted.
            If m_Tehnlogija.ID > 0 Then m_Tehnlogija.Update() Else m_Tehnlogija.Insert()
            ' If Insert or Update throws, the form stays open and ISChanged keeps its previous
            ' value.
            ISChanged = True
            Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' KeyPreview is set in the constructor, so the form sees Escape first and closes from
    ''' whichever field has focus.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class

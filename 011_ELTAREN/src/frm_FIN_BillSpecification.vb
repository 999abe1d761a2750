' Edits one bill specification in place. LoadData must run before the form loads, because the Load
' handler reads m_Item.NU_ID and m_Item.BS_TAX_ID to preselect the payment-device and tax combos.
' Saving validates the inputs, copies every control back into m_Item, calls Update and only then
' sets ISChanged, so the caller sees a change only after a successful update.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Bill specification card (FIN_BillSpecification, frm_ITEM_LIST type 56): name, print text, default description,
''' where it applies (incoming / outgoing bills), active flag, zero-tax check, payment device and tax. Saving updates
''' the row. ISChanged and m_Item go back to the list.
''' </summary>
Public Class frm_FIN_BillSpecification

    Public ISChanged As Boolean = False
    Public m_Item As New FIN_BillSpecification

    ''' <summary>
    ''' Null text fields show as empty boxes, and the window title is built from the name after that
    ''' substitution.
    ''' </summary>
    Public Sub LoadData(ByVal oItem As FIN_BillSpecification)
        m_Item = oItem
        txtNaziv.Text = If(oItem.NAZIV, "")
        txtIspis.Text = If(oItem.ISPIS, "")
        txtMultiOpis.Text = If(oItem.DEFAULT_DESCRIPTION, "")
        chkURA.Checked = oItem.IS_URA
        chkIRA.Checked = oItem.IS_IRA
        chkActive.Checked = oItem.IS_ACTIVE
        chkTax0.Checked = oItem.CHECK_TAX_0
        Me.Text = "Specifikacija računa: " & txtNaziv.Text
    End Sub

    ''' <summary>
    ''' Inserts a "-" row with value 0 at index 0 of the passed table, so an item whose ID is 0
    ''' preselects "-". The caller's DataTable itself gains that row.
    ''' </summary>
    Private Shared Sub FillCombo(ByVal cmb As ComboBox, ByVal dt As DataTable, ByVal sValue As String, ByVal sDisplay As String, ByVal iSelected As Integer)
        Dim oRow As DataRow = dt.NewRow
        oRow(sValue) = 0
        oRow(sDisplay) = "-"
        dt.Rows.InsertAt(oRow, 0)
        cmb.DropDownStyle = ComboBoxStyle.DropDownList
        cmb.DisplayMember = sDisplay
        cmb.ValueMember = sValue
        cmb.DataSource = dt
        cmb.SelectedValue = iSelected
    End Sub

    ''' <summary>
    ''' No selection and DBNull both map to 0, the same value as the "-" row. Either way Save stores
    ''' 0 for no device or no tax.
    ''' </summary>
    Private Shared Function ComboID(ByVal cmb As ComboBox) As Integer
        If cmb.SelectedValue Is Nothing OrElse IsDBNull(cmb.SelectedValue) Then Return 0
        Return CInt(cmb.SelectedValue)
    End Function

    Private Sub frm_FIN_BillSpecification_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Var_Color_FormBackground
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            FillCombo(cmbNU, New DAL_DB_FINANCE(G_ConString).BASE_NAPLATNIUREDJAJ_GetAll(Nothing), "NU_ID", "NU_NAME", m_Item.NU_ID)
            FillCombo(cmbTax, New DRATATO.DAL_DB_BASE_MODUL(G_ConString).BASE_TAXES_GetAll(), "TAX_ID", "TAX_NAME", m_Item.BS_TAX_ID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Saves the specification; refuses an empty name and one that applies to neither kind of bill.</summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If txtNaziv.Text.Trim = "" Then
                MessageBox.Show("Unesite naziv!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNaziv.Focus()
                Exit Sub
            End If
            ' Either flag or both may be set; only the case where both are cleared is refused.
            If Not chkURA.Checked And Not chkIRA.Checked Then
                MessageBox.Show("Odaberite vrijedi li za ulazne ili izlazne račune!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Item.NAZIV = txtNaziv.Text.Trim
            m_Item.ISPIS = txtIspis.Text.Trim
            ' The description is stored untrimmed, unlike the name and print text, so its leading
            ' and trailing whitespace and line breaks are kept.
            m_Item.DEFAULT_DESCRIPTION = txtMultiOpis.Text
            m_Item.IS_URA = chkURA.Checked
            m_Item.IS_IRA = chkIRA.Checked
            m_Item.IS_ACTIVE = chkActive.Checked
            m_Item.CHECK_TAX_0 = chkTax0.Checked
            m_Item.NU_ID = ComboID(cmbNU)
            m_Item.BS_TAX_ID = ComboID(cmbTax)
            ' If Update throws, the catch shows the message, ISChanged stays False and the form
            ' stays open for another try.
            m_Item.Update()
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

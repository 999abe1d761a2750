#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Article placed in a touch group (FIN_ArticalGrupaTOUCH_ARTICAL_ITEM): shows article and group, edits the
''' button order and colour. ISChanged and m_ATG_Item go back to frm_ITEM_LIST.
''' </summary>
Public Class frm_FIN_ArticalTouchGroupItem

    Public ISChanged As Boolean = False
    Public m_ATG_Item As New FIN_ArticalGrupaTOUCH_ARTICAL_ITEM

    Public Sub LoadData(ByVal oItem As FIN_ArticalGrupaTOUCH_ARTICAL_ITEM)
        m_ATG_Item = oItem
        lblArtikal.Text = If(oItem.ARTIKAL_NAME, "")
        lblGrupa.Text = If(oItem.TOUCH_GROUP_NAME, "")
        txtOrder.Text = oItem.ORDER.ToString
        lblColor.BackColor = If(oItem.COLOR = 0, Color.Empty, Color.FromArgb(oItem.COLOR))
    End Sub

    Private Sub frm_FIN_ArticalTouchGroupItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

    Private Sub btnColor_Click(sender As Object, e As EventArgs) Handles btnColor.Click
        Dim dlg As New ColorDialog
        If m_ATG_Item.COLOR <> 0 Then dlg.Color = Color.FromArgb(m_ATG_Item.COLOR)
        If dlg.ShowDialog() = DialogResult.OK Then
            m_ATG_Item.COLOR = dlg.Color.ToArgb
            lblColor.BackColor = dlg.Color
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>Saves order and colour; refuses an order that is not a whole number.</summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim iOrder As Integer
            If Not Integer.TryParse(txtOrder.Text.Trim, iOrder) Then
                MessageBox.Show("Redoslijed mora biti cijeli broj!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtOrder.Focus()
                Exit Sub
            End If
            m_ATG_Item.ORDER = iOrder
            Dim iID As Integer = m_ATG_Item.ID
            m_ATG_Item.Update()
            ' The update procedure's answer replaces ID; keep the row's own ID for the list's reselect.
            If m_ATG_Item.ID <= 0 Then m_ATG_Item.ID = iID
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

Imports DRATATO

''' <summary>
''' Name and amount editor of the membership debit types (list 50, MEM_ZaduzenjeTip). A system debit
''' type keeps its name; a zero amount is refused.
''' </summary>
Public Class frm_ITEM_NAZIV_IZNOS

    Public Sub New(ByVal iTip As Integer, ByVal sCaptionNaziv As String, ByVal sCaptionIznos As String)
        MyBase.New(iTip, 0, Nothing)
        InitializeComponentIznos()
        lblNaziv.Text = sCaptionNaziv
        lblIznos.Text = sCaptionIznos
        Text = "Vrsta zaduženja"
    End Sub

    Protected Overrides Function NewItem() As Object
        Return New MEM_ZaduzenjeTip With {.IS_ACTIVE = True}
    End Function

    Protected Overrides Sub ShowFields()
        neIznos.Value = CDec(Math.Max(0, CDbl(m_ImputObject.IZNOS)))
        chkActive.Checked = m_ImputObject.IS_ACTIVE
        txtNaziv.ReadOnly = m_ImputObject.ZT_IS_SYSTEM
    End Sub

    Protected Overrides Function ReadFields() As Boolean
        If neIznos.Value <= 0 Then
            MessageBox.Show("Unesite iznos!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ActiveControl = neIznos
            Return False
        End If
        m_ImputObject.IZNOS = CDbl(neIznos.Value)
        m_ImputObject.IS_ACTIVE = chkActive.Checked
        Return True
    End Function

End Class

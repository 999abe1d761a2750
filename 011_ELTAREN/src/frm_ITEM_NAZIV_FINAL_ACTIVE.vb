Imports DRATATO

''' <summary>
''' Project list item editor (list 27, PROJ_ListItem) for the list kinds 1 and 2 (statuses), with the
''' "final" and "active" flags. An item cannot be final and inactive at once.
''' </summary>
Public Class frm_ITEM_NAZIV_FINAL_ACTIVE

    Public Sub New(ByVal iTip As Integer, ByVal iOptions As Integer)
        MyBase.New(iTip, iOptions, Nothing)
        InitializeComponentFinal()
        Text = "Stavka liste"
    End Sub

    Protected Overrides Sub ShowFields()
        chkFinal.Checked = m_ImputObject.IS_FINAL
        chkActive.Checked = m_ImputObject.IS_ACTIVE
    End Sub

    Protected Overrides Function ReadFields() As Boolean
        If chkFinal.Checked AndAlso Not chkActive.Checked Then
            MessageBox.Show("Završna stavka mora biti aktivna!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        m_ImputObject.IS_FINAL = chkFinal.Checked
        m_ImputObject.IS_ACTIVE = chkActive.Checked
        Return True
    End Function

End Class

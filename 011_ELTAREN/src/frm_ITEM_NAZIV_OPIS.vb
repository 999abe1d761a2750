Imports DRATATO

''' <summary>
''' Name and text editor of the bill descriptions (FIN_BillDescription): list type 6 gives kind 1, 15
''' kind 2, 51 and 62 kind 3. The two captions label the name and the text field.
''' </summary>
Public Class frm_ITEM_NAZIV_OPIS

    Public Sub New(ByVal iTip As Integer, ByVal sCaptionNaziv As String, ByVal sCaptionOpis As String)
        MyBase.New(iTip, 0, Nothing)
        InitializeComponentOpis()
        lblNaziv.Text = sCaptionNaziv
        lblOpis.Text = sCaptionOpis
        Text = "Opis"
    End Sub

    Protected Overrides Function NewItem() As Object
        Dim o As New FIN_BillDescription
        Select Case m_Tip
            Case 15 : o.TIP_ID = 2
            Case 51, 62 : o.TIP_ID = 3
            Case Else : o.TIP_ID = 1
        End Select
        Return o
    End Function

    Protected Overrides Sub ShowFields()
        txtOpis.Text = If(m_ImputObject.OPIS, "")
    End Sub

    Protected Overrides Function ReadFields() As Boolean
        m_ImputObject.OPIS = txtOpis.Text
        Return True
    End Function

End Class

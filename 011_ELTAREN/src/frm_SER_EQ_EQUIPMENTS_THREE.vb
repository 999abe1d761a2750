''' <summary>
''' The equipment tree under a main equipment (vessel): each node's children come from
''' EQUIPMENTS_GetByParentID when the node is opened. As a chose form OK (or a double click) gives
''' CHOSED_ID (EQ_ID) and CHOSED_NAME of the chosen node.
''' </summary>
Public Class frm_SER_EQ_EQUIPMENTS_THREE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Guid.Empty unless the user confirms a node in chose mode.
    ''' </summary>
    Public CHOSED_ID As Guid
    Public CHOSED_NAME As String = ""
    Private m_IsChoseForm As Boolean
    Friend WithEvents tvEquipments As TreeView
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton

    Public Sub New(ByVal oMain As EQ_Equipment, ByVal bIsChoseForm As Boolean)
        m_IsChoseForm = bIsChoseForm
        ' HideSelection False keeps the chosen node highlighted while focus is on the buttons.
        tvEquipments = New TreeView With {.Name = "tvEquipments", .Location = New Point(10, 10), .Size = New Size(460, 420), .HideSelection = False,
                                          .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        ' In browse mode the OK button is hidden, and btnOK_Click also checks m_IsChoseForm, so a
        ' double click cannot choose either.
        btnOK = New Infragistics.Win.Misc.UltraButton With {.Name = "btnOK", .Text = "Odaberi", .Location = New Point(270, 440), .Size = New Size(96, 30),
                                                            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right, .Visible = bIsChoseForm}
        btnCancel = New Infragistics.Win.Misc.UltraButton With {.Name = "btnCancel", .Text = If(bIsChoseForm, "Odustani", "Zatvori"), .Location = New Point(374, 440),
                                                                .Size = New Size(96, 30), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Controls.AddRange(New Control() {tvEquipments, btnOK, btnCancel})
        ClientSize = New Size(480, 480)
        StartPosition = FormStartPosition.CenterParent
        Text = "Oprema"
        ' Without a main equipment, as the main window opens it, the tree stays empty.
        If oMain Is Nothing OrElse oMain.ID = Guid.Empty Then Exit Sub
        Text = "Oprema - " & oMain.NAME_FOOL
        Dim oRoot As TreeNode = tvEquipments.Nodes.Add(oMain.NAME_FOOL)
        ' The node's Tag carries the equipment Guid, which AddChildren passes as the parent ID.
        oRoot.Tag = oMain.ID
        AddChildren(oRoot)
        oRoot.Expand()
    End Sub

    ''' <summary>Fills the node's children (once); each child gets a placeholder when it has children of its own.</summary>
    Private Sub AddChildren(ByVal oNode As TreeNode)
        Try
            ' Clearing first removes the "..." placeholder before the real children are added.
            oNode.Nodes.Clear()
            Dim oDAL As New DAL_DB_SERVIS(G_ConString)
            For Each oRow As DataRow In oDAL.EQUIPMENTS_GetByParentID(CType(oNode.Tag, Guid)).Rows
                Dim oChild As TreeNode = oNode.Nodes.Add(GetStringValue(oRow, "EQUIPMENT_NAME"))
                oChild.Tag = CType(GetValue(oRow, "EQ_ID"), Guid)
                ' Every child gets a placeholder whose Tag is Nothing, which makes it expandable.
                ' A child with no children of its own shows an empty list once it is opened.
                oChild.Nodes.Add("...")
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub tvEquipments_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles tvEquipments.BeforeExpand
        ' Only a node holding a single Tag-less placeholder is loaded. Once loaded, real children
        ' carry a Guid Tag, so later expansions skip the database.
        If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Tag Is Nothing Then AddChildren(e.Node)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Placeholder nodes have no Tag, so selecting one cannot return a Guid.
        If tvEquipments.SelectedNode Is Nothing OrElse tvEquipments.SelectedNode.Tag Is Nothing OrElse Not m_IsChoseForm Then Exit Sub
        CHOSED_ID = CType(tvEquipments.SelectedNode.Tag, Guid)
        CHOSED_NAME = tvEquipments.SelectedNode.Text
        ' Setting DialogResult closes the modal dialog with OK.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub tvEquipments_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvEquipments.NodeMouseDoubleClick
        ' Makes the clicked node the selection before reusing the OK logic.
        tvEquipments.SelectedNode = e.Node
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

End Class

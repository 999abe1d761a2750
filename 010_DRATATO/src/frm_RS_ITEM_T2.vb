''' <summary>
''' A work-hours entry of type 2 (a shift booked on a resource, e.g. from the reservations
''' calendar): the same card as frm_RS_ITEM_T1, opened with the entry and its mode.
''' </summary>
Public Class frm_RS_ITEM_T2
    Inherits frm_RS_ITEM_T1

    Public Sub New()
        MyBase.New()
        Text = "Smjena"
    End Sub

    Public Sub New(oItem As RS_Item, iMode As Integer)
        Me.New()
        If oItem.TYPE_ID = 0 Then oItem.TYPE_ID = 2
        LoadData(oItem, iMode)
    End Sub

End Class

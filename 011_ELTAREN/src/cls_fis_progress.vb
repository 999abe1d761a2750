''' <summary>
''' Holds one progress report: the current item, its position against a maximum, the object being
''' sent and error text. The copy constructor copies all five fields from another instance, with
''' ObjSend copied as a reference.
''' </summary>
Public Class cls_fis_progress
    Public Curent_Item As String
    Public Counter_Curent As Integer
    Public Counter_MAX As Integer
    Public ObjSend As Object
    Public ErrorText As String
    Sub New()
    End Sub
    Sub New(inObj As cls_fis_progress)
        Curent_Item = inObj.Curent_Item
        Counter_Curent = inObj.Counter_Curent
        Counter_MAX = inObj.Counter_MAX
        ObjSend = inObj.ObjSend
        ErrorText = inObj.ErrorText
    End Sub
End Class

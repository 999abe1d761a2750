''' <summary>
''' Drawing of an operation (its picture stored with the operation): the picture editor of
''' frm_PictureEdit.
''' </summary>
Public Class frm_ALATI_PictureEdit_DB
    Inherits frm_PictureEdit

    Public Sub New(ByVal oImage As Image)
        MyBase.New(oImage)
        Name = "frm_ALATI_PictureEdit_DB"
        Text = "Crtež operacije"
    End Sub

End Class

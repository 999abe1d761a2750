''' <summary>
''' A small value carrier: the ID behind a list item (value lists of articles and taxes hold one
''' per item) and the pair of records that the duplicate eliminators join.
''' </summary>
Public Class BASE_IMPUT

    Public Property ID As Integer
    Public Property CompanyOrig_ID As Integer
    Public Property CompanyDuplicate_ID As Integer
    Public Property ContactOrig_ID As Guid = Guid.Empty
    Public Property ContactDuplicate_ID As Guid = Guid.Empty

    Public Sub New()
    End Sub

    Public Sub New(ByVal iID As Integer)
        ID = iID
    End Sub

End Class

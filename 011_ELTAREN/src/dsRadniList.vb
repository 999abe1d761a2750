Partial Class dsRadniList
End Class

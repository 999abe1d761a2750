Partial Class dsRUC
End Class

Partial Class DataTables_CAMP
End Class

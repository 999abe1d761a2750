Partial Class dsRacuniLista
End Class

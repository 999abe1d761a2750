Partial Class dsArtikliRacun


End Class

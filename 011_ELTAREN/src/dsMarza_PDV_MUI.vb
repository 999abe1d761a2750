Partial Class dsMarza_PDV_MUI
    Partial Class dt_MARZA_UIDataTable

    End Class

End Class

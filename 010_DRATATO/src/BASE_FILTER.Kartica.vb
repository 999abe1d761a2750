''' <summary>Kinds of the customer / supplier card (BASE_FILTER.INDEX for IZV_FIN_KARTICA_KUPCA).</summary>
Partial Public Class BASE_FILTER

    Public Enum KARTICA_TYPE
        KARTICA_KUPCA_DOBAVLJACA = 0
        KARTICA_KUPCA = 1
        KARTICA_DOBAVLJACA = 2
    End Enum

End Class

Option Strict Off
Option Explicit On

Partial Public Class RN

    Partial Public Class dtSKL_DOKDataTable

        Public Event dtSKL_DOKRowChanging As dtSKL_DOKRowChangeEventHandler

        Public Event dtSKL_DOKRowChanged As dtSKL_DOKRowChangeEventHandler

        Public Event dtSKL_DOKRowDeleting As dtSKL_DOKRowChangeEventHandler

        Public Event dtSKL_DOKRowDeleted As dtSKL_DOKRowChangeEventHandler

    End Class

End Class

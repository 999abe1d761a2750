Option Strict Off
Option Explicit On

Partial Class dsServisniNalog

    Partial Public Class dtSN_ARTIKLIDataTable

        Public Event dtSN_ARTIKLIRowChanging As dtSN_ARTIKLIRowChangeEventHandler

        Public Event dtSN_ARTIKLIRowChanged As dtSN_ARTIKLIRowChangeEventHandler

        Public Event dtSN_ARTIKLIRowDeleting As dtSN_ARTIKLIRowChangeEventHandler

        Public Event dtSN_ARTIKLIRowDeleted As dtSN_ARTIKLIRowChangeEventHandler

    End Class

End Class

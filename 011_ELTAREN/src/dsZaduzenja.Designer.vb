Option Strict Off
Option Explicit On

Public Class dsZaduzenja

End Class

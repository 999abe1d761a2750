' Minimal product shape holding just an Integer id and a String sku, with no behavior.
Imports System.Web.Script.Serialization

Public Class WooProduct
    Public Property id As Integer
    Public Property sku As String

End Class

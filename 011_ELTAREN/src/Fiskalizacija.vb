' Data classes with properties only and no methods. A catalog item holds a list of packaging
' entries. A verification request holds a customer OIB and a list of pppId and packagingId pairs,
' and a bill item carries the same pair along with sale details.
Imports System.Net.Http
Imports Newtonsoft.Json
#Region "Fiskalizacija"
Public Class FIS_KATALOG_ITEM
    Public Property PPPID As Integer
    Public Property PRODUCTNAME As String
    Public Property PRODUCTDESCRIPTION As String
    Public Property REGISTRATIONDATE As String
    Public Property REGISTRATIONENDDATE As String
    ''' <summary>
    ''' Both expiry properties are typed Object, so they accept any value, including Nothing, with
    ''' no type conversion.
    ''' </summary>
    Public Property EXPIRYDATEFORSALEOFSTOCK As Object
    Public Property EXPIRYDATEFORSALEANDUSEOFSTOCK As Object
    Public Property UNITOFMEASURE As String
    Public Property REGISTRATIONOWNER As String
    ''' <summary>
    ''' The list is never created here, so it stays Nothing until assigned.
    ''' </summary>
    Public Property PACKAGING As List(Of FIS_PACKAGING)
End Class
Public Class FIS_PACKAGING
    Public Property ID As Integer
    Public Property TYPE As String
    Public Property REGISTRATIONDATE As String
    Public Property REGISTRATIONENDDATE As String
    Public Property APPROVEDQUANTITY As String
    Public Property USAGETYPECODE As Integer
    Public Property USAGETYPES As List(Of String)
End Class
Public Class FIS_PRODUCT
    Public Property pppId As Integer
    Public Property packagingId As Integer
End Class
Public Class FIS_VERIFIKACIJA
    Public Property customerOib As String
    Public Property products As List(Of FIS_PRODUCT)
End Class
Public Class FIS_BILL_ITEM_SEND
    Public Property pppId As Integer
    Public Property packagingId As Integer
    Public Property oibSeller As String
    Public Property oibCustomer As String
    Public Property oibCompany As String
    Public Property transactionId As String
    ''' <summary>
    ''' This quantity is a String, while the package quantity and price are Double, so its format is
    ''' left to the caller.
    ''' </summary>
    Public Property quantityPerBasicUnitOfMeasure As String
    Public Property quantityPerPackage As Double
    Public Property pricePerPackage As Double
    Public Property dateOfSale As String
End Class
#End Region

''' <summary>
''' Bundles, as public fields with no behavior, a DataSet and DataView, two DataTables, a group
''' level, counts, a total value, filter text, an image, a title, an index and several document
''' objects.
''' </summary>
Public Class FIN_REPORT

    Public DS_IMPUT As DataSet
    Public DV_IMPUT As DataView
    Public GROUP_LEVEL As Integer
    Public COUNT_TOTAL As Double
    Public COUNT_WORKED As Double
    Public VALUE_TOTAL As Double
    Public FILTER_ISPIS As String
    Public IMAGE_1 As Image
    Public DT_TIMPUT As DataTable
    Public DT_TIMPUT_2 As DataTable
    Public RM_DOKUMENT As RM_Document
    Public OFFER As FIN_Offer
    Public INDEX As Integer
    Public REPORT_TITLE As String

    Public SO_NALOG As FIN_SellerOrder
    Public TRANSACTION As FIN_Transaction
    Public SN As SER_Nalog
    Public BL As FIN_Bill

End Class

' Represents one line item of a stock document and moves it between callers and the database
' through DAL_DB_SKL_DOC on G_ConString. A line is built in one of two ways: from a row the caller
' supplies together with its header ID, or by ID through Refresh, which reads a different set of
' SDS_-prefixed columns and keeps the fetched table in dtStavke. Insert and Update send the whole
' object, and on any exception they try once more with a fresh data access object before
' rethrowing. Delete sends only ID. All state lives in public fields that callers set directly
' before saving.
Imports DRATATO.mod_Global
Public Class RM_DocumentStavka
    ''' <summary>
    ''' Each method shown creates its own local DAL_DB_SKL_DOC. In Refresh, the local of the same
    ''' name hides this field, so the field is not assigned there.
    ''' </summary>
    Public oDB As DAL_DB_SKL_DOC
    ''' <summary>
    ''' Refresh sets this to the full table returned for ID, even when that table has no rows.
    ''' </summary>
    Public dtStavke As DataTable
    Public ID As Integer
    Public DOC_ZAGLAVLJE_ID As Integer
    Public DOC_ZAGLAVLJE_LABEL As String
    Public ARTIKAL_ID As Integer
    Public ARTIKAL As String
    Public ARTICAL_SIFRA As String
    Public MJERA As String
    Public MATERIAL_ID As Integer
    Public MATERIAL As String
    Public MATERIAL_SIFRA As String
    Public STAVKA_OPIS As String
    Public PRICE_JED As Double
    Public PRICE_JED_ZAVISNI As Double
    Public PRICE_JED_TOTAL As Double
    Public PRICE_JED_PRODAJNI As Double
    Public PRICE_JED_PRODAJNI_MPC As Double
    Public PRICE_PAKIRANJE As Double
    Public COUNT As Double
    Public DISCOUNT As Double
    Public TAXES_ID As Integer
    Public TAX_value As Double
    Public DELETED As Boolean
    Public PRICE_STAVKA_TOTAL As Double
    Public PP As Double
    Public POVRATNA_NAKNADA_JED As Double
    Public PRICE_JED_VALUTA As Double
    Public NORM_ID As Integer
    Public NORM_NAME As String
    Public SDS_ADDITIONA_DATA As Double

    ''' <summary>
    ''' ID must be set before Refresh, because Refresh looks the line up by it.
    ''' </summary>
    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The caller's row is read with short column names, and the header ID comes from the parameter
    ''' rather than the row; if the row is Nothing, every field keeps its default.
    ''' </summary>
    Public Sub New(oRow As DataRow, iZaglavlje_ID As Integer)

        Try

            If Not oRow Is Nothing Then

                ID = GetValue(oRow, "ID")
                ARTIKAL_ID = GetValue(oRow, "ARTIKAL_ID")
                ' ARTIKAL and MATERIAL both come from the same NAZIV column, so after this
                ' constructor they hold the same text.
                ARTIKAL = GetValue(oRow, "NAZIV")
                MATERIAL_ID = GetValue(oRow, "MATERIAL_ID")
                MATERIAL = GetValue(oRow, "NAZIV")
                STAVKA_OPIS = GetValue(oRow, "OPIS")
                COUNT = GetValue(oRow, "QUANTITY")
                DISCOUNT = GetValue(oRow, "RABAT")
                PRICE_JED = GetValue(oRow, "PRICE")
                PRICE_JED_ZAVISNI = GetValue(oRow, "PRICE_ZAV")
                ' The unit total is the discounted unit price plus the dependent cost, with
                ' DISCOUNT taken as a percentage: price 100, discount 10 and dependent cost 5 give
                ' 100 * 0.9 + 5 = 95.
                PRICE_JED_TOTAL = PRICE_JED * (1 - DISCOUNT / 100) + PRICE_JED_ZAVISNI
                PRICE_JED_PRODAJNI = GetValue(oRow, "PRICE_JED_PRODAJNI")
                PRICE_JED_PRODAJNI_MPC = GetValue(oRow, "PRICE_JED_PRODAJNI_MPC")
                TAXES_ID = GetValue(oRow, "PDV_ID")
                TAX_value = GetValue(oRow, "PDV")
                DOC_ZAGLAVLJE_ID = iZaglavlje_ID
                MJERA = GetValue(oRow, "JED_MJERE")
                DELETED = GetValue(oRow, "DELETED")
                PRICE_PAKIRANJE = GetValue(oRow, "PAK_PRICE")
                ' The line total is taken from the row as it is, not recomputed from COUNT and the
                ' unit total.
                PRICE_STAVKA_TOTAL = GetValue(oRow, "TOTAL")
                PP = GetValue(oRow, "PP")
                POVRATNA_NAKNADA_JED = GetValue(oRow, "PN")
                PRICE_JED_VALUTA = GetValue(oRow, "PRICE_JED_VALUTA")
                NORM_ID = GetValue(oRow, "NORM_ID")
                SDS_ADDITIONA_DATA = GetValue(oRow, "SDS_ADDITIONA_DATA")

            End If

        Catch ex As Exception
            ' The rethrown Exception keeps only the caught message and inner exception, not the
            ' caught exception's type or stack trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub Refresh()

        Dim oDB As New DAL_DB_SKL_DOC(G_ConString)

        Try

            dtStavke = oDB.RM_DOK_STAVKA_GetByID(ID)

            ' When no row matches, every field keeps its earlier value, including ID.
            If (dtStavke.Rows.Count > 0) Then

                ' ID is overwritten with the SDS_ID of the first row returned.
                ID = GetValue(dtStavke.Rows(0), "SDS_ID")
                ARTIKAL_ID = GetValue(dtStavke.Rows(0), "SDS_ART_ID")
                ARTIKAL = GetValue(dtStavke.Rows(0), "ART_NAZIV")
                ARTICAL_SIFRA = GetValue(dtStavke.Rows(0), "ART_SIFRA")
                MATERIAL_ID = GetValue(dtStavke.Rows(0), "SDS_MAT_ID")
                MATERIAL = GetValue(dtStavke.Rows(0), "MAT_NAME")
                MATERIAL_SIFRA = GetValue(dtStavke.Rows(0), "MAT_SIFRA")
                STAVKA_OPIS = GetValue(dtStavke.Rows(0), "SDS_STAVKA_OPIS")
                COUNT = GetValue(dtStavke.Rows(0), "SDS_COUNT")
                PRICE_JED = GetValue(dtStavke.Rows(0), "SDS_PRICE_JED")
                PRICE_JED_ZAVISNI = GetValue(dtStavke.Rows(0), "SDS_PRICE_JED_ZAVISNI")
                ' Here the unit total is read as stored, rather than computed from price, discount
                ' and dependent cost as the row constructor does.
                PRICE_JED_TOTAL = GetValue(dtStavke.Rows(0), "SDS_PRICE_JED_TOTAL")
                DISCOUNT = GetValue(dtStavke.Rows(0), "SDS_DISCOUNT")
                TAXES_ID = GetValue(dtStavke.Rows(0), "SDS_TAX_ID")
                ' TAX_value is reset to 0 on every load instead of being read. NORM_ID, DELETED,
                ' PRICE_JED_PRODAJNI, PRICE_STAVKA_TOTAL and the other fields that only the row
                ' constructor fills keep their earlier values.
                TAX_value = 0
                PRICE_PAKIRANJE = GetValue(dtStavke.Rows(0), "SDS_PRICE_PAKIRANJE")
                DOC_ZAGLAVLJE_ID = GetValue(dtStavke.Rows(0), "SDS_SDZ_ID")
                ' The header label is taken from the OA_OFF_ID column.
                DOC_ZAGLAVLJE_LABEL = GetValue(dtStavke.Rows(0), "OA_OFF_ID")
                MJERA = GetValue(dtStavke.Rows(0), "SDS_MJERA")
                PP = GetValue(dtStavke.Rows(0), "SDS_PP")
                PRICE_JED_VALUTA = GetValue(dtStavke.Rows(0), "SDS_PRICE_JED_VALUTA")
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' The ID returned by the data layer replaces the current ID. If the first attempt throws, the
    ''' insert runs once more with a new data access object, and only the second failure reaches the
    ''' caller, so the first exception is discarded.
    ''' </summary>
    Public Sub Insert()
        Try
            Dim oDB As New DAL_DB_SKL_DOC(G_ConString)
            ID = oDB.RM_DOK_STAVKA_Insert(Me)
        Catch ex As Exception
            Try
                Dim oDB2 As New DAL_DB_SKL_DOC(G_ConString)
                ID = oDB2.RM_DOK_STAVKA_Insert(Me)
            Catch ex2 As Exception
                Throw New Exception(ex2.Message, ex2.InnerException)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' This uses the same single retry as Insert: a first failure is dropped silently, and only an
    ''' exception from the second attempt is rethrown.
    ''' </summary>
    Public Sub Update()
        Try
            Dim oDB As New DAL_DB_SKL_DOC(G_ConString)
            oDB.RM_DOK_STAVKA_Update(Me)
        Catch ex As Exception
            Try
                Dim oDB As New DAL_DB_SKL_DOC(G_ConString)
                oDB.RM_DOK_STAVKA_Update(Me)
            Catch ex2 As Exception
                Throw New Exception(ex2.Message, ex2.InnerException)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Only ID is sent to the data layer, and the object's fields are left as they are.
    ''' </summary>
    Public Sub Delete()

        Dim oDB As New DAL_DB_SKL_DOC(G_ConString)

        Try
            oDB.RM_DOK_STAVKA_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

End Class

' Represents one article line of an incoming bill and loads and saves it through DAL_DB_FINANCE.
' Refresh copies the first row of the lookup by ID into the public fields. Insert stores the
' returned key in ID, while Update and Delete use the fields and ID as they stand. Unlike the bill
' class, no write method reloads afterwards, so looked-up names and computed amounts stay as the
' caller left them until Refresh is called.
Imports DRATATO

Public Class FIN_UlazniRacunArticalItem

    Private m_oDB As DAL_DB_FINANCE
    ''' <summary>
    ''' Keeps the table from the last Refresh. Only its first row is read.
    ''' </summary>
    Private m_dtArtical As DataTable

    Public ID As Int32
    Public BILL As String
    Public BILL_ID As Int32
    Public ArticleID As Int32
    Public ARTIKAL As String

    Public STAVKA_OPIS As String

    Public PRICE As Double
    Public COUNT As Double
    Public DISCOUNT As Double
    Public TAX_USKLADJENJE As Double
    Public TAXES_ID As Integer
    Public TAX_value As Double
    Public STAVKA_TAX As Double
    Public STAVKA_IZNOS As Double

    ''' <summary>
    ''' The line keeps two tax settings. TAXES_ID and TAX_value come from the line's own tax column,
    ''' URA_TAX_ID, while this pair comes from the article's tax column, URA_ART_TAX_ID.
    ''' </summary>
    Public TAXES_ID_ARTICAL As Integer
    Public TAX_value_ARTICAL As Double


    Sub New(ByVal iID As Int32)
        ID = iID
        Refresh()
    End Sub

    Sub New()

    End Sub

    Sub Refresh()
        Dim dbm As New DAL_DB_FINANCE(G_ConString)
        Try
            m_dtArtical = dbm.ULAZNIRACUNARTICALS_GetByID(ID)
            ' With no row found, the fields keep their previous values and no error is raised.
            If m_dtArtical.Rows.Count > 0 Then
                ID = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_ID")
                ArticleID = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_ART_ID")
                ARTIKAL = mod_Global.GetValue(m_dtArtical.Rows(0), "ART_NAZIV")
                COUNT = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_COUNT")
                PRICE = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_PRICE")
                DISCOUNT = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_DISCOUNT")
                TAXES_ID = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_TAX_ID")
                TAX_value = mod_Global.GetValue(m_dtArtical.Rows(0), "TAX_VALUE")

                TAXES_ID_ARTICAL = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_ART_TAX_ID")
                TAX_value_ARTICAL = mod_Global.GetValue(m_dtArtical.Rows(0), "TAX_VALUE_ART")
                BILL_ID = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_UR_ID")
                TAX_USKLADJENJE = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_STAVKA_TAX_USKL")
                STAVKA_TAX = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_STAVKA_TAX")
                ' STAVKA_IZNOS is read from URA_STAVKA_VPC, not from a column with a matching
                ' name.
                STAVKA_IZNOS = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_STAVKA_VPC")

                STAVKA_OPIS = mod_Global.GetValue(m_dtArtical.Rows(0), "URA_STAVKA_OPIS")

            End If
        Catch ex As Exception
            ' Wraps the error the same way as the bill class, passing on only the message and the
            ' InnerException.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Insert()
        Dim dbm As New DAL_DB_FINANCE(G_ConString)
        Try
            ' Only the returned key is stored. No Refresh follows, so computed columns are not
            ' reloaded.
            ID = dbm.ULAZNIRACUN_ARTICALS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Update()
        Dim dbm As New DAL_DB_FINANCE(G_ConString)
        Try
            dbm.ULAZNIRACUN_ARTICALS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Delete()
        Dim dbm As New DAL_DB_FINANCE(G_ConString)
        Try
            ' No return value is checked here, unlike the bill's Delete, which handles -1 and -2.
            dbm.ULAZNIRACUNARTICALS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

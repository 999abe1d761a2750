' Holds one retail price-change document: header fields such as date, creating user, label,
' warehouse and note, plus its header and item tables, read and written through
' DAL_DB_Maloprodaja. Refresh is the single loading path. It reads by the current ID, copies the
' first row of the first result table into the fields, and takes the second table as the items.
' Insert first stores the ID returned by the data layer and then refreshes, and Update also
' refreshes, so after a successful write the fields show what the database returned. The ID
' constructor loads at once; the parameterless one leaves the fields empty for filling before
' Insert.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global

Public Class MP_ZPC
    Public oDB As DAL_DB_MATERIAL
    Public dsAccount As DataSet

    Public ID As Integer
    Public DATUM_DOKUMENTA As Date
    Public USER_ID As Integer  'ID korisnika koji je formirao dokument PCZ_USER_ID
    Public LABEL As String
    Public USER_CREATED As String
    Public CALC_ID As Integer
    Public SDZ_LABEL As String
    Public DESCRIPTION As String
    Public SKL_ID As Integer
    Public SKL_NAME As String

    Public dtStavke As DataTable
    Public dtZaglavlje As DataTable
    Public dtImput As DataTable
    ''' <summary>
    ''' Loads by the current ID. If the header table has no rows, nothing is assigned, so fields and
    ''' tables keep their earlier values. A row in Tables(0) is taken to mean that Tables(1) with
    ''' the items is also present.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try
            Dim dataset As DataSet = oDB.MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByID(ID)
            If dataset.Tables(0).Rows.Count > 0 Then
                ' ID is reassigned from the row, so after Insert it holds the stored key as read
                ' back from the database.
                ID = GetValue(dataset.Tables(0).Rows(0), "PCZ_ID")
                DATUM_DOKUMENTA = GetValue(dataset.Tables(0).Rows(0), "PCZ_DATE")
                USER_ID = GetValue(dataset.Tables(0).Rows(0), "PCZ_USER_ID")
                USER_CREATED = GetValue(dataset.Tables(0).Rows(0), "USER_CREATED")
                CALC_ID = GetValue(dataset.Tables(0).Rows(0), "PCZ_CALC_ID")
                SDZ_LABEL = GetValue(dataset.Tables(0).Rows(0), "SDZ_LABEL")
                LABEL = GetValue(dataset.Tables(0).Rows(0), "PCZ_LABEL")
                SKL_ID = GetValue(dataset.Tables(0).Rows(0), "PCZ_SKL_ID")
                SKL_NAME = GetValue(dataset.Tables(0).Rows(0), "SKL_NAME")
                DESCRIPTION = GetValue(dataset.Tables(0).Rows(0), "ZPC_NAPOMENA")
                dtZaglavlje = dataset.Tables(0)
                dtStavke = dataset.Tables(1)
            End If
        Catch ex As Exception
            ' The rethrown exception keeps the original message and the original's inner
            ' exception, but not the caught exception object itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub
    Public Sub New()
    End Sub
    Public Sub GetCONTRACTTasks()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Insert()
        Dim oDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try
            ' The returned key must be in ID before Refresh runs, because Refresh looks up the
            ' document by ID.
            ID = oDB.PROMJENE_CIJENA_ZAGLAVLJE_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try
            oDB.PROMJENE_CIJENA_ZAGLAVLJE_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try
            Dim iResult As Integer = oDB.PROMJENE_CIJENA_ZAGLAVLJE_Delete(ID)
            ' A result of -1 means the delete was refused; the message says only the last document
            ' may be deleted. For any other result no message is shown, and the object's fields
            ' are left as they were.
            If iResult = -1 Then
                MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg dokumenta!"), _
                    "Info", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

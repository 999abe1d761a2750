''' <summary>
''' DAL_Common, the path of every procedure call of the project, against the SQL stand-in.
''' </summary>
Public Class DalCommonTests
    Implements IClassFixture(Of StartDatabase)

    Private ReadOnly m_DB As StartDatabase

    Public Sub New(ByVal oDB As StartDatabase)
        m_DB = oDB
    End Sub

    ''' <summary>
    ''' Sets the procedure name before InitializeCommand builds the command from it. The returned
    ''' object is not disposed here, so each caller wraps it in Using.
    ''' </summary>
    Private Function Procedure(ByVal sName As String) As DAL_Common
        Dim oDAL As New DAL_Common(m_DB.ConnString)
        oDAL.SQL = sName
        oDAL.InitializeCommand()
        Return oDAL
    End Function

    <Fact>
    Public Sub SettingsRowComesBackThroughFillDataSet()
        Dim ds As New DataSet
        Using oDAL As DAL_Common = Procedure("BASE_DB_SETTINGS_GetAll")
            oDAL.FillDataSet(ds, "DB_SETTINGS")
        End Using
        ' DB_SETTINGS holds exactly one row.
        Assert.Equal(1, ds.Tables("DB_SETTINGS").Rows.Count)
    End Sub

    <Fact>
    Public Sub InsertReturnsNewIdAndTwoResultSetsFillTwoTables()
        Dim iID As Integer
        Using oDAL As DAL_Common = Procedure("BASE_VALUTE_Insert")
            ' AddParameter takes the name, type, size and value, and the size is 0 for the decimal
            ' and integer parameters.
            oDAL.AddParameter("@VAL_NAZIV", SqlDbType.NVarChar, 5, "USD")
            oDAL.AddParameter("@VAL_TECAJ", SqlDbType.Decimal, 0, 1.08D)
            ' The insert procedure's scalar result is the new row's id.
            iID = oDAL.ExecuteScalar()
        End Using
        Assert.True(iID > 0)

        Dim ds As New DataSet
        Using oDAL As DAL_Common = Procedure("BASE_ZIPCODES_GetAll")
            oDAL.FillDataSet(ds, "ZIP")
        End Using
        ' One procedure returning two result sets fills two tables, and the second table has a
        ' DRZ_NAZIV column.
        Assert.Equal(2, ds.Tables.Count)
        Assert.True(ds.Tables(1).Columns.Contains("DRZ_NAZIV"))
    End Sub

    <Fact>
    Public Sub ForeignKeyViolationAndUnknownProcedureReachTheCaller()
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(
            Sub()
                Using oDAL As DAL_Common = Procedure("BASE_DRZAVE_Insert")
                    oDAL.AddParameter("@DRZ_CODE", SqlDbType.NVarChar, 10, "XX")
                    oDAL.AddParameter("@DRZ_NAZIV", SqlDbType.NVarChar, 30, "Nigdjezemska")
                    ' 999999 matches no currency row, so the insert breaks the foreign key and the
                    ' server's error reaches the caller with the constraint name.
                    oDAL.AddParameter("@DRZ_VAL_ID", SqlDbType.Int, 0, 999999)
                    oDAL.ExecuteScalar()
                End Using
            End Sub)
        Assert.Contains("FK_DRZAVE_VALUTE", ex.Message)

        ex = Assert.ThrowsAny(Of Exception)(
            Sub()
                Using oDAL As DAL_Common = Procedure("BASE_NO_SUCH_PROCEDURE")
                    oDAL.ExecuteStoredProcedure()
                End Using
            End Sub)
        ' An unknown procedure fails with its name in the message.
        Assert.Contains("BASE_NO_SUCH_PROCEDURE", ex.Message)
    End Sub

End Class

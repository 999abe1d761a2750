''' <summary>
''' Holds one interest-rate record as public fields and moves it between the database and the UI
''' through cls_DAL_DB. An instance is filled by an ID lookup, by SetRow from a DataRow or grid row,
''' or left empty for the caller to fill. Insert, Update and Delete each open their own cls_DAL_DB
''' and pass the whole object to the matching KAMATNE_STOPE_ call. Every caught exception is
''' rethrown as a new Exception carrying the caught message and the caught exception's
''' InnerException.
''' </summary>
Public Class cls_KamatnaStopa
    Private m_oDB As cls_DAL_DB
    Private m_dtStopa As DataTable

    Public KAM_IZ_PRAVNA As Integer
    Public KAM_STOPA As Double
    Public KAM_DATUM_OD As Date
    Public KAM_DATUM_DO As Date
    Public KAM_ID As Integer

    '------------------------------------------------------------------------------------------------------------
    Public Sub New(ByVal iID As Integer)
        m_oDB = New cls_DAL_DB(G_ConString)

        Try
            m_dtStopa = m_oDB.KAMATNE_STOPE_GetByID(iID)
            ' With no matching row the fields keep their defaults (0, 0.0 and Date's minimum
            ' value) and no exception is raised.
            If m_dtStopa.Rows.Count > 0 Then SetRow(m_dtStopa.Rows(0)) Else Exit Sub
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Sub

    Public Sub New()
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub New(ByVal oRow As DataRow)
        SetRow(oRow)
    End Sub

    Public Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        SetRow(oRow)
    End Sub

    ''' <summary>
    ''' Takes Object so a DataRow and an UltraGridRow go through the same GetValue lookups. Each
    ''' result is converted implicitly to the field's type, and a failed conversion is rethrown.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Object)


        Try
            With Me
                .KAM_ID = GetValue(oRow, "KAM_ID")
                .KAM_DATUM_DO = GetValue(oRow, "KAM_DATUM_DO")
                .KAM_DATUM_OD = GetValue(oRow, "KAM_DATUM_OD")
                .KAM_IZ_PRAVNA = GetValue(oRow, "KAM_IZ_PRAVNA")
                .KAM_STOPA = GetValue(oRow, "KAM_STOPA")

            End With
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub Insert()

        Dim _oDao As New cls_DAL_DB(G_ConString)

        Try
            ' The ID returned by the insert replaces KAM_ID, so the object holds its new ID
            ' afterwards.
            KAM_ID = _oDao.KAMATNE_STOPE_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim _oDao As New cls_DAL_DB(G_ConString)

        Try
            _oDao.KAMATNE_STOPE_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim _oDao As New cls_DAL_DB(G_ConString)
        Try
            _oDao.KAMATNE_STOPE_Delete(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


End Class

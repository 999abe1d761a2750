''' <summary>
''' Wait dialog of the travel-order program that runs one database action on a BackgroundWorker (like
''' frm_BASE_DB_Get): 24 advances of an order, 25 costs of an order (DataSets), 26 stores the order's report
''' text, 27 travel orders and 28 local drives by a PN_BASE_FILTER, 29 the local drives' lines for their print (DataTables).
''' After ShowDialog the caller reads isOK, ResObj and m_bw_ErrMess.
''' </summary>
Public Class frm_PN_DB_Get

    Private isCloseOK As Boolean = False
    Public m_bw_ErrMess As String = ""
    Public DBaseActionIndex As Integer
    Public ArgumentObj As Object
    Public isOK As Boolean
    Public ResObj As Object

    Public Sub SetAction(ByVal iIndex As Integer, ByVal oArgument As Object)
        DBaseActionIndex = iIndex
        ArgumentObj = oArgument
    End Sub

    Private Sub frm_PN_DB_Get_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        bwMain.RunWorkerAsync(DBaseActionIndex)
    End Sub

    Private Sub bwMain_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwMain.DoWork
        Try
            Dim oDAL As New DAL_DB_PUTNI_NALOZI(G_ConString)
            Select Case DBaseActionIndex
                Case 24 'PN_PUTNINALOGAKONTACIJE_GetByPN_ID
                    ResObj = oDAL.PN_PUTNINALOGAKONTACIJE_GetByPN_ID(CInt(ArgumentObj))
                Case 25 'PN_PUTNINALOGTROSKOVI_GetByPN_ID
                    ResObj = oDAL.PN_PUTNINALOGTROSKOVI_GetByPN_ID(CInt(ArgumentObj))
                Case 26 'PN_PUTNINALOG_UpdateIzvjestaj
                    oDAL.PN_PUTNINALOG_UpdateIzvjestaj(CType(ArgumentObj, PN_PutniNalog))
                Case 27
                    ResObj = oDAL.PN_PUTNINALOG_Get_By_Filter(CType(ArgumentObj, PN_BASE_FILTER))
                Case 28
                    ResObj = oDAL.PN_LOCOVOZNJE_Get_By_Filter(CType(ArgumentObj, PN_BASE_FILTER))
                Case 29
                    ResObj = oDAL.PN_LOCOVOZNJE_Get_By_Filter_Ispis(CType(ArgumentObj, PN_BASE_FILTER))
                Case Else
                    Throw New Exception("Nepoznata akcija: " & DBaseActionIndex.ToString)
            End Select
            isOK = True
        Catch ex As Exception
            isOK = False
            m_bw_ErrMess = ex.Message
        End Try
    End Sub

    Private Sub bwMain_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwMain.RunWorkerCompleted
        isCloseOK = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_PN_DB_Get_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not isCloseOK Then e.Cancel = True
    End Sub

End Class

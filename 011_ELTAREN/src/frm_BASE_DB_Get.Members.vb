''' <summary>
''' Action numbers ELTAREN's callers pass that the main Select lacks: the CRM notes of the records list
''' (frm_EVIDENCIJE_Lista_KuDo) - 50 loads the CRM settings (channels and note types into G_CRM_CHANELS /
''' G_CRM_TYPES), 53 the notes of a BASE_FILTER, 56 deletes a note by its id - and the work-hours checks of
''' a bill (InsertAndFiskalBill): 210 the work hours of a BASE_FILTER, 211 the open (clocked-in) ones; 9910
''' the application's databases (G_APP_BAZE) that frm_Recept loads.
''' They run on the same worker beside the main Select (which passes these numbers by); a failure is
''' handed to isOK / m_bw_ErrMess when the run completes.
''' </summary>
Partial Class frm_BASE_DB_Get

    Private m_MoreErrMess As String

    Private Sub bwMain_DoWork_More(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwMain.DoWork
        m_MoreErrMess = Nothing
        Try
            Select Case DBaseActionIndex
                Case 50 'CRM_Settings: channels and note types
                    Dim DLCrm As New DAL_DB_CRM(G_ConString)
                    Dim ds As DataSet = DLCrm.CRM_GetSettings()
                    G_CRM_CHANELS = ds.Tables(0)
                    If ds.Tables.Count > 1 Then G_CRM_TYPES = ds.Tables(1)
                    Me.ResObj = ds
                Case 53 'CRM_GET_NOTES_BY_FILTER
                    Dim DLCrm As New DAL_DB_CRM(G_ConString)
                    Me.ResObj = DLCrm.CRM_GET_NOTES_BY_FILTER(ArgumentObj)
                Case 56 'CRM_NOTES_Delete
                    Dim DLCrm As New DAL_DB_CRM(G_ConString)
                    DLCrm.NOTES_Delete(CType(ArgumentObj, Guid))
                Case 210 'RADNI_SATI_GetBy_FILTER
                    Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
                    Me.ResObj = DL.RADNI_SATI_GetBy_FILTER(ArgumentObj)
                Case 211 'RADNI_SATI_GetOpened
                    Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
                    Me.ResObj = DL.RADNI_SATI_GetOpened(ArgumentObj)
                Case Mod_Enums.BasePartActionEnum.DB_TABLE_RECEPT_IMPORT_PROCEDURE 'databases of the application (frm_Recept)
                    G_APP_BAZE = New DAL_DB_BASE_MODUL(G_ConString).APP_DATABASES_GetAll()
                    Me.ResObj = G_APP_BAZE
            End Select
        Catch ex As Exception
            m_MoreErrMess = GetErrorMessage(ex.Message)
        End Try
    End Sub

    Private Sub bwMain_RunWorkerCompleted_More(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwMain.RunWorkerCompleted
        If m_MoreErrMess IsNot Nothing Then
            isOK = False
            m_bw_ErrMess = m_MoreErrMess
        End If
    End Sub

End Class

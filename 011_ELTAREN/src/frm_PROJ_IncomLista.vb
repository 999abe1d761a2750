''' <summary>
''' Income of a project (iProjectID above 0: PM_PROJECTTASKINCOME_GetByProjectID) or of one task
''' (oTask: PM_PROJECTTASKINCOME_GetByTaskID), with the netto / tax / paid totals of the rows shown.
''' "Obriši" deletes the chosen income (PROJ_Incom.Delete) unless it is approved.
''' </summary>
Public Class frm_PROJ_IncomLista
    Inherits frm_PROJ_BASE_MoneyLista

    Public Sub New(ByVal iProjectID As Integer, ByVal oTask As PROJ_Task)
        MyBase.New(iProjectID, oTask, "PTI", "Prihodi", "prihod")
    End Sub

    Protected Overrides Function GetData(ByVal oDAL As DAL_DB_PROJECT) As DataTable
        Return If(m_Task IsNot Nothing, oDAL.PROJECTTASKINCOME_GetByTaskID(m_Task.ID), oDAL.PROJECTTASKINCOME_GetByProjectID(m_ProjectID))
    End Function

    Protected Overrides Function GetItem(ByVal iID As Integer) As Object
        Return New PROJ_Incom(iID)
    End Function

End Class

''' <summary>
''' Expenses of a project (iProjectID above 0: PM_PROJECTTASKEXPENSES_GetByProjectID) or of one task
''' (oTask: PM_PROJECTTASKEXPENSES_GetByTaskID), with the netto / tax / paid totals of the rows shown.
''' "Obriši" deletes the chosen expense (PROJ_Expense.Delete) unless it is approved.
''' </summary>
Public Class frm_PROJ_ExpensLista
    Inherits frm_PROJ_BASE_MoneyLista

    Public Sub New(ByVal iProjectID As Integer, ByVal oTask As PROJ_Task)
        MyBase.New(iProjectID, oTask, "PTE", "Rashodi", "rashod")
    End Sub

    Protected Overrides Function GetData(ByVal oDAL As DAL_DB_PROJECT) As DataTable
        Return If(m_Task IsNot Nothing, oDAL.PROJECTTASKEXPENSES_GetByTaskID(m_Task.ID), oDAL.PROJECTTASKEXPENSES_GetByProjectID(m_ProjectID))
    End Function

    Protected Overrides Function GetItem(ByVal iID As Integer) As Object
        Return New PROJ_Expense(iID)
    End Function

End Class

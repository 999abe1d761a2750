Imports Infragistics.Win

''' <summary>
''' The money rows of a project (iProjectID above 0) or of one task (oTask): expenses (frm_PROJ_ExpensLista,
''' columns PTE_*) or income (frm_PROJ_IncomLista, PTI_*), with the netto / tax / paid totals of the rows
''' shown. "Obriši" deletes the chosen row (its class's Delete) unless it is approved.
''' </summary>
Public Class frm_PROJ_BASE_MoneyLista
    Inherits frm_PROJ_BASE_FindLista

    Protected m_ProjectID As Integer
    Protected m_Task As PROJ_Task
    Private m_Prefix As String
    Private m_Word As String

    ''' <summary>sPrefix: the columns' prefix (PTE / PTI); sTitle: the form's title; sWord: the row in messages.</summary>
    Protected Sub New(ByVal iProjectID As Integer, ByVal oTask As PROJ_Task, ByVal sPrefix As String, ByVal sTitle As String, ByVal sWord As String)
        FinishLayout()
        m_ProjectID = iProjectID
        m_Task = oTask
        m_Prefix = sPrefix
        m_Word = sWord
        Me.Text = sTitle
        If oTask IsNot Nothing Then Me.Text = sTitle & " - " & oTask.NASLOV
        SetData()
    End Sub

    ''' <summary>The rows of m_Task, or of project m_ProjectID where there is no task.</summary>
    Protected Overridable Function GetData(ByVal oDAL As DAL_DB_PROJECT) As DataTable
        Return Nothing
    End Function

    ''' <summary>The row's object (PROJ_Expense / PROJ_Incom): ODOBRENO and Delete are used.</summary>
    Protected Overridable Function GetItem(ByVal iID As Integer) As Object
        Return Nothing
    End Function

    Private Sub SetData()
        Try
            SetView(GetData(New DAL_DB_PROJECT(G_ConString)))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Protected Overrides Function FindFilter(ByVal sFind As String) As String
        Return m_Prefix & "_NAME LIKE '%" & sFind & "%' OR CompanyName LIKE '%" & sFind & "%'"
    End Function

    Protected Overrides Function TotalText() As String
        Return "Neto: " & SumOf(m_Prefix & "_PRICE_NETTO").ToString("N2") & "  Porez: " & SumOf(m_Prefix & "_PRICE_TAX").ToString("N2") & "  Plaćeno: " & SumOf(m_Prefix & "_PRICE_PAYD").ToString("N2")
    End Function

    Protected Overrides Sub SetFilter()
        MyBase.SetFilter()
        If m_dvImput IsNot Nothing AndAlso grdItems.Rows.Count > 0 AndAlso grdItems.ActiveRow Is Nothing Then grdItems.Rows(0).Activate()
    End Sub

    Protected Overrides Sub SetColumns()
        GridSettingsColumns(grdItems, m_Prefix & "_DATE", "Datum", 90, 0, HAlign.Left, "dd.MM.yyyy")
        GridSettingsColumns(grdItems, "PT_NAZIV", "Zadatak", 150, 1, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, m_Prefix & "_NAME", "Naziv", 180, 2, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "CompanyName", "Partner", 160, 3, HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, m_Prefix & "_PRICE_NETTO", "Neto", 90, 4, HAlign.Right, "N2")
        GridSettingsColumns(grdItems, m_Prefix & "_PRICE_TAX", "Porez", 80, 5, HAlign.Right, "N2")
        GridSettingsColumns(grdItems, m_Prefix & "_PRICE_PAYD", "Plaćeno", 90, 6, HAlign.Right, "N2")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        Try
            Dim oItem As Object = GetItem(CInt(GetValue(grdItems.ActiveRow, m_Prefix & "_ID")))
            If oItem.ODOBRENO Then
                MessageBox.Show("Odobreni " & m_Word & " se ne može brisati!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("Obrisati odabrani " & m_Word & "?", "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub
            oItem.Delete()
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.ActiveControl = txtFind
    End Sub

End Class

' Describes one user's right on an evidence type, including whether that user may administrate it,
' stored in a row keyed by ETU_ID. An instance can be built from an ID, from a selected grid row
' that carries an ETU_ID cell, or empty for a new entry. Insert and Update reload it after
' writing. Both loading constructors show errors in a message box and then also rethrow them to
' the caller.
Imports DRATATO

Public Class cls_EvidType_UrerRight
	Public Property ID As Integer
	Public Property USER_NAZIV As String
	Public Property USER_ID As Integer
	Public Property EVIDENCIJA_TIP_ID As Integer
	Public Property CanAdministrate As Boolean

	''' <summary>
	''' Loads the row directly rather than through Refresh and treats a missing row as an error: "Ne
	''' postoji!" is thrown, shown in a message box, then rethrown.
	''' </summary>
	Sub New(ByVal iID As Integer)
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			Dim dt As DataTable = oDB.EVIDENCIJE_TIPOVI_USERS_GetByID(iID)
			If dt.Rows.Count > 0 Then
				Me.ID = iID
				Me.USER_NAZIV = GetValue(dt.Rows(0), "USER_NAZIV")
				Me.USER_ID = GetValue(dt.Rows(0), "ETU_USR_ID")
				Me.EVIDENCIJA_TIP_ID = GetValue(dt.Rows(0), "ETU_ET_ID")
				Me.CanAdministrate = GetValue(dt.Rows(0), "ETU_CAN_ADMINISTRATE")
			Else
				' Its inner is an empty Exception, which the catch passes on as the inner of the
				' rethrown exception.
				Throw New Exception("Ne postoji!", New Exception)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Only the ETU_ID cell is read from the grid and the rest comes from Refresh, so the grid must
	''' have that column. Unlike the ID constructor, a key with no matching row leaves the other
	''' properties at defaults and raises nothing.
	''' </summary>
	Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
		Try
			If oRow Is Nothing Then
				Throw New Exception("Ne postoji!", New Exception)
			Else
				Me.ID = oRow.Cells("ETU_ID").Value
				Call Me.Refresh()
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	Sub New()
	End Sub

	Public Sub Insert()
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			' ID is assigned the returned key first, because the following Refresh looks the row
			' up by it.
			Me.ID = oDB.EVIDENCIJE_TIPOVI_USERS_Insert(Me)
			Call Me.Refresh()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	Public Sub Update()
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			Call oDB.EVIDENCIJE_TIPOVI_USERS_Update(Me)
			Call Me.Refresh()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	Public Sub Delete()
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			Call oDB.EVIDENCIJE_TIPOVI_USERS_Delete(Me.ID)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' When no row matches, it returns without error and keeps the current values.
	''' </summary>
	Public Sub Refresh()
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			Dim dt As DataTable = oDB.EVIDENCIJE_TIPOVI_USERS_GetByID(Me.ID)
			If dt.Rows.Count > 0 Then
				Me.ID = GetValue(dt.Rows(0), "ETU_ID")
				Me.USER_NAZIV = GetValue(dt.Rows(0), "USER_NAZIV")
				Me.USER_ID = GetValue(dt.Rows(0), "ETU_USR_ID")
				Me.EVIDENCIJA_TIP_ID = GetValue(dt.Rows(0), "ETU_ET_ID")
				Me.CanAdministrate = GetValue(dt.Rows(0), "ETU_CAN_ADMINISTRATE")
			End If
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub
End Class

' Holds one kind of evidence record, with its name and a period in days, and loads and saves it
' through DAL_DB_SERVIS by ID. Insert and Update reload the object after writing, so its fields
' match what Refresh reads back.
Imports DRATATO

Public Class cls_EVIDENCIJA_VRSTA
	Public ID As Integer
	Public NAZIV As String
	Public TIP_ID As Integer
	Public TIP_NAZIV As String
	Public PERIOD_COUNT_DANA As Integer

	Sub New(ByVal iID As Integer)
		ID = iID
		Refresh()
	End Sub

	Sub New()

	End Sub

	Sub Insert()
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			' ID must take the returned key before Refresh, because Refresh looks the row up by
			' ID.
			Me.ID = oDB.EVIDENCIJE_VRSTE_Insert(Me)
			Call Me.Refresh()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	Sub Update()
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			Call oDB.EVIDENCIJE_VRSTE_Update(Me)
			Call Me.Refresh()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	Sub Delete()
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			Call oDB.EVIDENCIJE_VRSTE_Delete(Me.ID)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Reads only ID, NAZIV and PERIOD_COUNT_DANA, so TIP_ID and TIP_NAZIV keep whatever the caller
	''' set. When no row matches, all fields stay unchanged.
	''' </summary>
	Sub Refresh()
		Dim oDB As New DAL_DB_SERVIS(G_ConString)
		Try
			Dim dt As DataTable = oDB.EVIDENCIJE_VRSTE_GetByID(Me.ID)
			If dt.Rows.Count > 0 Then
				Me.ID = GetValue(dt.Rows(0), "EV_ID")
				Me.NAZIV = GetValue(dt.Rows(0), "EV_NAZIV")
				Me.PERIOD_COUNT_DANA = GetValue(dt.Rows(0), "EV_PERIOD_COUNT_DANA")
			End If
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub
End Class

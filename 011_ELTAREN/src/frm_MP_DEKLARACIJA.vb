''' <summary>
''' Product declarations of articles: the rows of frm_MP_ETIKETA printed in a declaration layout of frm_Report.
''' </summary>
Public Class frm_MP_DEKLARACIJA
    Inherits frm_MP_ETIKETA

    Public Sub New()
        MyBase.New()
        Me.Text = "Ispis deklaracija"
    End Sub

    Protected Overrides Function Formats() As Object()
        Return New Object() {"5 x 13 s barkodom", "5 x 13 bez barkoda", "Korisnički predložak"}
    End Function

    Protected Overrides Sub PrintRows(ByVal frm As frm_Report, ByVal dt As DataTable, ByVal iFormat As Integer)
        If iFormat = 2 Then
            frm.Print_DEKLARACIJA_USER_TEMPLATE(frm.rptViewer.LocalReport, dt)
        Else
            frm.Print_DEKLARACIJE_5_13(frm.rptViewer.LocalReport, dt, iFormat = 0)
        End If
    End Sub

End Class

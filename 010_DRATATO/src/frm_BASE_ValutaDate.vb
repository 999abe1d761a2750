''' <summary>
''' The EUR exchange rate a document prints with (frm_Report): starts from the rate stored on the document, or the
''' EUR rate of the currency list when none is stored; OK returns the rate in CHOSED_VALUE (must be above 0).
''' </summary>
Public Class frm_BASE_ValutaDate

    Public CHOSED_VALUE As Double

    Public Sub New(ByVal dDateDocument As Date, ByVal dTecaj As Double)
        InitializeComponent()
        lblDate.Text = "Datum dokumenta: " & dDateDocument.ToString("dd.MM.yyyy")
        If dTecaj <= 0 Then
            Try
                If G_Valute Is Nothing Then GetAllValutes()
                For Each oRow As DataRow In G_Valute.Rows
                    If GetStringValue(oRow, "VAL_NAZIV").Trim.ToUpper = "EUR" Then dTecaj = CDbl(If(GetValue(oRow, "VAL_TECAJ"), 0))
                Next
            Catch ex As Exception
            End Try
        End If
        CHOSED_VALUE = dTecaj
        neTecaj.Value = dTecaj
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim dValue As Double = 0
        Try
            If neTecaj.Value IsNot Nothing AndAlso neTecaj.Value IsNot DBNull.Value Then dValue = CDbl(neTecaj.Value)
        Catch ex As Exception
        End Try
        If dValue <= 0 Then
            MessageBox.Show("Unesite tečaj veći od 0!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            neTecaj.Focus()
            Exit Sub
        End If
        CHOSED_VALUE = dValue
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_BASE_ValutaDate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = neTecaj
    End Sub

End Class

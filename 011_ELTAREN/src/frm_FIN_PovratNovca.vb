''' <summary>
''' Change for a cash bill: shows the bill's total (Fisk_total), takes the amount the customer handed over and shows
''' what goes back. Too little received is shown in red as the amount still missing.
''' </summary>
Public Class frm_FIN_PovratNovca

    Private m_Total As Double

    Public Sub New(ByVal oBill As FIN_Bill)
        InitializeComponent()
        m_Total = Math.Round(oBill.Fisk_total, 2)
        lblTotal.Text = DoubleToString(m_Total)
        nePrimljeno.Value = m_Total
        ShowPovrat()
    End Sub

    ''' <summary>Received minus total: the change, or (negative) what is still to be paid.</summary>
    Private Sub ShowPovrat()
        Dim dPrimljeno As Double = 0
        Try
            If nePrimljeno.Value IsNot Nothing AndAlso nePrimljeno.Value IsNot DBNull.Value Then dPrimljeno = CDbl(nePrimljeno.Value)
        Catch ex As Exception
        End Try
        Dim dPovrat As Double = Math.Round(dPrimljeno - m_Total, 2)
        If dPovrat >= 0 Then
            lblPovratCaption.Text = "Povrat:"
            lblPovrat.Text = DoubleToString(dPovrat)
            lblPovrat.Appearance.ForeColor = Color.Black
        Else
            lblPovratCaption.Text = "Nedostaje:"
            lblPovrat.Text = DoubleToString(-dPovrat)
            lblPovrat.Appearance.ForeColor = Color.Red
        End If
    End Sub

    Private Sub nePrimljeno_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nePrimljeno.ValueChanged
        ShowPovrat()
    End Sub

    Private Sub frm_FIN_PovratNovca_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Enter after the amount shows the change; a second Enter closes.
        If e.KeyCode = Keys.Enter Then
            If nePrimljeno.Focused Then
                ShowPovrat()
                btnClose.Focus()
            Else
                DialogResult = Windows.Forms.DialogResult.OK
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub frm_FIN_PovratNovca_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = nePrimljeno
        nePrimljeno.SelectAll()
    End Sub

End Class

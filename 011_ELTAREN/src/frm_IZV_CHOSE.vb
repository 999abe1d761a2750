''' <summary>
''' The reports menu a module's main form opens: the module (PRODUX_MODULES) picks which report menu is
''' offered first; the user opens the wholesale (frm_IZV_CHOSE_0) or the retail (frm_IZV_CHOSE_MALOPRODAJA) reports.
''' </summary>
Partial Public Class frm_IZV_CHOSE
    Inherits System.Windows.Forms.Form

    Private m_MODUL As Integer

    Public Sub New(ByVal iModul As Integer)
        InitializeComponent()
        m_MODUL = iModul
        ' Retail comes first for the retail module, wholesale for the others.
        If iModul = PRODUX_MODULES.MALOPRODAJA Then
            btnMaloprodaja.TabIndex = 0
            btnVeleprodaja.TabIndex = 1
            Me.ActiveControl = btnMaloprodaja
        Else
            Me.ActiveControl = btnVeleprodaja
        End If
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub btnVeleprodaja_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVeleprodaja.Click
        Try
            Dim frm As New frm_IZV_CHOSE_0
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnMaloprodaja_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMaloprodaja.Click
        Try
            Dim frm As New frm_IZV_CHOSE_MALOPRODAJA
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class

Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main

''' <summary>
''' Special tax (posebni porez) of a bill or an offer: base, percentage and amount (base x percentage / 100).
''' The base starts from the net totals of the document's lines marked HAVE_PP (dtImput) when none is stored.
''' OK writes PP_OSNOVICA / PP_PERCENTAGE / PP_IZNOS back to the document; mode 2 (read-only) only shows them.
''' </summary>
Public Class frm_FIN_PP_BILL

    Private m_Document As Object
    Private m_mode As Integer

    Public Sub New(ByVal oBill As FIN_Bill, ByVal iMode As Integer)
        Me.New(CObj(oBill), iMode)
    End Sub

    Public Sub New(ByVal oOffer As FIN_Offer, ByVal iMode As Integer)
        Me.New(CObj(oOffer), iMode)
    End Sub

    Private Sub New(ByVal oDocument As Object, ByVal iMode As Integer)
        InitializeComponent()
        m_Document = oDocument
        m_mode = iMode
    End Sub

    Private Sub frm_FIN_PP_BILL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            Dim dOsnovica As Double = m_Document.PP_OSNOVICA
            If dOsnovica = 0 Then dOsnovica = OsnovicaFromLines(m_Document.dtImput)
            neOsnovica.Value = CDec(Math.Round(dOsnovica, 2))
            nePostotak.Value = CDec(m_Document.PP_PERCENTAGE)
            ShowIznos()
            Dim bEdit As Boolean = (m_mode <> 2)
            neOsnovica.Enabled = bEdit
            nePostotak.Enabled = bEdit
            btnOK.Visible = bEdit
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Sum of TOTAL of the lines with HAVE_PP that are not deleted.</summary>
    Private Function OsnovicaFromLines(ByVal dt As DataTable) As Double
        Dim dSum As Double = 0
        If dt Is Nothing OrElse Not dt.Columns.Contains("HAVE_PP") Then Return 0
        For Each oRow As DataRow In dt.Rows
            If oRow.RowState = DataRowState.Deleted Then Continue For
            If CBool(If(IsDBNull(oRow("HAVE_PP")), False, oRow("HAVE_PP"))) AndAlso Not CBool(If(IsDBNull(oRow("DELETED")), False, oRow("DELETED"))) Then
                dSum += CDbl(If(IsDBNull(oRow("TOTAL")), 0, oRow("TOTAL")))
            End If
        Next
        Return dSum
    End Function

    Private Function Iznos() As Double
        Return Math.Round(CDbl(neOsnovica.Value) * CDbl(nePostotak.Value) / 100, 2)
    End Function

    Private Sub ShowIznos() Handles neOsnovica.ValueChanged, nePostotak.ValueChanged
        lblIznos.Text = DoubleToString(Iznos())
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If nePostotak.Value > 100 Then
            MessageBox.Show("Postotak posebnog poreza ne može biti veći od 100!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            nePostotak.Focus()
            Exit Sub
        End If
        m_Document.PP_OSNOVICA = CDbl(neOsnovica.Value)
        m_Document.PP_PERCENTAGE = CDbl(nePostotak.Value)
        m_Document.PP_IZNOS = Iznos()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class

''' <summary>
''' Item of a service work order or of an operation priced at wholesale (price without tax); the
''' dialog of frm_SER_NALOG_ITEM_MPC, the typed price being the VPC. For an operation OK fills
''' m_Imput_Operacija_AI.
''' </summary>
Public Class frm_SER_NALOG_ITEM_VPC
    Inherits frm_SER_NALOG_ITEM_MPC

    Public Sub New(ByVal oNalog As SER_Nalog, ByVal sSearch As String)
        MyBase.New(True, 1)
        m_IsVPC = True
        m_Nalog = oNalog
        m_Search = If(sSearch, "")
        m_Target = m_Imput_SN
        For Each lbl In Controls.OfType(Of Label)()
            If lbl.Text = "Cijena (MPC):" Then lbl.Text = "Cijena (VPC):"
        Next
    End Sub

    Public Sub New(ByVal oOperacija As SER_Operacija)
        Me.New(CType(Nothing, SER_Nalog), "")
        m_Target = m_Imput_Operacija_AI
        txtOpis2.Enabled = False : neRabat.Enabled = False : chkDodatno.Enabled = False
    End Sub

End Class

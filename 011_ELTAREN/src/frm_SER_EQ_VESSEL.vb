''' <summary>
''' Card of a vessel: the equipment card for templates of type 3. iParentID is not used by the callers (0).
''' </summary>
Public Class frm_SER_EQ_VESSEL
    Inherits frm_SER_EQ_EQUIPMENT

    Public Sub New(ByVal iParentID As Integer)
        MyBase.New()
        m_TemplateType = 3
        lbltxtTemplate.Text = "Vrsta plovila"
    End Sub

End Class

''' <summary>
''' A visit registered at the entrance only (G_POSTAVKE_MEMBERSHIP.REGISTER_ONLY_ENTERANCE): the
''' visit card of frm_UI_Item_AUTO without the exit time.
''' </summary>
Public Class frm_UI_Item_NoEnd
    Inherits frm_UI_Item_AUTO

    Public Sub New()
        MyBase.New()
        m_HasEnd = False
        lblStop.Visible = False
        dtStop.Visible = False
        Name = "frm_UI_Item_NoEnd"
        Text = "Ulaz"
    End Sub

End Class

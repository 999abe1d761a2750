''' <summary>
''' An enquiry (upit) note: the CRM note card for note types 2-4; ShowNoteDetail and the records
''' list open it with LoadData / SetParentNote as they open frm_CRM_Note.
''' </summary>
Public Class frm_CRM_Note_Upit
    Inherits frm_CRM_Note

    Public Sub New()
        MyBase.New()
        Me.Text = "CRM - UPIT"
        Me.lblTitle.Text = "UPIT"
    End Sub

End Class

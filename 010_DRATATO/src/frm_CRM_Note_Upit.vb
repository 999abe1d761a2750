''' <summary>
''' An enquiry (upit) note: the CRM note card for note types 2-4; ShowNoteDetail and the records
''' list open it with LoadData / SetParentNote as they open frm_CRM_Note. A stored enquiry makes an
''' offer, a reservation or a project (G_BASE_EVENTS, answered by the launcher).
''' </summary>
Public Class frm_CRM_Note_Upit
    Inherits frm_CRM_Note

    Friend WithEvents btnOffer As New Infragistics.Win.Misc.UltraButton With {.Name = "btnOffer", .Text = "Ponuda", .Location = New System.Drawing.Point(136, 296), .Size = New System.Drawing.Size(74, 30)}
    Friend WithEvents btnRezervacija As New Infragistics.Win.Misc.UltraButton With {.Name = "btnRezervacija", .Text = "Rezervacija", .Location = New System.Drawing.Point(213, 296), .Size = New System.Drawing.Size(74, 30)}
    Friend WithEvents btnProject As New Infragistics.Win.Misc.UltraButton With {.Name = "btnProject", .Text = "Projekt", .Location = New System.Drawing.Point(290, 296), .Size = New System.Drawing.Size(74, 30)}

    Public Sub New()
        MyBase.New()
        Me.Text = "CRM - UPIT"
        Me.lblTitle.Text = "UPIT"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {btnOffer, btnRezervacija, btnProject})
    End Sub

    Private Sub frm_CRM_Note_Upit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnOffer.Visible = Not m_IsNew
        btnRezervacija.Visible = Not m_IsNew
        btnProject.Visible = Not m_IsNew
    End Sub

    Private Sub btnOffer_Click(sender As Object, e As EventArgs) Handles btnOffer.Click
        Try
            G_BASE_EVENTS.OfferFromUpit_TRIGER(m_Note)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRezervacija_Click(sender As Object, e As EventArgs) Handles btnRezervacija.Click
        Try
            G_BASE_EVENTS.RezervacijaFromUpit_TRIGER(m_Note)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click
        Try
            G_BASE_EVENTS.ProjectFromUpit_TRIGER(m_Note)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class

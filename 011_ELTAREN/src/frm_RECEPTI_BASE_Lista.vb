''' <summary>
''' The frame the prescription forms share (frm_Recepti_Lista, frm_RECEPTI_IZVOZ_HZZO): the period (dtOd, dtDo)
''' with room for one more filter row in pan1, the grid, and Osvježi / btnSave / Zatvori below.
''' </summary>
Public Class frm_RECEPTI_BASE_Lista

    Public Sub New()
        InitializeComponent()
        Me.Name = Me.GetType().Name
    End Sub

    ''' <summary>Scales the whole layout by the forms' designer values; each form calls it once its own controls are placed.</summary>
    Protected Sub ScaleLayout()
        Me.SuspendLayout()
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ResumeLayout(False)
    End Sub

End Class

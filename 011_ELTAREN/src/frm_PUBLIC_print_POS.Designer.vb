<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PUBLIC_print_POS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PUBLIC_print_POS))
        Me.lbl_price = New System.Windows.Forms.Label()
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_price
        '
        Me.lbl_price.AutoEllipsis = True
        Me.lbl_price.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price.Location = New System.Drawing.Point(177, 66)
        Me.lbl_price.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_price.Name = "lbl_price"
        Me.lbl_price.Size = New System.Drawing.Size(494, 84)
        Me.lbl_price.TabIndex = 1
        Me.lbl_price.Text = "4.156,894,67"
        Me.lbl_price.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat1
        '
        Me.lbl_stat1.AutoEllipsis = True
        Me.lbl_stat1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1.Location = New System.Drawing.Point(177, 7)
        Me.lbl_stat1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(478, 55)
        Me.lbl_stat1.TabIndex = 0
        Me.lbl_stat1.Text = "x Dnevno financijsko izvješće - PO NAČINIMA PLAĆANJA"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.ELTAREN.My.Resources.Resources.bcimg_prt_1_128x128
        Me.PictureBox1.Location = New System.Drawing.Point(1, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(168, 168)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'frm_PUBLIC_print_POS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(669, 173)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbl_price)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PUBLIC_print_POS"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Print"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_price As Label
    Friend WithEvents lbl_stat1 As Label
    Friend WithEvents PictureBox1 As PictureBox
End Class

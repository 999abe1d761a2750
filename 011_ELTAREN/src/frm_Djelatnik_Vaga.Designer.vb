<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_Vaga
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_Vaga))
        Me.PictureBoxMain = New System.Windows.Forms.PictureBox()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.lbl_artikal = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_kolicina = New System.Windows.Forms.Label()
        Me.lbl_stat_2 = New System.Windows.Forms.Label()
        Me.bw_main = New System.ComponentModel.BackgroundWorker()
        Me.MySerialPort = New System.IO.Ports.SerialPort(Me.components)
        CType(Me.PictureBoxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxMain
        '
        Me.PictureBoxMain.Image = CType(resources.GetObject("PictureBoxMain.Image"), System.Drawing.Image)
        Me.PictureBoxMain.Location = New System.Drawing.Point(4, 125)
        Me.PictureBoxMain.Name = "PictureBoxMain"
        Me.PictureBoxMain.Size = New System.Drawing.Size(389, 335)
        Me.PictureBoxMain.TabIndex = 41
        Me.PictureBoxMain.TabStop = False
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_stat_1.Location = New System.Drawing.Point(5, 3)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(823, 36)
        Me.lbl_stat_1.TabIndex = 0
        Me.lbl_stat_1.Text = "x Artikal:"
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_artikal
        '
        Me.lbl_artikal.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_artikal.Location = New System.Drawing.Point(5, 40)
        Me.lbl_artikal.Name = "lbl_artikal"
        Me.lbl_artikal.Size = New System.Drawing.Size(823, 73)
        Me.lbl_artikal.TabIndex = 1
        Me.lbl_artikal.Text = "xNaziv artikla ide ovdje"
        Me.lbl_artikal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_main.Location = New System.Drawing.Point(395, 114)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(433, 208)
        Me.lbl_main.TabIndex = 2
        Me.lbl_main.Text = "x OČITAVANJE KOLIČINE SA VAGE U TIJEKU, PRIČEKAJTE TRENUTAK..."
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_kolicina
        '
        Me.lbl_kolicina.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kolicina.Location = New System.Drawing.Point(395, 362)
        Me.lbl_kolicina.Name = "lbl_kolicina"
        Me.lbl_kolicina.Size = New System.Drawing.Size(433, 98)
        Me.lbl_kolicina.TabIndex = 4
        Me.lbl_kolicina.Text = "x 345,456"
        Me.lbl_kolicina.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_2
        '
        Me.lbl_stat_2.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2.Location = New System.Drawing.Point(395, 323)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(433, 38)
        Me.lbl_stat_2.TabIndex = 3
        Me.lbl_stat_2.Text = "xjOčitana količina:"
        Me.lbl_stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bw_main
        '
        '
        'MySerialPort
        '
        '
        'frm_Djelatnik_Vaga
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(831, 469)
        Me.Controls.Add(Me.lbl_kolicina)
        Me.Controls.Add(Me.lbl_stat_2)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_artikal)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.PictureBoxMain)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_Vaga"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Djelatnik_Vaga"
        CType(Me.PictureBoxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBoxMain As PictureBox
    Friend WithEvents lbl_stat_1 As Label
    Friend WithEvents lbl_artikal As Label
    Friend WithEvents lbl_main As Label
    Friend WithEvents lbl_kolicina As Label
    Friend WithEvents lbl_stat_2 As Label
    Friend WithEvents bw_main As System.ComponentModel.BackgroundWorker
    Friend WithEvents MySerialPort As IO.Ports.SerialPort
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PUBLIC_fiskalizacija_please_wait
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

    'Note: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PUBLIC_fiskalizacija_please_wait))
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.bw_main = New System.ComponentModel.BackgroundWorker()
        Me.lbl_MESSAGE = New System.Windows.Forms.Label()
        Me.lbl_br_error_racuna_STAT = New System.Windows.Forms.Label()
        Me.lbl_br_obradenih_racuna_STAT = New System.Windows.Forms.Label()
        Me.lbl_br_potp_racuna_STAT = New System.Windows.Forms.Label()
        Me.lbl_br_potp_racuna = New System.Windows.Forms.Label()
        Me.lbl_br_error_racuna = New System.Windows.Forms.Label()
        Me.lbl_br_obradenih_racuna = New System.Windows.Forms.Label()
        Me.lbl_progress_counter = New System.Windows.Forms.Label()
        Me.lbl_progress_current_item = New System.Windows.Forms.Label()
        Me.ProgressBar_Main = New System.Windows.Forms.ProgressBar()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.Black
        Me.lbl_description.Location = New System.Drawing.Point(160, 4)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(424, 33)
        Me.lbl_description.TabIndex = 0
        Me.lbl_description.Text = "xSPAJANJE NA POREZNI SUSTAV RH"
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bw_main
        '
        '
        'lbl_MESSAGE
        '
        Me.lbl_MESSAGE.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_MESSAGE.ForeColor = System.Drawing.Color.Red
        Me.lbl_MESSAGE.Location = New System.Drawing.Point(160, 125)
        Me.lbl_MESSAGE.Name = "lbl_MESSAGE"
        Me.lbl_MESSAGE.Size = New System.Drawing.Size(424, 77)
        Me.lbl_MESSAGE.TabIndex = 1
        Me.lbl_MESSAGE.Text = "x NAKNADNO POTPISIVANJE RAČUNA (JIR) U TIJEKU, PRICEKAJTE TRENUTAK..."
        Me.lbl_MESSAGE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_br_error_racuna_STAT
        '
        Me.lbl_br_error_racuna_STAT.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_br_error_racuna_STAT.ForeColor = System.Drawing.Color.Red
        Me.lbl_br_error_racuna_STAT.Location = New System.Drawing.Point(265, 313)
        Me.lbl_br_error_racuna_STAT.Name = "lbl_br_error_racuna_STAT"
        Me.lbl_br_error_racuna_STAT.Size = New System.Drawing.Size(225, 26)
        Me.lbl_br_error_racuna_STAT.TabIndex = 9
        Me.lbl_br_error_racuna_STAT.Text = "xBroj gresaka u obradi:"
        Me.lbl_br_error_racuna_STAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_br_obradenih_racuna_STAT
        '
        Me.lbl_br_obradenih_racuna_STAT.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_br_obradenih_racuna_STAT.ForeColor = System.Drawing.Color.Black
        Me.lbl_br_obradenih_racuna_STAT.Location = New System.Drawing.Point(265, 286)
        Me.lbl_br_obradenih_racuna_STAT.Name = "lbl_br_obradenih_racuna_STAT"
        Me.lbl_br_obradenih_racuna_STAT.Size = New System.Drawing.Size(225, 26)
        Me.lbl_br_obradenih_racuna_STAT.TabIndex = 7
        Me.lbl_br_obradenih_racuna_STAT.Text = "xBroj obradenih racuna:"
        Me.lbl_br_obradenih_racuna_STAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_br_potp_racuna_STAT
        '
        Me.lbl_br_potp_racuna_STAT.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_br_potp_racuna_STAT.ForeColor = System.Drawing.Color.Black
        Me.lbl_br_potp_racuna_STAT.Location = New System.Drawing.Point(265, 259)
        Me.lbl_br_potp_racuna_STAT.Name = "lbl_br_potp_racuna_STAT"
        Me.lbl_br_potp_racuna_STAT.Size = New System.Drawing.Size(225, 26)
        Me.lbl_br_potp_racuna_STAT.TabIndex = 5
        Me.lbl_br_potp_racuna_STAT.Text = "xBroj potpisanih racuna:"
        Me.lbl_br_potp_racuna_STAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_br_potp_racuna
        '
        Me.lbl_br_potp_racuna.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_br_potp_racuna.ForeColor = System.Drawing.Color.Black
        Me.lbl_br_potp_racuna.Location = New System.Drawing.Point(491, 259)
        Me.lbl_br_potp_racuna.Name = "lbl_br_potp_racuna"
        Me.lbl_br_potp_racuna.Size = New System.Drawing.Size(92, 26)
        Me.lbl_br_potp_racuna.TabIndex = 6
        Me.lbl_br_potp_racuna.Text = "34654"
        Me.lbl_br_potp_racuna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_br_error_racuna
        '
        Me.lbl_br_error_racuna.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_br_error_racuna.ForeColor = System.Drawing.Color.Red
        Me.lbl_br_error_racuna.Location = New System.Drawing.Point(491, 313)
        Me.lbl_br_error_racuna.Name = "lbl_br_error_racuna"
        Me.lbl_br_error_racuna.Size = New System.Drawing.Size(92, 26)
        Me.lbl_br_error_racuna.TabIndex = 10
        Me.lbl_br_error_racuna.Text = "34654"
        Me.lbl_br_error_racuna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_br_obradenih_racuna
        '
        Me.lbl_br_obradenih_racuna.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_br_obradenih_racuna.ForeColor = System.Drawing.Color.Black
        Me.lbl_br_obradenih_racuna.Location = New System.Drawing.Point(491, 286)
        Me.lbl_br_obradenih_racuna.Name = "lbl_br_obradenih_racuna"
        Me.lbl_br_obradenih_racuna.Size = New System.Drawing.Size(92, 26)
        Me.lbl_br_obradenih_racuna.TabIndex = 8
        Me.lbl_br_obradenih_racuna.Text = "34654"
        Me.lbl_br_obradenih_racuna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_progress_counter
        '
        Me.lbl_progress_counter.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_progress_counter.ForeColor = System.Drawing.Color.Black
        Me.lbl_progress_counter.Location = New System.Drawing.Point(419, 203)
        Me.lbl_progress_counter.Name = "lbl_progress_counter"
        Me.lbl_progress_counter.Size = New System.Drawing.Size(165, 28)
        Me.lbl_progress_counter.TabIndex = 3
        Me.lbl_progress_counter.Text = "x 1234/5678"
        Me.lbl_progress_counter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_progress_current_item
        '
        Me.lbl_progress_current_item.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_progress_current_item.ForeColor = System.Drawing.Color.Black
        Me.lbl_progress_current_item.Location = New System.Drawing.Point(160, 203)
        Me.lbl_progress_current_item.Name = "lbl_progress_current_item"
        Me.lbl_progress_current_item.Size = New System.Drawing.Size(258, 28)
        Me.lbl_progress_current_item.TabIndex = 2
        Me.lbl_progress_current_item.Text = "22077004/434"
        Me.lbl_progress_current_item.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar_Main
        '
        Me.ProgressBar_Main.ForeColor = System.Drawing.Color.Red
        Me.ProgressBar_Main.Location = New System.Drawing.Point(160, 233)
        Me.ProgressBar_Main.Name = "ProgressBar_Main"
        Me.ProgressBar_Main.Size = New System.Drawing.Size(424, 23)
        Me.ProgressBar_Main.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar_Main.TabIndex = 4
        Me.ProgressBar_Main.Value = 60
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.bcgif_cdspin
        Me.PictureBox2.Location = New System.Drawing.Point(331, 38)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(87, 86)
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Cro_grb_please_wait
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(158, 432)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.UltraButton_Cancel.Appearance = Appearance2
        Me.UltraButton_Cancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(399, 387)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance3
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(187, 36)
        Me.UltraButton_Cancel.TabIndex = 28
        Me.UltraButton_Cancel.Text = "xOdustani"
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_PUBLIC_fiskalizacija_please_wait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(594, 430)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_progress_counter)
        Me.Controls.Add(Me.lbl_progress_current_item)
        Me.Controls.Add(Me.lbl_br_obradenih_racuna)
        Me.Controls.Add(Me.lbl_br_error_racuna)
        Me.Controls.Add(Me.lbl_br_potp_racuna)
        Me.Controls.Add(Me.lbl_br_potp_racuna_STAT)
        Me.Controls.Add(Me.lbl_br_obradenih_racuna_STAT)
        Me.Controls.Add(Me.lbl_br_error_racuna_STAT)
        Me.Controls.Add(Me.lbl_MESSAGE)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ProgressBar_Main)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PUBLIC_fiskalizacija_please_wait"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x FISKALIZACIJA"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents bw_main As System.ComponentModel.BackgroundWorker
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_MESSAGE As System.Windows.Forms.Label
    Friend WithEvents lbl_br_error_racuna_STAT As System.Windows.Forms.Label
    Friend WithEvents lbl_br_obradenih_racuna_STAT As System.Windows.Forms.Label
    Friend WithEvents lbl_br_potp_racuna_STAT As System.Windows.Forms.Label
    Friend WithEvents lbl_br_potp_racuna As System.Windows.Forms.Label
    Friend WithEvents lbl_br_error_racuna As System.Windows.Forms.Label
    Friend WithEvents lbl_br_obradenih_racuna As System.Windows.Forms.Label
    Friend WithEvents lbl_progress_counter As System.Windows.Forms.Label
    Friend WithEvents lbl_progress_current_item As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_Main As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
End Class

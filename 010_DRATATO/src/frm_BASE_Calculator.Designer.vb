<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BASE_Calculator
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim CalculatorButton1 As Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton = New Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton(15)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BASE_Calculator))
        Me.UltraCalculator1 = New Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculator()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.UltraCalculator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraCalculator1
        '
        Me.UltraCalculator1.AllowDrop = True
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraCalculator1.Appearance = Appearance1
        Me.UltraCalculator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraCalculator1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        CalculatorButton1.Key = "."
        CalculatorButton1.KeyCodeAlternateValue = System.Windows.Forms.Keys.OemPeriod
        CalculatorButton1.KeyCodeValue = System.Windows.Forms.Keys.Decimal
        CalculatorButton1.Text = ","
        Me.UltraCalculator1.Buttons.AddRange(New Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButton() {CalculatorButton1})
        Me.UltraCalculator1.Location = New System.Drawing.Point(4, 27)
        Me.UltraCalculator1.Name = "UltraCalculator1"
        Me.UltraCalculator1.ShowFocus = True
        Me.UltraCalculator1.Size = New System.Drawing.Size(432, 232)
        Me.UltraCalculator1.TabIndex = 0
        Me.UltraCalculator1.Text = "0,"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(297, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Klikom na funkcijsku tipku 'F10' sprema se rezulzat u  clipbord"
        '
        'frm_BASE_Calculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(440, 263)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UltraCalculator1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BASE_Calculator"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.UltraCalculator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Public WithEvents UltraCalculator1 As Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculator
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog2))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.IsFixedWidth = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.FontHeight = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.FontWidth = New System.Windows.Forms.NumericUpDown
        Me.ForceTransparency = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ZoomFac = New System.Windows.Forms.NumericUpDown
        Me.Button2 = New System.Windows.Forms.Button
        Me.OverrideBackColor = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ShowBackground = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ASCIIStart = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.LetterSpacing = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.LineSpacing = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.ClipHeight = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.ClipWidth = New System.Windows.Forms.NumericUpDown
        Me.ShowClipRect = New System.Windows.Forms.CheckBox
        Me.EnableClipping = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.YOffset = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.XOffset = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.SpaceWidth = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1.SuspendLayout()
        CType(Me.FontHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoomFac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ASCIIStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LetterSpacing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LineSpacing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClipHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClipWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpaceWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IsFixedWidth)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.FontHeight)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.FontWidth)
        Me.GroupBox1.Controls.Add(Me.ForceTransparency)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ZoomFac)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.OverrideBackColor)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.ShowBackground)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ASCIIStart)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.LetterSpacing)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LineSpacing)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ClipHeight)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ClipWidth)
        Me.GroupBox1.Controls.Add(Me.ShowClipRect)
        Me.GroupBox1.Controls.Add(Me.EnableClipping)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.YOffset)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.XOffset)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.SpaceWidth)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(427, 194)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Settings"
        '
        'IsFixedWidth
        '
        Me.IsFixedWidth.AutoSize = True
        Me.IsFixedWidth.Location = New System.Drawing.Point(123, 169)
        Me.IsFixedWidth.Name = "IsFixedWidth"
        Me.IsFixedWidth.Size = New System.Drawing.Size(82, 17)
        Me.IsFixedWidth.TabIndex = 35
        Me.IsFixedWidth.Text = "Fixed Width"
        Me.IsFixedWidth.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(207, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Font Height"
        '
        'FontHeight
        '
        Me.FontHeight.Location = New System.Drawing.Point(158, 97)
        Me.FontHeight.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.FontHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FontHeight.Name = "FontHeight"
        Me.FontHeight.Size = New System.Drawing.Size(43, 20)
        Me.FontHeight.TabIndex = 33
        Me.FontHeight.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(55, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Font Width"
        '
        'FontWidth
        '
        Me.FontWidth.Location = New System.Drawing.Point(6, 97)
        Me.FontWidth.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.FontWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FontWidth.Name = "FontWidth"
        Me.FontWidth.Size = New System.Drawing.Size(43, 20)
        Me.FontWidth.TabIndex = 31
        Me.FontWidth.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'ForceTransparency
        '
        Me.ForceTransparency.AutoSize = True
        Me.ForceTransparency.Location = New System.Drawing.Point(6, 169)
        Me.ForceTransparency.Name = "ForceTransparency"
        Me.ForceTransparency.Size = New System.Drawing.Size(118, 17)
        Me.ForceTransparency.TabIndex = 30
        Me.ForceTransparency.Text = "ForceTransparency"
        Me.ForceTransparency.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(353, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Zoom Factor"
        '
        'ZoomFac
        '
        Me.ZoomFac.Location = New System.Drawing.Point(304, 71)
        Me.ZoomFac.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.ZoomFac.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ZoomFac.Name = "ZoomFac"
        Me.ZoomFac.Size = New System.Drawing.Size(43, 20)
        Me.ZoomFac.TabIndex = 28
        Me.ZoomFac.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(285, 119)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(136, 23)
        Me.Button2.TabIndex = 27
        Me.Button2.Text = "Set Background Color"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'OverrideBackColor
        '
        Me.OverrideBackColor.AutoSize = True
        Me.OverrideBackColor.Location = New System.Drawing.Point(123, 123)
        Me.OverrideBackColor.Name = "OverrideBackColor"
        Me.OverrideBackColor.Size = New System.Drawing.Size(154, 17)
        Me.OverrideBackColor.TabIndex = 26
        Me.OverrideBackColor.Text = "Override Background Color"
        Me.OverrideBackColor.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(285, 142)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 23)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Set Clip Rectangle Color"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ShowBackground
        '
        Me.ShowBackground.AutoSize = True
        Me.ShowBackground.Checked = True
        Me.ShowBackground.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowBackground.Location = New System.Drawing.Point(6, 123)
        Me.ShowBackground.Name = "ShowBackground"
        Me.ShowBackground.Size = New System.Drawing.Size(114, 17)
        Me.ShowBackground.TabIndex = 24
        Me.ShowBackground.Text = "Show Background"
        Me.ShowBackground.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(207, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "ASCII Start"
        '
        'ASCIIStart
        '
        Me.ASCIIStart.Location = New System.Drawing.Point(158, 71)
        Me.ASCIIStart.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ASCIIStart.Name = "ASCIIStart"
        Me.ASCIIStart.Size = New System.Drawing.Size(43, 20)
        Me.ASCIIStart.TabIndex = 22
        Me.ASCIIStart.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(55, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Letter Spacing"
        '
        'LetterSpacing
        '
        Me.LetterSpacing.Location = New System.Drawing.Point(6, 71)
        Me.LetterSpacing.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.LetterSpacing.Name = "LetterSpacing"
        Me.LetterSpacing.Size = New System.Drawing.Size(43, 20)
        Me.LetterSpacing.TabIndex = 20
        Me.LetterSpacing.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(55, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Line Spacing"
        '
        'LineSpacing
        '
        Me.LineSpacing.Location = New System.Drawing.Point(6, 45)
        Me.LineSpacing.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.LineSpacing.Name = "LineSpacing"
        Me.LineSpacing.Size = New System.Drawing.Size(43, 20)
        Me.LineSpacing.TabIndex = 18
        Me.LineSpacing.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(353, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Clip Height"
        '
        'ClipHeight
        '
        Me.ClipHeight.Location = New System.Drawing.Point(304, 45)
        Me.ClipHeight.Maximum = New Decimal(New Integer() {640, 0, 0, 0})
        Me.ClipHeight.Name = "ClipHeight"
        Me.ClipHeight.Size = New System.Drawing.Size(43, 20)
        Me.ClipHeight.TabIndex = 16
        Me.ClipHeight.Value = New Decimal(New Integer() {24, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(207, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Clip Width"
        '
        'ClipWidth
        '
        Me.ClipWidth.Location = New System.Drawing.Point(158, 45)
        Me.ClipWidth.Maximum = New Decimal(New Integer() {640, 0, 0, 0})
        Me.ClipWidth.Name = "ClipWidth"
        Me.ClipWidth.Size = New System.Drawing.Size(43, 20)
        Me.ClipWidth.TabIndex = 14
        Me.ClipWidth.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'ShowClipRect
        '
        Me.ShowClipRect.AutoSize = True
        Me.ShowClipRect.Location = New System.Drawing.Point(123, 146)
        Me.ShowClipRect.Name = "ShowClipRect"
        Me.ShowClipRect.Size = New System.Drawing.Size(125, 17)
        Me.ShowClipRect.TabIndex = 13
        Me.ShowClipRect.Text = "Show Clip Rectangle"
        Me.ShowClipRect.UseVisualStyleBackColor = True
        '
        'EnableClipping
        '
        Me.EnableClipping.AutoSize = True
        Me.EnableClipping.Location = New System.Drawing.Point(6, 146)
        Me.EnableClipping.Name = "EnableClipping"
        Me.EnableClipping.Size = New System.Drawing.Size(99, 17)
        Me.EnableClipping.TabIndex = 12
        Me.EnableClipping.Text = "Enable Clipping"
        Me.EnableClipping.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(353, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Y Offset"
        '
        'YOffset
        '
        Me.YOffset.Location = New System.Drawing.Point(304, 19)
        Me.YOffset.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.YOffset.Name = "YOffset"
        Me.YOffset.Size = New System.Drawing.Size(43, 20)
        Me.YOffset.TabIndex = 10
        Me.YOffset.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(207, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "X Offset"
        '
        'XOffset
        '
        Me.XOffset.Location = New System.Drawing.Point(158, 19)
        Me.XOffset.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.XOffset.Name = "XOffset"
        Me.XOffset.Size = New System.Drawing.Size(43, 20)
        Me.XOffset.TabIndex = 8
        Me.XOffset.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(55, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Space Width"
        '
        'SpaceWidth
        '
        Me.SpaceWidth.Location = New System.Drawing.Point(6, 19)
        Me.SpaceWidth.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.SpaceWidth.Name = "SpaceWidth"
        Me.SpaceWidth.Size = New System.Drawing.Size(43, 20)
        Me.SpaceWidth.TabIndex = 5
        Me.SpaceWidth.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Dialog2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 218)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Font Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FontHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoomFac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ASCIIStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LetterSpacing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LineSpacing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClipHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClipWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpaceWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents OverrideBackColor As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ShowBackground As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ASCIIStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LetterSpacing As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LineSpacing As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ClipHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ClipWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents ShowClipRect As System.Windows.Forms.CheckBox
    Friend WithEvents EnableClipping As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents YOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents XOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SpaceWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ZoomFac As System.Windows.Forms.NumericUpDown
    Friend WithEvents ForceTransparency As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FontHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FontWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents IsFixedWidth As System.Windows.Forms.CheckBox
End Class

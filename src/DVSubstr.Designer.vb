<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DVSubstr
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.PosMomBox = New System.Windows.Forms.GroupBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.CapType = New System.Windows.Forms.RadioButton()
        Me.WallType = New System.Windows.Forms.RadioButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.UseDynamic = New System.Windows.Forms.CheckBox()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.PosMomBox.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label108)
        Me.GroupBox20.Controls.Add(Me.TextBox33)
        Me.GroupBox20.Controls.Add(Me.TextBox32)
        Me.GroupBox20.Controls.Add(Me.Label109)
        Me.GroupBox20.Controls.Add(Me.GroupBox18)
        Me.GroupBox20.Controls.Add(Me.PosMomBox)
        Me.GroupBox20.Controls.Add(Me.TextBox31)
        Me.GroupBox20.Controls.Add(Me.Label116)
        Me.GroupBox20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox20.Location = New System.Drawing.Point(35, 27)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(268, 324)
        Me.GroupBox20.TabIndex = 10
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Dimensions and Load Data"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(28, 287)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(122, 13)
        Me.Label108.TabIndex = 17
        Me.Label108.Text = "Minimum Overhang (Ft.):"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(161, 284)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(80, 20)
        Me.TextBox33.TabIndex = 16
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(161, 222)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(80, 20)
        Me.TextBox32.TabIndex = 15
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(16, 225)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(135, 13)
        Me.Label109.TabIndex = 14
        Me.Label109.Text = "Pavement Dead Load (Klf):"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label110)
        Me.GroupBox18.Controls.Add(Me.TextBox28)
        Me.GroupBox18.Controls.Add(Me.Label112)
        Me.GroupBox18.Controls.Add(Me.TextBox30)
        Me.GroupBox18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox18.Location = New System.Drawing.Point(15, 120)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(240, 86)
        Me.GroupBox18.TabIndex = 13
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Negative Moment Data"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(17, 52)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(119, 13)
        Me.Label110.TabIndex = 13
        Me.Label110.Text = "Top Steel Centroid (In.):"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(145, 49)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(82, 20)
        Me.TextBox28.TabIndex = 14
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(17, 21)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(119, 13)
        Me.Label112.TabIndex = 5
        Me.Label112.Text = "Bottom Width, b [-] (In.):"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(145, 18)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(82, 20)
        Me.TextBox30.TabIndex = 6
        '
        'PosMomBox
        '
        Me.PosMomBox.Controls.Add(Me.Label113)
        Me.PosMomBox.Controls.Add(Me.TextBox29)
        Me.PosMomBox.Controls.Add(Me.Label115)
        Me.PosMomBox.Controls.Add(Me.TextBox27)
        Me.PosMomBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PosMomBox.Location = New System.Drawing.Point(15, 20)
        Me.PosMomBox.Name = "PosMomBox"
        Me.PosMomBox.Size = New System.Drawing.Size(240, 85)
        Me.PosMomBox.TabIndex = 12
        Me.PosMomBox.TabStop = False
        Me.PosMomBox.Text = "Positive Moment Data"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(5, 51)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(133, 13)
        Me.Label113.TabIndex = 10
        Me.Label113.Text = "Bottom Steel Centroid (In.):"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(144, 48)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(82, 20)
        Me.TextBox29.TabIndex = 11
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(27, 21)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(108, 13)
        Me.Label115.TabIndex = 0
        Me.Label115.Text = "Top Width, b [+] (In.):"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(144, 18)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(82, 20)
        Me.TextBox27.TabIndex = 1
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(161, 253)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(80, 20)
        Me.TextBox31.TabIndex = 11
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(75, 256)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(76, 13)
        Me.Label116.TabIndex = 10
        Me.Label116.Text = "Cap Drop (In.):"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CapType)
        Me.GroupBox16.Controls.Add(Me.WallType)
        Me.GroupBox16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox16.Location = New System.Drawing.Point(35, 367)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(268, 71)
        Me.GroupBox16.TabIndex = 11
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Support Type"
        '
        'CapType
        '
        Me.CapType.AutoSize = True
        Me.CapType.Checked = True
        Me.CapType.Location = New System.Drawing.Point(16, 32)
        Me.CapType.Name = "CapType"
        Me.CapType.Size = New System.Drawing.Size(111, 17)
        Me.CapType.TabIndex = 1
        Me.CapType.TabStop = True
        Me.CapType.Text = "Cap Support Type"
        Me.CapType.UseVisualStyleBackColor = True
        '
        'WallType
        '
        Me.WallType.AutoSize = True
        Me.WallType.Location = New System.Drawing.Point(145, 32)
        Me.WallType.Name = "WallType"
        Me.WallType.Size = New System.Drawing.Size(113, 17)
        Me.WallType.TabIndex = 0
        Me.WallType.Text = "Wall Support Type"
        Me.WallType.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(79, 591)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(3)
        Me.Button2.Size = New System.Drawing.Size(171, 30)
        Me.Button2.TabIndex = 34
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(79, 539)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(3)
        Me.Button1.Size = New System.Drawing.Size(171, 30)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "Save Default Values"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.UseDynamic)
        Me.GroupBox1.Location = New System.Drawing.Point(35, 453)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 62)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Piling Live Load"
        '
        'UseDynamic
        '
        Me.UseDynamic.Checked = My.MySettings.Default.UsePileDynamic
        Me.UseDynamic.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "UsePileDynamic", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UseDynamic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UseDynamic.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.UseDynamic.Location = New System.Drawing.Point(23, 17)
        Me.UseDynamic.Name = "UseDynamic"
        Me.UseDynamic.Size = New System.Drawing.Size(200, 35)
        Me.UseDynamic.TabIndex = 33
        Me.UseDynamic.Text = "Include Dynamic Load Allowance"
        Me.UseDynamic.UseVisualStyleBackColor = True
        '
        'DVSubstr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(338, 645)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox20)
        Me.Controls.Add(Me.GroupBox16)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DVSubstr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Substructure Values"
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.PosMomBox.ResumeLayout(False)
        Me.PosMomBox.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox20 As GroupBox
    Friend WithEvents Label108 As Label
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label109 As Label
    Friend WithEvents GroupBox18 As GroupBox
    Friend WithEvents Label110 As Label
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label112 As Label
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents PosMomBox As GroupBox
    Friend WithEvents Label113 As Label
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents Label115 As Label
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents Label116 As Label
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents CapType As RadioButton
    Friend WithEvents WallType As RadioButton
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents UseDynamic As CheckBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DVBridgeData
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.TextBox25)
        Me.GroupBox3.Controls.Add(Me.Label171)
        Me.GroupBox3.Controls.Add(Me.TextBox24)
        Me.GroupBox3.Controls.Add(Me.Label181)
        Me.GroupBox3.Controls.Add(Me.TextBox22)
        Me.GroupBox3.Controls.Add(Me.Label191)
        Me.GroupBox3.Controls.Add(Me.TextBox11)
        Me.GroupBox3.Controls.Add(Me.Label201)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.Label211)
        Me.GroupBox3.Controls.Add(Me.TextBox13)
        Me.GroupBox3.Controls.Add(Me.Label221)
        Me.GroupBox3.Controls.Add(Me.TextBox16)
        Me.GroupBox3.Controls.Add(Me.Label231)
        Me.GroupBox3.Controls.Add(Me.TextBox17)
        Me.GroupBox3.Controls.Add(Me.Label241)
        Me.GroupBox3.Controls.Add(Me.TextBox18)
        Me.GroupBox3.Controls.Add(Me.Label251)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(38, 30)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(358, 401)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bridge Data"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(249, 345)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(85, 22)
        Me.TextBox25.TabIndex = 20
        Me.TextBox25.WordWrap = False
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label171.Location = New System.Drawing.Point(85, 346)
        Me.Label171.Name = "Label171"
        Me.Label171.Padding = New System.Windows.Forms.Padding(2)
        Me.Label171.Size = New System.Drawing.Size(158, 20)
        Me.Label171.TabIndex = 26
        Me.Label171.Text = "Bottom Exposure Factor:"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(249, 306)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(85, 22)
        Me.TextBox24.TabIndex = 19
        Me.TextBox24.WordWrap = False
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label181.Location = New System.Drawing.Point(102, 307)
        Me.Label181.Name = "Label181"
        Me.Label181.Padding = New System.Windows.Forms.Padding(2)
        Me.Label181.Size = New System.Drawing.Size(141, 20)
        Me.Label181.TabIndex = 24
        Me.Label181.Text = "Top Exposure Factor:"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(249, 111)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(85, 22)
        Me.TextBox22.TabIndex = 14
        Me.TextBox22.WordWrap = False
        '
        'Label191
        '
        Me.Label191.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label191.AutoSize = True
        Me.Label191.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label191.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label191.Location = New System.Drawing.Point(68, 111)
        Me.Label191.Name = "Label191"
        Me.Label191.Padding = New System.Windows.Forms.Padding(2)
        Me.Label191.Size = New System.Drawing.Size(175, 20)
        Me.Label191.TabIndex = 20
        Me.Label191.Text = "Design Lanes (Road/12=2):"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(249, 267)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(85, 22)
        Me.TextBox11.TabIndex = 18
        Me.TextBox11.WordWrap = False
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label201.Location = New System.Drawing.Point(105, 268)
        Me.Label201.Name = "Label201"
        Me.Label201.Padding = New System.Windows.Forms.Padding(2)
        Me.Label201.Size = New System.Drawing.Size(138, 20)
        Me.Label201.TabIndex = 0
        Me.Label201.Text = "Tire Wear Depth (In.):"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(249, 228)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(85, 22)
        Me.TextBox12.TabIndex = 17
        Me.TextBox12.WordWrap = False
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label211.Location = New System.Drawing.Point(94, 229)
        Me.Label211.Name = "Label211"
        Me.Label211.Padding = New System.Windows.Forms.Padding(2)
        Me.Label211.Size = New System.Drawing.Size(149, 20)
        Me.Label211.TabIndex = 0
        Me.Label211.Text = "Lower Clear Cover (In.):"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(249, 189)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(85, 22)
        Me.TextBox13.TabIndex = 16
        Me.TextBox13.WordWrap = False
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label221.Location = New System.Drawing.Point(92, 190)
        Me.Label221.Name = "Label221"
        Me.Label221.Padding = New System.Windows.Forms.Padding(2)
        Me.Label221.Size = New System.Drawing.Size(151, 20)
        Me.Label221.TabIndex = 0
        Me.Label221.Text = "Upper Clear Cover (In.):"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(249, 150)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(85, 22)
        Me.TextBox16.TabIndex = 15
        Me.TextBox16.WordWrap = False
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label231.Location = New System.Drawing.Point(88, 151)
        Me.Label231.Name = "Label231"
        Me.Label231.Padding = New System.Windows.Forms.Padding(2)
        Me.Label231.Size = New System.Drawing.Size(155, 20)
        Me.Label231.TabIndex = 0
        Me.Label231.Text = "Bridge Skew (Degrees):"
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(249, 33)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(85, 22)
        Me.TextBox17.TabIndex = 12
        Me.TextBox17.WordWrap = False
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label241.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label241.Location = New System.Drawing.Point(31, 34)
        Me.Label241.Name = "Label241"
        Me.Label241.Padding = New System.Windows.Forms.Padding(2)
        Me.Label241.Size = New System.Drawing.Size(212, 20)
        Me.Label241.TabIndex = 0
        Me.Label241.Text = "Total Bridge Section Width (Feet):"
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(249, 72)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(85, 22)
        Me.TextBox18.TabIndex = 13
        Me.TextBox18.WordWrap = False
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label251.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label251.Location = New System.Drawing.Point(95, 71)
        Me.Label251.Name = "Label251"
        Me.Label251.Padding = New System.Windows.Forms.Padding(2)
        Me.Label251.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label251.Size = New System.Drawing.Size(148, 20)
        Me.Label251.TabIndex = 0
        Me.Label251.Text = "Roadway Width (Feet):"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(38, 461)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(3)
        Me.Button1.Size = New System.Drawing.Size(171, 30)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Save Default Values"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(239, 461)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(3)
        Me.Button2.Size = New System.Drawing.Size(157, 30)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DVBridgeData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(434, 528)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DVBridgeData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Bridge Data Values"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label231 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label251 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class

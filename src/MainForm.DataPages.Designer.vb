Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.GroupBox3.Location = New System.Drawing.Point(352, 113)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(477, 539)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bridge Data"
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Navy
        Me.Button3.Location = New System.Drawing.Point(149, 484)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(180, 28)
        Me.Button3.TabIndex = 27
        Me.Button3.Text = "Set Default Values"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(332, 425)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(112, 26)
        Me.TextBox25.TabIndex = 20
        Me.TextBox25.WordWrap = False
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label171.Location = New System.Drawing.Point(113, 426)
        Me.Label171.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label171.Name = "Label171"
        Me.Label171.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label171.Size = New System.Drawing.Size(202, 24)
        Me.Label171.TabIndex = 26
        Me.Label171.Text = "Bottom Exposure Factor:"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(332, 377)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(112, 26)
        Me.TextBox24.TabIndex = 19
        Me.TextBox24.WordWrap = False
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label181.Location = New System.Drawing.Point(136, 378)
        Me.Label181.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label181.Name = "Label181"
        Me.Label181.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label181.Size = New System.Drawing.Size(176, 24)
        Me.Label181.TabIndex = 24
        Me.Label181.Text = "Top Exposure Factor:"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(332, 137)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(112, 26)
        Me.TextBox22.TabIndex = 14
        Me.TextBox22.WordWrap = False
        '
        'Label191
        '
        Me.Label191.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label191.AutoSize = True
        Me.Label191.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label191.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label191.Location = New System.Drawing.Point(91, 139)
        Me.Label191.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label191.Name = "Label191"
        Me.Label191.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label191.Size = New System.Drawing.Size(222, 24)
        Me.Label191.TabIndex = 20
        Me.Label191.Text = "Design Lanes (Road/12=2):"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(332, 329)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(112, 26)
        Me.TextBox11.TabIndex = 18
        Me.TextBox11.WordWrap = False
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label201.Location = New System.Drawing.Point(140, 330)
        Me.Label201.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label201.Name = "Label201"
        Me.Label201.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label201.Size = New System.Drawing.Size(178, 24)
        Me.Label201.TabIndex = 0
        Me.Label201.Text = "Tire Wear Depth (In.):"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(332, 281)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(112, 26)
        Me.TextBox12.TabIndex = 17
        Me.TextBox12.WordWrap = False
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label211.Location = New System.Drawing.Point(125, 282)
        Me.Label211.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label211.Name = "Label211"
        Me.Label211.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label211.Size = New System.Drawing.Size(194, 24)
        Me.Label211.TabIndex = 0
        Me.Label211.Text = "Lower Clear Cover (In.):"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(332, 233)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(112, 26)
        Me.TextBox13.TabIndex = 16
        Me.TextBox13.WordWrap = False
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label221.Location = New System.Drawing.Point(123, 234)
        Me.Label221.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label221.Name = "Label221"
        Me.Label221.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label221.Size = New System.Drawing.Size(193, 24)
        Me.Label221.TabIndex = 0
        Me.Label221.Text = "Upper Clear Cover (In.):"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(332, 185)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(112, 26)
        Me.TextBox16.TabIndex = 15
        Me.TextBox16.WordWrap = False
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label231.Location = New System.Drawing.Point(117, 186)
        Me.Label231.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label231.Name = "Label231"
        Me.Label231.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label231.Size = New System.Drawing.Size(195, 24)
        Me.Label231.TabIndex = 0
        Me.Label231.Text = "Bridge Skew (Degrees):"
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(332, 41)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(112, 26)
        Me.TextBox17.TabIndex = 12
        Me.TextBox17.WordWrap = False
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label241.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label241.Location = New System.Drawing.Point(41, 42)
        Me.Label241.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label241.Name = "Label241"
        Me.Label241.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label241.Size = New System.Drawing.Size(270, 24)
        Me.Label241.TabIndex = 0
        Me.Label241.Text = "Total Bridge Section Width (Feet):"
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(332, 89)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(112, 26)
        Me.TextBox18.TabIndex = 13
        Me.TextBox18.WordWrap = False
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label251.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label251.Location = New System.Drawing.Point(127, 89)
        Me.Label251.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label251.Name = "Label251"
        Me.Label251.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label251.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label251.Size = New System.Drawing.Size(186, 24)
        Me.Label251.TabIndex = 0
        Me.Label251.Text = "Roadway Width (Feet):"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.TextBox0)
        Me.GroupBox1.Controls.Add(Me.Label0)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 20)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(811, 74)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'TextBox0
        '
        Me.TextBox0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox0.Location = New System.Drawing.Point(179, 27)
        Me.TextBox0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox0.MaxLength = 58
        Me.TextBox0.Name = "TextBox0"
        Me.TextBox0.Size = New System.Drawing.Size(591, 26)
        Me.TextBox0.TabIndex = 1
        Me.TextBox0.WordWrap = False
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(23, 27)
        Me.Label0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label0.Name = "Label0"
        Me.Label0.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label0.Size = New System.Drawing.Size(138, 24)
        Me.Label0.TabIndex = 0
        Me.Label0.Text = "Job Description:"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Nspans)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(19, 113)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(299, 539)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Span Data (Feet)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(41, 44)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(139, 20)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Number of Spans"
        '
        'Nspans
        '
        Me.Nspans.Location = New System.Drawing.Point(195, 41)
        Me.Nspans.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Nspans.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Nspans.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nspans.Name = "Nspans"
        Me.Nspans.Size = New System.Drawing.Size(59, 26)
        Me.Nspans.TabIndex = 11
        Me.Nspans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Nspans.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(140, 474)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(112, 26)
        Me.TextBox9.TabIndex = 10
        Me.TextBox9.WordWrap = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(41, 474)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label9.Size = New System.Drawing.Size(81, 24)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Span #9:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(140, 426)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(112, 26)
        Me.TextBox8.TabIndex = 9
        Me.TextBox8.WordWrap = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(41, 426)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label8.Size = New System.Drawing.Size(81, 24)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Span #8:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(140, 379)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(112, 26)
        Me.TextBox7.TabIndex = 8
        Me.TextBox7.WordWrap = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(41, 379)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label7.Size = New System.Drawing.Size(81, 24)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Span #7:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(140, 332)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(112, 26)
        Me.TextBox6.TabIndex = 7
        Me.TextBox6.WordWrap = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(41, 332)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label6.Size = New System.Drawing.Size(81, 24)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Span #6:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(140, 286)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(112, 26)
        Me.TextBox5.TabIndex = 6
        Me.TextBox5.WordWrap = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(41, 286)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label5.Size = New System.Drawing.Size(81, 24)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Span #5:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(140, 239)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(112, 26)
        Me.TextBox4.TabIndex = 5
        Me.TextBox4.WordWrap = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(41, 239)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label4.Size = New System.Drawing.Size(81, 24)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Span #4:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(140, 192)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(112, 26)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(41, 192)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label3.Size = New System.Drawing.Size(81, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Span #3:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(140, 145)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(112, 26)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(41, 145)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label2.Size = New System.Drawing.Size(81, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Span #2:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(140, 98)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(112, 26)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.WordWrap = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(41, 98)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label1.Size = New System.Drawing.Size(81, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Span #1:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 50)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1523, 726)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "Slab Data Entry"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel6.Controls.Add(Me.GroupBox71)
        Me.Panel6.Controls.Add(Me.GroupBox4)
        Me.Panel6.Controls.Add(Me.SlabDefn)
        Me.Panel6.Controls.Add(Me.HaunchDefn)
        Me.Panel6.Controls.Add(Me.GroupBox8)
        Me.Panel6.Controls.Add(Me.PBox1)
        Me.Panel6.Controls.Add(Me.PBox4)
        Me.Panel6.Controls.Add(Me.PBox3)
        Me.Panel6.Controls.Add(Me.PBox2)
        Me.Panel6.Location = New System.Drawing.Point(37, 6)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1253, 604)
        Me.Panel6.TabIndex = 10
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.PBox0)
        Me.GroupBox71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox71.Location = New System.Drawing.Point(472, 26)
        Me.GroupBox71.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox71.Size = New System.Drawing.Size(755, 315)
        Me.GroupBox71.TabIndex = 6
        Me.GroupBox71.TabStop = False
        Me.GroupBox71.Text = "Slab Geometry"
        '
        'PBox0
        '
        Me.PBox0.BackgroundImage = CType(resources.GetObject("PBox0.BackgroundImage"), System.Drawing.Image)
        Me.PBox0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBox0.InitialImage = Nothing
        Me.PBox0.Location = New System.Drawing.Point(25, -7)
        Me.PBox0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PBox0.Name = "PBox0"
        Me.PBox0.Size = New System.Drawing.Size(705, 350)
        Me.PBox0.TabIndex = 0
        Me.PBox0.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.UnitPrint)
        Me.GroupBox4.Controls.Add(Me.Parabox)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox4.Location = New System.Drawing.Point(25, 239)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(401, 102)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Slab Print Options"
        '
        'UnitPrint
        '
        Me.UnitPrint.AutoSize = True
        Me.UnitPrint.Checked = My.MySettings.Default.PrintUnit
        Me.UnitPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UnitPrint.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PrintUnit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UnitPrint.Location = New System.Drawing.Point(35, 33)
        Me.UnitPrint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UnitPrint.Name = "UnitPrint"
        Me.UnitPrint.Size = New System.Drawing.Size(221, 20)
        Me.UnitPrint.TabIndex = 5
        Me.UnitPrint.Text = "Print Distributed Unit Load Table"
        Me.UnitPrint.UseVisualStyleBackColor = True
        '
        'Parabox
        '
        Me.Parabox.AutoSize = True
        Me.Parabox.Checked = My.MySettings.Default.PrintPara
        Me.Parabox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Parabox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PrintPara", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Parabox.Location = New System.Drawing.Point(35, 62)
        Me.Parabox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Parabox.Name = "Parabox"
        Me.Parabox.Size = New System.Drawing.Size(236, 20)
        Me.Parabox.TabIndex = 4
        Me.Parabox.Text = "Print Parabolic Haunch 1/5th Points"
        Me.Parabox.UseVisualStyleBackColor = True
        '
        'SlabDefn
        '
        Me.SlabDefn.Controls.Add(Me.AllSpans)
        Me.SlabDefn.Controls.Add(Me.PrevSpan)
        Me.SlabDefn.Controls.Add(Me.NextSpan)
        Me.SlabDefn.Controls.Add(Me.Label26)
        Me.SlabDefn.Controls.Add(Me.Label27)
        Me.SlabDefn.Controls.Add(Me.TextBox23)
        Me.SlabDefn.Controls.Add(Me.Label28)
        Me.SlabDefn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SlabDefn.Location = New System.Drawing.Point(25, 368)
        Me.SlabDefn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SlabDefn.Name = "SlabDefn"
        Me.SlabDefn.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SlabDefn.Size = New System.Drawing.Size(403, 217)
        Me.SlabDefn.TabIndex = 8
        Me.SlabDefn.TabStop = False
        Me.SlabDefn.Text = "Slab Definition - SPAN #1"
        '
        'AllSpans
        '
        Me.AllSpans.AutoSize = True
        Me.AllSpans.Location = New System.Drawing.Point(97, 182)
        Me.AllSpans.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AllSpans.Name = "AllSpans"
        Me.AllSpans.Size = New System.Drawing.Size(205, 20)
        Me.AllSpans.TabIndex = 29
        Me.AllSpans.Text = "Use This Depth For All Spans"
        Me.AllSpans.UseVisualStyleBackColor = True
        '
        'PrevSpan
        '
        Me.PrevSpan.Location = New System.Drawing.Point(45, 133)
        Me.PrevSpan.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PrevSpan.Name = "PrevSpan"
        Me.PrevSpan.Size = New System.Drawing.Size(136, 31)
        Me.PrevSpan.TabIndex = 28
        Me.PrevSpan.Text = "Previous Span"
        Me.PrevSpan.UseVisualStyleBackColor = True
        '
        'NextSpan
        '
        Me.NextSpan.Location = New System.Drawing.Point(223, 133)
        Me.NextSpan.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NextSpan.Name = "NextSpan"
        Me.NextSpan.Size = New System.Drawing.Size(136, 31)
        Me.NextSpan.TabIndex = 27
        Me.NextSpan.Text = "Next Span"
        Me.NextSpan.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label26.Location = New System.Drawing.Point(89, 47)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(215, 20)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "Constant Depth Bridge = 25.00 (In.)"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label27.Location = New System.Drawing.Point(68, 27)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(277, 20)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "Recommended Minimum Slab Thickness for"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(228, 87)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(101, 22)
        Me.TextBox23.TabIndex = 23
        Me.TextBox23.WordWrap = False
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label28.Location = New System.Drawing.Point(41, 89)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(176, 21)
        Me.Label28.TabIndex = 24
        Me.Label28.Text = "Total Slab Depth (In.):"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HaunchDefn
        '
        Me.HaunchDefn.Controls.Add(Me.Label29)
        Me.HaunchDefn.Controls.Add(Me.Label30)
        Me.HaunchDefn.Controls.Add(Me.TextBox26)
        Me.HaunchDefn.Controls.Add(Me.TextBox34)
        Me.HaunchDefn.Controls.Add(Me.AllHaunches)
        Me.HaunchDefn.Controls.Add(Me.NextHaunch)
        Me.HaunchDefn.Controls.Add(Me.PrevHaunch)
        Me.HaunchDefn.Controls.Add(Me.Label31)
        Me.HaunchDefn.Controls.Add(Me.Label32)
        Me.HaunchDefn.Controls.Add(Me.TextBox37)
        Me.HaunchDefn.Controls.Add(Me.Label33)
        Me.HaunchDefn.Controls.Add(Me.TextBox36)
        Me.HaunchDefn.Controls.Add(Me.TextBox35)
        Me.HaunchDefn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HaunchDefn.Location = New System.Drawing.Point(472, 368)
        Me.HaunchDefn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.HaunchDefn.Name = "HaunchDefn"
        Me.HaunchDefn.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.HaunchDefn.Size = New System.Drawing.Size(755, 217)
        Me.HaunchDefn.TabIndex = 7
        Me.HaunchDefn.TabStop = False
        Me.HaunchDefn.Text = "Haunch Definition - SUPPORT #2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(385, 91)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(186, 17)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "Right Offset Length (Ft.)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(40, 91)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(176, 17)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "Left Offset Length (Ft.)"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(616, 87)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(91, 22)
        Me.TextBox26.TabIndex = 16
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(268, 87)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(91, 22)
        Me.TextBox34.TabIndex = 15
        '
        'AllHaunches
        '
        Me.AllHaunches.AutoSize = True
        Me.AllHaunches.Location = New System.Drawing.Point(267, 181)
        Me.AllHaunches.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AllHaunches.Name = "AllHaunches"
        Me.AllHaunches.Size = New System.Drawing.Size(246, 20)
        Me.AllHaunches.TabIndex = 12
        Me.AllHaunches.Text = "Use This Definition For All Haunches"
        Me.AllHaunches.UseVisualStyleBackColor = True
        '
        'NextHaunch
        '
        Me.NextHaunch.Location = New System.Drawing.Point(227, 132)
        Me.NextHaunch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NextHaunch.Name = "NextHaunch"
        Me.NextHaunch.Size = New System.Drawing.Size(133, 31)
        Me.NextHaunch.TabIndex = 0
        Me.NextHaunch.Text = "Next Haunch"
        Me.NextHaunch.UseVisualStyleBackColor = True
        '
        'PrevHaunch
        '
        Me.PrevHaunch.Location = New System.Drawing.Point(47, 132)
        Me.PrevHaunch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PrevHaunch.Name = "PrevHaunch"
        Me.PrevHaunch.Size = New System.Drawing.Size(133, 31)
        Me.PrevHaunch.TabIndex = 11
        Me.PrevHaunch.Text = "Previous Haunch"
        Me.PrevHaunch.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(385, 44)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(215, 17)
        Me.Label31.TabIndex = 14
        Me.Label31.Text = "Right Transition Length (Ft.)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(40, 44)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(205, 17)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "Left Transition Length (Ft.)"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(616, 135)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(91, 22)
        Me.TextBox37.TabIndex = 10
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(385, 139)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(205, 17)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = "Slab Depth @ Support (In.)"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(616, 41)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(91, 22)
        Me.TextBox36.TabIndex = 8
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(268, 41)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(91, 22)
        Me.TextBox35.TabIndex = 7
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Parabolicslab)
        Me.GroupBox8.Controls.Add(Me.Taperslab)
        Me.GroupBox8.Controls.Add(Me.Dropslab)
        Me.GroupBox8.Controls.Add(Me.Flatslab)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox8.Location = New System.Drawing.Point(25, 26)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox8.Size = New System.Drawing.Size(403, 188)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Slab Bridge Type"
        '
        'Parabolicslab
        '
        Me.Parabolicslab.AutoSize = True
        Me.Parabolicslab.Location = New System.Drawing.Point(35, 142)
        Me.Parabolicslab.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Parabolicslab.Name = "Parabolicslab"
        Me.Parabolicslab.Size = New System.Drawing.Size(266, 20)
        Me.Parabolicslab.TabIndex = 3
        Me.Parabolicslab.TabStop = True
        Me.Parabolicslab.Text = "Variable Depth Slab - Parabolic Haunch"
        Me.Parabolicslab.UseVisualStyleBackColor = True
        '
        'Taperslab
        '
        Me.Taperslab.AutoSize = True
        Me.Taperslab.Location = New System.Drawing.Point(35, 106)
        Me.Taperslab.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Taperslab.Name = "Taperslab"
        Me.Taperslab.Size = New System.Drawing.Size(300, 20)
        Me.Taperslab.TabIndex = 2
        Me.Taperslab.TabStop = True
        Me.Taperslab.Text = "Variable Depth Slab - Slope Tapered Haunch"
        Me.Taperslab.UseVisualStyleBackColor = True
        '
        'Dropslab
        '
        Me.Dropslab.AutoSize = True
        Me.Dropslab.Location = New System.Drawing.Point(35, 70)
        Me.Dropslab.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Dropslab.Name = "Dropslab"
        Me.Dropslab.Size = New System.Drawing.Size(299, 20)
        Me.Dropslab.TabIndex = 1
        Me.Dropslab.TabStop = True
        Me.Dropslab.Text = "Variable Depth Slab - Constant Depth Haunch"
        Me.Dropslab.UseVisualStyleBackColor = True
        '
        'Flatslab
        '
        Me.Flatslab.AutoSize = True
        Me.Flatslab.Location = New System.Drawing.Point(35, 34)
        Me.Flatslab.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Flatslab.Name = "Flatslab"
        Me.Flatslab.Size = New System.Drawing.Size(285, 20)
        Me.Flatslab.TabIndex = 0
        Me.Flatslab.TabStop = True
        Me.Flatslab.Text = "Constant Slab Depth per Span - No Haunch"
        Me.Flatslab.UseVisualStyleBackColor = True
        '
        'PBox1
        '
        Me.PBox1.Location = New System.Drawing.Point(25, 6)
        Me.PBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PBox1.Name = "PBox1"
        Me.PBox1.Size = New System.Drawing.Size(49, 14)
        Me.PBox1.TabIndex = 4
        Me.PBox1.TabStop = False
        '
        'PBox4
        '
        Me.PBox4.BackgroundImage = CType(resources.GetObject("PBox4.BackgroundImage"), System.Drawing.Image)
        Me.PBox4.Location = New System.Drawing.Point(256, 6)
        Me.PBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PBox4.Name = "PBox4"
        Me.PBox4.Size = New System.Drawing.Size(51, 14)
        Me.PBox4.TabIndex = 3
        Me.PBox4.TabStop = False
        '
        'PBox3
        '
        Me.PBox3.BackgroundImage = CType(resources.GetObject("PBox3.BackgroundImage"), System.Drawing.Image)
        Me.PBox3.Location = New System.Drawing.Point(169, 6)
        Me.PBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PBox3.Name = "PBox3"
        Me.PBox3.Size = New System.Drawing.Size(56, 14)
        Me.PBox3.TabIndex = 2
        Me.PBox3.TabStop = False
        '
        'PBox2
        '
        Me.PBox2.BackgroundImage = CType(resources.GetObject("PBox2.BackgroundImage"), System.Drawing.Image)
        Me.PBox2.Location = New System.Drawing.Point(92, 6)
        Me.PBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PBox2.Name = "PBox2"
        Me.PBox2.Size = New System.Drawing.Size(59, 14)
        Me.PBox2.TabIndex = 1
        Me.PBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.Panel7)
        Me.TabPage3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage3.Location = New System.Drawing.Point(4, 50)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage3.Size = New System.Drawing.Size(1523, 726)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Material Data Entry"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel7.Controls.Add(Me.GroupBox11)
        Me.Panel7.Location = New System.Drawing.Point(309, 4)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(553, 686)
        Me.Panel7.TabIndex = 3
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Button4)
        Me.GroupBox11.Controls.Add(Me.BottomEpoxy)
        Me.GroupBox11.Controls.Add(Me.TextBox38)
        Me.GroupBox11.Controls.Add(Me.Label13)
        Me.GroupBox11.Controls.Add(Me.TopEpoxy)
        Me.GroupBox11.Controls.Add(Me.GroupBox9)
        Me.GroupBox11.Controls.Add(Me.GroupBox10)
        Me.GroupBox11.Controls.Add(Me.LabelEc)
        Me.GroupBox11.Controls.Add(Me.TextBox19)
        Me.GroupBox11.Controls.Add(Me.Label35)
        Me.GroupBox11.Controls.Add(Me.TextBox10)
        Me.GroupBox11.Controls.Add(Me.Label36)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox11.Location = New System.Drawing.Point(37, 16)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox11.Size = New System.Drawing.Size(475, 651)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Material Properties"
        '
        'Button4
        '
        Me.Button4.ForeColor = System.Drawing.Color.Navy
        Me.Button4.Location = New System.Drawing.Point(147, 596)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(180, 28)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "Set Default Values"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'BottomEpoxy
        '
        Me.BottomEpoxy.AutoSize = True
        Me.BottomEpoxy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomEpoxy.Location = New System.Drawing.Point(77, 118)
        Me.BottomEpoxy.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BottomEpoxy.Name = "BottomEpoxy"
        Me.BottomEpoxy.Size = New System.Drawing.Size(215, 21)
        Me.BottomEpoxy.TabIndex = 24
        Me.BottomEpoxy.Text = "Bottom Steel is Epoxy Coated"
        Me.BottomEpoxy.UseVisualStyleBackColor = True
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(300, 169)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(112, 23)
        Me.TextBox38.TabIndex = 23
        Me.TextBox38.WordWrap = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(32, 170)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label13.Size = New System.Drawing.Size(257, 21)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Reinforced Concrete Unit Weight (kcf):"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TopEpoxy
        '
        Me.TopEpoxy.AutoSize = True
        Me.TopEpoxy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopEpoxy.Location = New System.Drawing.Point(77, 81)
        Me.TopEpoxy.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TopEpoxy.Name = "TopEpoxy"
        Me.TopEpoxy.Size = New System.Drawing.Size(196, 21)
        Me.TopEpoxy.TabIndex = 21
        Me.TopEpoxy.Text = "Top Steel is Epoxy Coated"
        Me.TopEpoxy.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox21)
        Me.GroupBox9.Controls.Add(Me.RadioButton3)
        Me.GroupBox9.Controls.Add(Me.RadioButton4)
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox9.Location = New System.Drawing.Point(48, 462)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox9.Size = New System.Drawing.Size(383, 111)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Dead Load Deflection (Ksi)"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(217, 58)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(129, 23)
        Me.TextBox21.TabIndex = 17
        Me.TextBox21.WordWrap = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton3.Location = New System.Drawing.Point(29, 31)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(187, 21)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Use Calculated (E) Value"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton4.Location = New System.Drawing.Point(29, 59)
        Me.RadioButton4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(175, 21)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.Text = "User Defined (E) Value"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.TextBox20)
        Me.GroupBox10.Controls.Add(Me.RadioButton2)
        Me.GroupBox10.Controls.Add(Me.RadioButton1)
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox10.Location = New System.Drawing.Point(48, 316)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox10.Size = New System.Drawing.Size(383, 111)
        Me.GroupBox10.TabIndex = 18
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Live Load Deflection (Ksi)"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(217, 58)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(129, 23)
        Me.TextBox20.TabIndex = 17
        Me.TextBox20.WordWrap = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton2.Location = New System.Drawing.Point(29, 59)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(175, 21)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "User Defined (E) Value"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton1.Location = New System.Drawing.Point(29, 31)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(187, 21)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Use Calculated (E) Value"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'LabelEc
        '
        Me.LabelEc.AutoSize = True
        Me.LabelEc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelEc.Location = New System.Drawing.Point(44, 271)
        Me.LabelEc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelEc.Name = "LabelEc"
        Me.LabelEc.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelEc.Size = New System.Drawing.Size(310, 21)
        Me.LabelEc.TabIndex = 17
        Me.LabelEc.Text = "Calculated Concrete Modulus of Elasticity (Ksi):"
        Me.LabelEc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(300, 217)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(112, 23)
        Me.TextBox19.TabIndex = 15
        Me.TextBox19.WordWrap = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(44, 217)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label35.Size = New System.Drawing.Size(251, 21)
        Me.Label35.TabIndex = 14
        Me.Label35.Text = "Concrete Compressive Strength (Ksi):"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(299, 36)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(112, 23)
        Me.TextBox10.TabIndex = 13
        Me.TextBox10.WordWrap = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(41, 36)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label36.Size = New System.Drawing.Size(252, 21)
        Me.Label36.TabIndex = 12
        Me.Label36.Text = "Reinforcing Steel Yield Strength (Ksi):"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 50)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage4.Size = New System.Drawing.Size(1523, 726)
        Me.TabPage4.TabIndex = 9
        Me.TabPage4.Text = "Reinforcing Development and Splices"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox28)
        Me.Panel1.Location = New System.Drawing.Point(188, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1051, 751)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.DeftoCurTable)
        Me.GroupBox28.Controls.Add(Me.Button8)
        Me.GroupBox28.Controls.Add(Me.LdSpliceTable)
        Me.GroupBox28.Controls.Add(Me.GroupBox29)
        Me.GroupBox28.Location = New System.Drawing.Point(27, 14)
        Me.GroupBox28.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox28.Size = New System.Drawing.Size(1000, 729)
        Me.GroupBox28.TabIndex = 4
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Reinforcing Development and Splice Details"
        '
        'DeftoCurTable
        '
        Me.DeftoCurTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeftoCurTable.Location = New System.Drawing.Point(143, 674)
        Me.DeftoCurTable.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DeftoCurTable.Name = "DeftoCurTable"
        Me.DeftoCurTable.Size = New System.Drawing.Size(455, 31)
        Me.DeftoCurTable.TabIndex = 30
        Me.DeftoCurTable.Text = "Replace Current Table with Default Table Values"
        Me.DeftoCurTable.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Navy
        Me.Button8.Location = New System.Drawing.Point(629, 674)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(221, 31)
        Me.Button8.TabIndex = 29
        Me.Button8.Text = "Set Default Values"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'LdSpliceTable
        '
        Me.LdSpliceTable.AllowUserToAddRows = False
        Me.LdSpliceTable.AllowUserToDeleteRows = False
        Me.LdSpliceTable.AllowUserToResizeColumns = False
        Me.LdSpliceTable.AllowUserToResizeRows = False
        Me.LdSpliceTable.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.LdSpliceTable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LdSpliceTable.ColumnHeadersHeight = 29
        Me.LdSpliceTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.LdSpliceTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BarSize, Me.TopLd, Me.TopSplice, Me.BottomLd, Me.BottomSplice})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LdSpliceTable.DefaultCellStyle = DataGridViewCellStyle1
        Me.LdSpliceTable.GridColor = System.Drawing.SystemColors.ControlLight
        Me.LdSpliceTable.Location = New System.Drawing.Point(121, 426)
        Me.LdSpliceTable.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LdSpliceTable.MultiSelect = False
        Me.LdSpliceTable.Name = "LdSpliceTable"
        Me.LdSpliceTable.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
    End Sub

End Class

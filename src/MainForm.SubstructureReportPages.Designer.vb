Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(460, 57)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(121, 18)
        Me.Label97.TabIndex = 29
        Me.Label97.Text = "MINIMUM LIVE"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(341, 57)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(86, 18)
        Me.Label66.TabIndex = 28
        Me.Label66.Text = "INTERIOR"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(16, 97)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(176, 17)
        Me.Label99.TabIndex = 27
        Me.Label99.Text = "(LOADS ARE FACTORED)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(213, 57)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(92, 18)
        Me.Label64.TabIndex = 26
        Me.Label64.Text = "EXTERIOR"
        '
        'MinPileLoad
        '
        Me.MinPileLoad.AutoSize = True
        Me.MinPileLoad.Location = New System.Drawing.Point(487, 97)
        Me.MinPileLoad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MinPileLoad.Name = "MinPileLoad"
        Me.MinPileLoad.Size = New System.Drawing.Size(67, 16)
        Me.MinPileLoad.TabIndex = 25
        Me.MinPileLoad.Text = "30.00 Kips"
        Me.MinPileLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PileIn
        '
        Me.PileIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PileIn.FormattingEnabled = True
        Me.PileIn.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.PileIn.Location = New System.Drawing.Point(121, 23)
        Me.PileIn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PileIn.Name = "PileIn"
        Me.PileIn.Size = New System.Drawing.Size(65, 24)
        Me.PileIn.TabIndex = 24
        '
        'PileFt
        '
        Me.PileFt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PileFt.FormattingEnabled = True
        Me.PileFt.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.PileFt.Location = New System.Drawing.Point(20, 23)
        Me.PileFt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PileFt.Name = "PileFt"
        Me.PileFt.Size = New System.Drawing.Size(65, 24)
        Me.PileFt.TabIndex = 23
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(188, 30)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(20, 16)
        Me.Label102.TabIndex = 22
        Me.Label102.Text = "In."
        '
        'IntPileLoad
        '
        Me.IntPileLoad.AutoSize = True
        Me.IntPileLoad.Location = New System.Drawing.Point(349, 97)
        Me.IntPileLoad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.IntPileLoad.Name = "IntPileLoad"
        Me.IntPileLoad.Size = New System.Drawing.Size(67, 16)
        Me.IntPileLoad.TabIndex = 21
        Me.IntPileLoad.Text = "30.00 Kips"
        Me.IntPileLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ExtPileLoad
        '
        Me.ExtPileLoad.AutoSize = True
        Me.ExtPileLoad.Location = New System.Drawing.Point(224, 97)
        Me.ExtPileLoad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ExtPileLoad.Name = "ExtPileLoad"
        Me.ExtPileLoad.Size = New System.Drawing.Size(67, 16)
        Me.ExtPileLoad.TabIndex = 20
        Me.ExtPileLoad.Text = "30.00 Kips"
        Me.ExtPileLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(213, 74)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(92, 18)
        Me.Label105.TabIndex = 18
        Me.Label105.Text = "PILE LOAD"
        '
        'PileLayout
        '
        Me.PileLayout.AutoSize = True
        Me.PileLayout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PileLayout.Location = New System.Drawing.Point(232, 20)
        Me.PileLayout.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.PileLayout.Name = "PileLayout"
        Me.PileLayout.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.PileLayout.Size = New System.Drawing.Size(140, 30)
        Me.PileLayout.TabIndex = 17
        Me.PileLayout.Text = "Select Pile Spacing"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(87, 30)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(21, 16)
        Me.Label107.TabIndex = 0
        Me.Label107.Text = "Ft."
        '
        'TempBox
        '
        Me.TempBox.Location = New System.Drawing.Point(759, -5)
        Me.TempBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TempBox.Name = "TempBox"
        Me.TempBox.Size = New System.Drawing.Size(67, 5)
        Me.TempBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TempBox.TabIndex = 6
        Me.TempBox.TabStop = False
        '
        'ToolStripContainer3
        '
        Me.ToolStripContainer3.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer3.ContentPanel
        '
        Me.ToolStripContainer3.ContentPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ToolStripContainer3.ContentPanel.Size = New System.Drawing.Size(1523, 7)
        Me.ToolStripContainer3.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripContainer3.LeftToolStripPanelVisible = False
        Me.ToolStripContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ToolStripContainer3.Name = "ToolStripContainer3"
        Me.ToolStripContainer3.RightToolStripPanelVisible = False
        Me.ToolStripContainer3.Size = New System.Drawing.Size(1523, 34)
        Me.ToolStripContainer3.TabIndex = 11
        Me.ToolStripContainer3.Text = "ToolStripContainer3"
        '
        'ToolStripContainer3.TopToolStripPanel
        '
        Me.ToolStripContainer3.TopToolStripPanel.Controls.Add(Me.ToolStrip3)
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrevSupport, Me.ToolStripSeparator6, Me.NextSupport, Me.ToolStripSeparator7, Me.CopySupport, Me.ToolStripSeparator8, Me.AcceptDesign, Me.ToolStripSeparator9, Me.SubDesigned, Me.ToolStripSeparator20, Me.SetDefaultValues})
        Me.ToolStrip3.Location = New System.Drawing.Point(4, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(963, 27)
        Me.ToolStrip3.TabIndex = 0
        '
        'PrevSupport
        '
        Me.PrevSupport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PrevSupport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrevSupport.Name = "PrevSupport"
        Me.PrevSupport.Size = New System.Drawing.Size(125, 24)
        Me.PrevSupport.Text = "Previous Support"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 27)
        '
        'NextSupport
        '
        Me.NextSupport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NextSupport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NextSupport.Name = "NextSupport"
        Me.NextSupport.Size = New System.Drawing.Size(101, 24)
        Me.NextSupport.Text = "Next Support"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 27)
        '
        'CopySupport
        '
        Me.CopySupport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CopySupport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopySupport.Name = "CopySupport"
        Me.CopySupport.Size = New System.Drawing.Size(104, 24)
        Me.CopySupport.Text = "Copy Support"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 27)
        '
        'AcceptDesign
        '
        Me.AcceptDesign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AcceptDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AcceptDesign.Name = "AcceptDesign"
        Me.AcceptDesign.Size = New System.Drawing.Size(109, 24)
        Me.AcceptDesign.Text = "Accept Design"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 27)
        '
        'SubDesigned
        '
        Me.SubDesigned.BackColor = System.Drawing.Color.Transparent
        Me.SubDesigned.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubDesigned.ForeColor = System.Drawing.Color.Red
        Me.SubDesigned.Margin = New System.Windows.Forms.Padding(10, 1, 10, 2)
        Me.SubDesigned.Name = "SubDesigned"
        Me.SubDesigned.Size = New System.Drawing.Size(328, 24)
        Me.SubDesigned.Text = "SUPPORT #1 DESIGN NOT ACCEPTED"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 27)
        '
        'SetDefaultValues
        '
        Me.SetDefaultValues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SetDefaultValues.ForeColor = System.Drawing.Color.Navy
        Me.SetDefaultValues.Image = CType(resources.GetObject("SetDefaultValues.Image"), System.Drawing.Image)
        Me.SetDefaultValues.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SetDefaultValues.Name = "SetDefaultValues"
        Me.SetDefaultValues.Size = New System.Drawing.Size(133, 24)
        Me.SetDefaultValues.Text = "Set Default Values"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.PdfViewer1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 50)
        Me.TabPage9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1523, 726)
        Me.TabPage9.TabIndex = 4
        Me.TabPage9.Text = "Report Page"
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.TabPage9.Visible = False
        '
        'PdfViewer1
        '
        Me.PdfViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PdfViewer1.Location = New System.Drawing.Point(0, 0)
        Me.PdfViewer1.Margin = New System.Windows.Forms.Padding(0)
        Me.PdfViewer1.Name = "PdfViewer1"
        Me.PdfViewer1.ShowToolbar = False
        Me.PdfViewer1.Size = New System.Drawing.Size(1523, 726)
        Me.PdfViewer1.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(143, 526)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 14)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Alex Morgan, P.E., S.E."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VLabel1
        '
        Me.VLabel1.AutoSize = True
        Me.VLabel1.BackColor = System.Drawing.Color.Transparent
        Me.VLabel1.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VLabel1.ForeColor = System.Drawing.Color.Navy
        Me.VLabel1.Location = New System.Drawing.Point(31, 135)
        Me.VLabel1.Name = "VLabel1"
        Me.VLabel1.Size = New System.Drawing.Size(359, 24)
        Me.VLabel1.TabIndex = 6
        Me.VLabel1.Text = "Variable Depth Slab Bridge Design"
        Me.VLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(143, 490)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 16)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Northfield Engineering, LLC"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VLabel3
        '
        Me.VLabel3.AutoSize = True
        Me.VLabel3.BackColor = System.Drawing.Color.Transparent
        Me.VLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VLabel3.ForeColor = System.Drawing.Color.Navy
        Me.VLabel3.Location = New System.Drawing.Point(152, 470)
        Me.VLabel3.Name = "VLabel3"
        Me.VLabel3.Size = New System.Drawing.Size(115, 16)
        Me.VLabel3.TabIndex = 3
        Me.VLabel3.Text = "Copyright © 2011"
        Me.VLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VLabel2
        '
        Me.VLabel2.AutoSize = True
        Me.VLabel2.BackColor = System.Drawing.Color.Transparent
        Me.VLabel2.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VLabel2.ForeColor = System.Drawing.Color.Navy
        Me.VLabel2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VLabel2.Location = New System.Drawing.Point(160, 176)
        Me.VLabel2.Name = "VLabel2"
        Me.VLabel2.Size = New System.Drawing.Size(115, 23)
        Me.VLabel2.TabIndex = 4
        Me.VLabel2.Text = "Version 3.0"
        Me.VLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VLabel4
        '
        Me.VLabel4.AutoSize = True
        Me.VLabel4.BackColor = System.Drawing.Color.Transparent
        Me.VLabel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VLabel4.ForeColor = System.Drawing.Color.Navy
        Me.VLabel4.Location = New System.Drawing.Point(178, 512)
        Me.VLabel4.Name = "VLabel4"
        Me.VLabel4.Size = New System.Drawing.Size(56, 14)
        Me.VLabel4.TabIndex = 5
        Me.VLabel4.Text = "written by"
        Me.VLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(143, 526)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(136, 14)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Alex Morgan, P.E., S.E."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(31, 135)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(359, 24)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Variable Depth Slab Bridge Design"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(143, 490)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(137, 16)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "Northfield Engineering, LLC"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(152, 470)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(115, 16)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "Copyright © 2011"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label41.Location = New System.Drawing.Point(160, 176)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(115, 23)
        Me.Label41.TabIndex = 4
        Me.Label41.Text = "Version 3.0"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(178, 512)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 14)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = "written by"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(63, 164)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(307, 303)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(63, 164)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(307, 303)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 9
        Me.PictureBox2.TabStop = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(850, 590)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1531, 852)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimumSize = New System.Drawing.Size(661, 603)
        Me.Name = "MainForm"
        Me.Text = "V Slab"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage0.ResumeLayout(False)
        Me.FullPanel.ResumeLayout(False)
        Me.EntryPanel.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.LicensePanel.ResumeLayout(False)
        Me.LicensePanel.PerformLayout()
        Me.PickPanel.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Nspans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox71.ResumeLayout(False)
        CType(Me.PBox0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.SlabDefn.ResumeLayout(False)
        Me.SlabDefn.PerformLayout()
        Me.HaunchDefn.ResumeLayout(False)
        Me.HaunchDefn.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        CType(Me.LdSpliceTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox29.ResumeLayout(False)
        Me.CalcBotBox.ResumeLayout(False)
        Me.CalcBotBox.PerformLayout()
        CType(Me.LamdarcBot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CalcTopBox.ResumeLayout(False)
        Me.CalcTopBox.PerformLayout()
        CType(Me.LamdarcTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.BottomBarSpliceBox.ResumeLayout(False)
        Me.BottomBarSpliceBox.PerformLayout()
        Me.TopBarSpliceBox.ResumeLayout(False)
        Me.TopBarSpliceBox.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.ISPanel.ResumeLayout(False)
        Me.ISPanel.PerformLayout()
        CType(Me.IStripPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripContainer2.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer2.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer2.ResumeLayout(False)
        Me.ToolStripContainer2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.PosMomBox.ResumeLayout(False)
        Me.PosMomBox.PerformLayout()
        Me.ShearBox.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.SBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.SBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.TempBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripContainer3.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer3.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer3.ResumeLayout(False)
        Me.ToolStripContainer3.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DVLoadSpec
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
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.HL93Lane = New System.Windows.Forms.CheckBox()
        Me.Suppress_HL = New System.Windows.Forms.CheckBox()
        Me.PrintShear = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ISLoadFactor = New System.Windows.Forms.ComboBox()
        Me.ISSLPattern = New System.Windows.Forms.RadioButton()
        Me.ISSLFull = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.ESLoadFactor = New System.Windows.Forms.ComboBox()
        Me.ESSLPattern = New System.Windows.Forms.RadioButton()
        Me.ESSLFull = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.EdgeRailLoad = New System.Windows.Forms.Label()
        Me.BridgeRailLoad = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Panel8.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Button2)
        Me.Panel8.Controls.Add(Me.Button1)
        Me.Panel8.Controls.Add(Me.GroupBox21)
        Me.Panel8.Controls.Add(Me.GroupBox22)
        Me.Panel8.Controls.Add(Me.GroupBox19)
        Me.Panel8.Controls.Add(Me.GroupBox6)
        Me.Panel8.Controls.Add(Me.GroupBox12)
        Me.Panel8.Controls.Add(Me.GroupBox14)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(747, 542)
        Me.Panel8.TabIndex = 25
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(504, 440)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(3)
        Me.Button2.Size = New System.Drawing.Size(171, 30)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(504, 372)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(3)
        Me.Button1.Size = New System.Drawing.Size(171, 30)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Save Default Values"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label18)
        Me.GroupBox21.Controls.Add(Me.Label20)
        Me.GroupBox21.Controls.Add(Me.Label19)
        Me.GroupBox21.Controls.Add(Me.TextBox45)
        Me.GroupBox21.Controls.Add(Me.TextBox43)
        Me.GroupBox21.Controls.Add(Me.RadioButton9)
        Me.GroupBox21.Controls.Add(Me.RadioButton10)
        Me.GroupBox21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox21.Location = New System.Drawing.Point(462, 23)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(264, 169)
        Me.GroupBox21.TabIndex = 28
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Exterior Strip Distribution"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(4, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(2)
        Me.Label18.Size = New System.Drawing.Size(257, 17)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "_________________________________________"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(10, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(2)
        Me.Label20.Size = New System.Drawing.Size(234, 17)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "    Additional Dead Load (DC) on Edge Beam    "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(11, 133)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(2)
        Me.Label19.Size = New System.Drawing.Size(150, 17)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Line Load on Unit Width (Plf):"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(167, 132)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(81, 20)
        Me.TextBox45.TabIndex = 17
        Me.TextBox45.WordWrap = False
        '
        'TextBox43
        '
        Me.TextBox43.Enabled = False
        Me.TextBox43.Location = New System.Drawing.Point(167, 56)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(81, 20)
        Me.TextBox43.TabIndex = 17
        Me.TextBox43.WordWrap = False
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton9.Location = New System.Drawing.Point(22, 57)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(142, 17)
        Me.RadioButton9.TabIndex = 1
        Me.RadioButton9.Text = "User Defined Width (Ft.):"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Checked = True
        Me.RadioButton10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton10.Location = New System.Drawing.Point(22, 26)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(190, 17)
        Me.RadioButton10.TabIndex = 0
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "Use Calculated Exterior Strip Width"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.TextBox44)
        Me.GroupBox22.Controls.Add(Me.RadioButton7)
        Me.GroupBox22.Controls.Add(Me.RadioButton8)
        Me.GroupBox22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox22.Location = New System.Drawing.Point(462, 206)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(264, 95)
        Me.GroupBox22.TabIndex = 27
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Interior Strip Distribution"
        '
        'TextBox44
        '
        Me.TextBox44.Enabled = False
        Me.TextBox44.Location = New System.Drawing.Point(167, 57)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(81, 20)
        Me.TextBox44.TabIndex = 17
        Me.TextBox44.WordWrap = False
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton7.Location = New System.Drawing.Point(22, 58)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(142, 17)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.Text = "User Defined Width (Ft.):"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Checked = True
        Me.RadioButton8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton8.Location = New System.Drawing.Point(22, 26)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(187, 17)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Use Calculated Interior Strip Width"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.HL93Lane)
        Me.GroupBox19.Controls.Add(Me.Suppress_HL)
        Me.GroupBox19.Controls.Add(Me.PrintShear)
        Me.GroupBox19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox19.Location = New System.Drawing.Point(21, 23)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(416, 130)
        Me.GroupBox19.TabIndex = 25
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "General Loading Options"
        '
        'HL93Lane
        '
        Me.HL93Lane.AutoSize = True
        Me.HL93Lane.Checked = My.MySettings.Default.PrintLane
        Me.HL93Lane.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PrintLane", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HL93Lane.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HL93Lane.Location = New System.Drawing.Point(33, 61)
        Me.HL93Lane.Name = "HL93Lane"
        Me.HL93Lane.Size = New System.Drawing.Size(372, 17)
        Me.HL93Lane.TabIndex = 23
        Me.HL93Lane.Text = "Print HL-93 Lane Load Only Table (Even if Detailed HL-93 is Suppressed)"
        Me.HL93Lane.UseVisualStyleBackColor = True
        '
        'Suppress_HL
        '
        Me.Suppress_HL.AutoSize = True
        Me.Suppress_HL.Checked = My.MySettings.Default.Suppress_HL
        Me.Suppress_HL.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Suppress_HL", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Suppress_HL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Suppress_HL.Location = New System.Drawing.Point(33, 94)
        Me.Suppress_HL.Name = "Suppress_HL"
        Me.Suppress_HL.Size = New System.Drawing.Size(259, 17)
        Me.Suppress_HL.TabIndex = 16
        Me.Suppress_HL.Text = "Suppress Detailed HL-93 Printout (Summary Only)"
        Me.Suppress_HL.UseVisualStyleBackColor = True
        '
        'PrintShear
        '
        Me.PrintShear.AutoSize = True
        Me.PrintShear.Checked = My.MySettings.Default.PrintShear
        Me.PrintShear.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PrintShear", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrintShear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintShear.Location = New System.Drawing.Point(33, 29)
        Me.PrintShear.Name = "PrintShear"
        Me.PrintShear.Size = New System.Drawing.Size(154, 17)
        Me.PrintShear.TabIndex = 22
        Me.PrintShear.Text = "Print Shear Summary Table"
        Me.PrintShear.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ISLoadFactor)
        Me.GroupBox6.Controls.Add(Me.ISSLPattern)
        Me.GroupBox6.Controls.Add(Me.ISSLFull)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.TextBox39)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox6.Location = New System.Drawing.Point(21, 317)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(416, 90)
        Me.GroupBox6.TabIndex = 24
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Interior Strip (Special Distributed Loading)"
        '
        'ISLoadFactor
        '
        Me.ISLoadFactor.FormattingEnabled = True
        Me.ISLoadFactor.Items.AddRange(New Object() {"1.75", "1.70", "1.65", "1.60", "1.55", "1.50", "1.45", "1.40", "1.35", "1.30", "1.25", "1.20", "1.15", "1.10", "1.05", "1.00"})
        Me.ISLoadFactor.Location = New System.Drawing.Point(325, 26)
        Me.ISLoadFactor.Name = "ISLoadFactor"
        Me.ISLoadFactor.Size = New System.Drawing.Size(74, 21)
        Me.ISLoadFactor.TabIndex = 24
        '
        'ISSLPattern
        '
        Me.ISSLPattern.AutoSize = True
        Me.ISSLPattern.Location = New System.Drawing.Point(197, 57)
        Me.ISSLPattern.Name = "ISSLPattern"
        Me.ISSLPattern.Size = New System.Drawing.Size(208, 17)
        Me.ISSLPattern.TabIndex = 21
        Me.ISSLPattern.Text = "Apply Pattern Loading For Max. Values"
        Me.ISSLPattern.UseVisualStyleBackColor = True
        '
        'ISSLFull
        '
        Me.ISSLFull.AutoSize = True
        Me.ISSLFull.Checked = True
        Me.ISSLFull.Location = New System.Drawing.Point(10, 57)
        Me.ISSLFull.Name = "ISSLFull"
        Me.ISSLFull.Size = New System.Drawing.Size(156, 17)
        Me.ISSLFull.TabIndex = 20
        Me.ISSLFull.TabStop = True
        Me.ISSLFull.Text = "Apply Full Load to All Spans"
        Me.ISSLFull.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(251, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(2)
        Me.Label15.Size = New System.Drawing.Size(71, 17)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Load Factor:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(2)
        Me.Label14.Size = New System.Drawing.Size(150, 17)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Line Load on Unit Width (Plf):"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(159, 26)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(80, 20)
        Me.TextBox39.TabIndex = 17
        Me.TextBox39.WordWrap = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.ESLoadFactor)
        Me.GroupBox12.Controls.Add(Me.ESSLPattern)
        Me.GroupBox12.Controls.Add(Me.ESSLFull)
        Me.GroupBox12.Controls.Add(Me.Label16)
        Me.GroupBox12.Controls.Add(Me.Label17)
        Me.GroupBox12.Controls.Add(Me.TextBox42)
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox12.Location = New System.Drawing.Point(21, 429)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(416, 90)
        Me.GroupBox12.TabIndex = 18
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Exterior Strip (Special Distributed Loading)"
        '
        'ESLoadFactor
        '
        Me.ESLoadFactor.FormattingEnabled = True
        Me.ESLoadFactor.Items.AddRange(New Object() {"1.75", "1.70", "1.65", "1.60", "1.55", "1.50", "1.45", "1.40", "1.35", "1.30", "1.25", "1.20", "1.15", "1.10", "1.05", "1.00"})
        Me.ESLoadFactor.Location = New System.Drawing.Point(324, 26)
        Me.ESLoadFactor.Name = "ESLoadFactor"
        Me.ESLoadFactor.Size = New System.Drawing.Size(74, 21)
        Me.ESLoadFactor.TabIndex = 28
        '
        'ESSLPattern
        '
        Me.ESSLPattern.AutoSize = True
        Me.ESSLPattern.Location = New System.Drawing.Point(199, 58)
        Me.ESSLPattern.Name = "ESSLPattern"
        Me.ESSLPattern.Size = New System.Drawing.Size(208, 17)
        Me.ESSLPattern.TabIndex = 27
        Me.ESSLPattern.Text = "Apply Pattern Loading For Max. Values"
        Me.ESSLPattern.UseVisualStyleBackColor = True
        '
        'ESSLFull
        '
        Me.ESSLFull.AutoSize = True
        Me.ESSLFull.Checked = True
        Me.ESSLFull.Location = New System.Drawing.Point(9, 58)
        Me.ESSLFull.Name = "ESSLFull"
        Me.ESSLFull.Size = New System.Drawing.Size(156, 17)
        Me.ESSLFull.TabIndex = 26
        Me.ESSLFull.TabStop = True
        Me.ESSLFull.Text = "Apply Full Load to All Spans"
        Me.ESSLFull.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(250, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(2)
        Me.Label16.Size = New System.Drawing.Size(71, 17)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Load Factor:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(5, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(2)
        Me.Label17.Size = New System.Drawing.Size(150, 17)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "Line Load on Unit Width (Plf):"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(158, 27)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(80, 20)
        Me.TextBox42.TabIndex = 23
        Me.TextBox42.WordWrap = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.HScrollBar1)
        Me.GroupBox14.Controls.Add(Me.EdgeRailLoad)
        Me.GroupBox14.Controls.Add(Me.BridgeRailLoad)
        Me.GroupBox14.Controls.Add(Me.Label39)
        Me.GroupBox14.Controls.Add(Me.TextBox15)
        Me.GroupBox14.Controls.Add(Me.Label40)
        Me.GroupBox14.Controls.Add(Me.TextBox14)
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox14.Location = New System.Drawing.Point(21, 171)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(416, 130)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Railing Load (DC) / Future Wearing Surface (DW)"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(164, 54)
        Me.HScrollBar1.Maximum = 109
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(101, 30)
        Me.HScrollBar1.TabIndex = 21
        '
        'EdgeRailLoad
        '
        Me.EdgeRailLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EdgeRailLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EdgeRailLoad.Location = New System.Drawing.Point(270, 47)
        Me.EdgeRailLoad.Name = "EdgeRailLoad"
        Me.EdgeRailLoad.Size = New System.Drawing.Size(138, 46)
        Me.EdgeRailLoad.TabIndex = 20
        Me.EdgeRailLoad.Text = "100% of Rail Load Applied Directly to Edge Beam"
        Me.EdgeRailLoad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BridgeRailLoad
        '
        Me.BridgeRailLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BridgeRailLoad.Location = New System.Drawing.Point(6, 47)
        Me.BridgeRailLoad.Name = "BridgeRailLoad"
        Me.BridgeRailLoad.Size = New System.Drawing.Size(147, 46)
        Me.BridgeRailLoad.TabIndex = 19
        Me.BridgeRailLoad.Text = "100% of Rail Load Distributed over Full Bridge Width"
        Me.BridgeRailLoad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(113, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Padding = New System.Windows.Forms.Padding(2)
        Me.Label39.Size = New System.Drawing.Size(120, 17)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Railing Load/Side (Plf):"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(242, 22)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(85, 20)
        Me.TextBox15.TabIndex = 14
        Me.TextBox15.WordWrap = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(82, 98)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(2)
        Me.Label40.Size = New System.Drawing.Size(151, 17)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Future Wearing Surface (Psf):"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(242, 98)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(85, 20)
        Me.TextBox14.TabIndex = 15
        Me.TextBox14.WordWrap = False
        '
        'DVLoadSpec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(747, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DVLoadSpec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Load Specification Values"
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
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel8 As Panel
    Friend WithEvents GroupBox21 As GroupBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents GroupBox22 As GroupBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents GroupBox19 As GroupBox
    Friend WithEvents HL93Lane As CheckBox
    Friend WithEvents Suppress_HL As CheckBox
    Friend WithEvents PrintShear As CheckBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents ISLoadFactor As ComboBox
    Friend WithEvents ISSLPattern As RadioButton
    Friend WithEvents ISSLFull As RadioButton
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents ESLoadFactor As ComboBox
    Friend WithEvents ESSLPattern As RadioButton
    Friend WithEvents ESSLFull As RadioButton
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents HScrollBar1 As HScrollBar
    Friend WithEvents EdgeRailLoad As Label
    Friend WithEvents BridgeRailLoad As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
End Class

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        '
        'GroupBox13
        '
        Me.GroupBox13.TabIndex = 22
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Special Vehicle Project Loading"
        '
        'SVList
        '
        Me.SVList.FormattingEnabled = True
        Me.SVList.ItemHeight = 16
        Me.SVList.Location = New System.Drawing.Point(25, 39)
        Me.SVList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SVList.Name = "SVList"
        Me.SVList.ScrollAlwaysVisible = True
        Me.SVList.Size = New System.Drawing.Size(223, 228)
        Me.SVList.TabIndex = 28
        '
        'AddtoDB
        '
        Me.AddtoDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AddtoDB.Location = New System.Drawing.Point(265, 191)
        Me.AddtoDB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AddtoDB.Name = "AddtoDB"
        Me.AddtoDB.Size = New System.Drawing.Size(171, 31)
        Me.AddtoDB.TabIndex = 27
        Me.AddtoDB.Text = "Add SV to Database >>"
        Me.AddtoDB.UseVisualStyleBackColor = True
        '
        'Suppress_SV
        '
        Me.Suppress_SV.AutoSize = True
        Me.Suppress_SV.Checked = My.MySettings.Default.Suppress_SV
        Me.Suppress_SV.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Suppress_SV", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Suppress_SV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Suppress_SV.Location = New System.Drawing.Point(27, 293)
        Me.Suppress_SV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Suppress_SV.Name = "Suppress_SV"
        Me.Suppress_SV.Size = New System.Drawing.Size(383, 20)
        Me.Suppress_SV.TabIndex = 24
        Me.Suppress_SV.Text = "Suppress Detailed Special Vehicle Printout (Summary Only)"
        Me.Suppress_SV.UseVisualStyleBackColor = True
        '
        'EditSV
        '
        Me.EditSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EditSV.Location = New System.Drawing.Point(265, 90)
        Me.EditSV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EditSV.Name = "EditSV"
        Me.EditSV.Size = New System.Drawing.Size(171, 31)
        Me.EditSV.TabIndex = 23
        Me.EditSV.Text = "Edit Special Vehicle"
        Me.EditSV.UseVisualStyleBackColor = True
        '
        'DeleteSV
        '
        Me.DeleteSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DeleteSV.Location = New System.Drawing.Point(265, 140)
        Me.DeleteSV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DeleteSV.Name = "DeleteSV"
        Me.DeleteSV.Size = New System.Drawing.Size(171, 31)
        Me.DeleteSV.TabIndex = 22
        Me.DeleteSV.Text = "Delete SV from Project"
        Me.DeleteSV.UseVisualStyleBackColor = True
        '
        'AddSV
        '
        Me.AddSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AddSV.Location = New System.Drawing.Point(265, 39)
        Me.AddSV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AddSV.Name = "AddSV"
        Me.AddSV.Size = New System.Drawing.Size(171, 31)
        Me.AddSV.TabIndex = 18
        Me.AddSV.Text = "Add Special Vehicle"
        Me.AddSV.UseVisualStyleBackColor = True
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
        Me.GroupBox14.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox14.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox14.Size = New System.Drawing.Size(555, 160)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Railing Load (DC) / Future Wearing Surface (DW)"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(219, 66)
        Me.HScrollBar1.Maximum = 109
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(135, 30)
        Me.HScrollBar1.TabIndex = 21
        '
        'EdgeRailLoad
        '
        Me.EdgeRailLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EdgeRailLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EdgeRailLoad.Location = New System.Drawing.Point(360, 58)
        Me.EdgeRailLoad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EdgeRailLoad.Name = "EdgeRailLoad"
        Me.EdgeRailLoad.Size = New System.Drawing.Size(184, 57)
        Me.EdgeRailLoad.TabIndex = 20
        Me.EdgeRailLoad.Text = "100% of Rail Load Applied Directly to Edge Beam"
        Me.EdgeRailLoad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BridgeRailLoad
        '
        Me.BridgeRailLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BridgeRailLoad.Location = New System.Drawing.Point(8, 58)
        Me.BridgeRailLoad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.BridgeRailLoad.Name = "BridgeRailLoad"
        Me.BridgeRailLoad.Size = New System.Drawing.Size(196, 57)
        Me.BridgeRailLoad.TabIndex = 19
        Me.BridgeRailLoad.Text = "100% of Rail Load Distributed over Full Bridge Width"
        Me.BridgeRailLoad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(151, 27)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label39.Size = New System.Drawing.Size(150, 20)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Railing Load/Side (Plf):"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(323, 27)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(112, 22)
        Me.TextBox15.TabIndex = 14
        Me.TextBox15.WordWrap = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(109, 121)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label40.Size = New System.Drawing.Size(186, 20)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Future Wearing Surface (Psf):"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(323, 121)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(112, 22)
        Me.TextBox14.TabIndex = 15
        Me.TextBox14.WordWrap = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel9)
        Me.TabPage6.Location = New System.Drawing.Point(4, 50)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1523, 726)
        Me.TabPage6.TabIndex = 8
        Me.TabPage6.Text = "Loading Application"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel9.Controls.Add(Me.Button6)
        Me.Panel9.Controls.Add(Me.GroupBox23)
        Me.Panel9.Controls.Add(Me.GroupBox5)
        Me.Panel9.Location = New System.Drawing.Point(259, 6)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(828, 716)
        Me.Panel9.TabIndex = 0
        '
        'Button6
        '
        Me.Button6.ForeColor = System.Drawing.Color.Navy
        Me.Button6.Location = New System.Drawing.Point(324, 668)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(180, 28)
        Me.Button6.TabIndex = 30
        Me.Button6.Text = "Set Default Values"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.GroupBox27)
        Me.GroupBox23.Controls.Add(Me.LR_Rfactor)
        Me.GroupBox23.Controls.Add(Me.LR_FWS)
        Me.GroupBox23.Controls.Add(Me.GroupBox26)
        Me.GroupBox23.Controls.Add(Me.LR_ESDeadLine)
        Me.GroupBox23.Controls.Add(Me.GroupBox25)
        Me.GroupBox23.Controls.Add(Me.LR_NoESVehicle)
        Me.GroupBox23.Controls.Add(Me.LR_ESLine)
        Me.GroupBox23.Controls.Add(Me.LR_ISLine)
        Me.GroupBox23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox23.Location = New System.Drawing.Point(25, 294)
        Me.GroupBox23.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox23.Size = New System.Drawing.Size(768, 347)
        Me.GroupBox23.TabIndex = 1
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Load Rating Definition"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.LR_HL93)
        Me.GroupBox27.Controls.Add(Me.LR_SV)
        Me.GroupBox27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox27.Location = New System.Drawing.Point(32, 28)
        Me.GroupBox27.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox27.Size = New System.Drawing.Size(344, 95)
        Me.GroupBox27.TabIndex = 32
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Prepare Load Rating Analysis For:"
        '
        'LR_HL93
        '
        Me.LR_HL93.AutoSize = True
        Me.LR_HL93.Checked = True
        Me.LR_HL93.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_HL93.Location = New System.Drawing.Point(23, 27)
        Me.LR_HL93.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_HL93.Name = "LR_HL93"
        Me.LR_HL93.Size = New System.Drawing.Size(287, 20)
        Me.LR_HL93.TabIndex = 0
        Me.LR_HL93.Text = "Complete HL-93 Inventory/Operating Rating"
        Me.LR_HL93.UseVisualStyleBackColor = True
        '
        'LR_SV
        '
        Me.LR_SV.AutoSize = True
        Me.LR_SV.Checked = True
        Me.LR_SV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_SV.Location = New System.Drawing.Point(23, 58)
        Me.LR_SV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_SV.Name = "LR_SV"
        Me.LR_SV.Size = New System.Drawing.Size(260, 20)
        Me.LR_SV.TabIndex = 1
        Me.LR_SV.Text = "Complete Special Vehicle Load Rating"
        Me.LR_SV.UseVisualStyleBackColor = True
        '
        'LR_Rfactor
        '
        Me.LR_Rfactor.AutoSize = True
        Me.LR_Rfactor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LR_Rfactor.Location = New System.Drawing.Point(383, 261)
        Me.LR_Rfactor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_Rfactor.Name = "LR_Rfactor"
        Me.LR_Rfactor.Size = New System.Drawing.Size(313, 20)
        Me.LR_Rfactor.TabIndex = 31
        Me.LR_Rfactor.Text = "Use Skew Correction Factor (Reduces Loading)"
        Me.LR_Rfactor.UseVisualStyleBackColor = True
        '
        'LR_FWS
        '
        Me.LR_FWS.AutoSize = True
        Me.LR_FWS.Checked = True
        Me.LR_FWS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_FWS.Location = New System.Drawing.Point(32, 300)
        Me.LR_FWS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_FWS.Name = "LR_FWS"
        Me.LR_FWS.Size = New System.Drawing.Size(313, 20)
        Me.LR_FWS.TabIndex = 30
        Me.LR_FWS.Text = "Include Future Wearing Surface (Applied as DC)"
        Me.LR_FWS.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Label23)
        Me.GroupBox26.Controls.Add(Me.Label22)
        Me.GroupBox26.Controls.Add(Me.CombinedRatingFactor)
        Me.GroupBox26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox26.Location = New System.Drawing.Point(400, 28)
        Me.GroupBox26.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox26.Size = New System.Drawing.Size(336, 95)
        Me.GroupBox26.TabIndex = 29
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Condition / System Rating Factors"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(16, 26)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label23.Size = New System.Drawing.Size(282, 20)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Condition Factor Phi(c) x System Factor Phi(s)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(16, 58)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label22.Size = New System.Drawing.Size(161, 20)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Combined Rating Factor:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CombinedRatingFactor
        '
        Me.CombinedRatingFactor.Location = New System.Drawing.Point(200, 54)
        Me.CombinedRatingFactor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CombinedRatingFactor.Name = "CombinedRatingFactor"
        Me.CombinedRatingFactor.Size = New System.Drawing.Size(105, 22)
        Me.CombinedRatingFactor.TabIndex = 19
        Me.CombinedRatingFactor.WordWrap = False
        '
        'LR_ESDeadLine
        '
        Me.LR_ESDeadLine.AutoSize = True
        Me.LR_ESDeadLine.Checked = True
        Me.LR_ESDeadLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_ESDeadLine.Location = New System.Drawing.Point(383, 300)
        Me.LR_ESDeadLine.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_ESDeadLine.Name = "LR_ESDeadLine"
        Me.LR_ESDeadLine.Size = New System.Drawing.Size(330, 20)
        Me.LR_ESDeadLine.TabIndex = 26
        Me.LR_ESDeadLine.Text = "Include Additional Dead Line Load on Exterior Strip"
        Me.LR_ESDeadLine.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.LR_FatigueII)
        Me.GroupBox25.Controls.Add(Me.LR_FatigueI)
        Me.GroupBox25.Controls.Add(Me.LR_NoFatigue)
        Me.GroupBox25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox25.Location = New System.Drawing.Point(31, 139)
        Me.GroupBox25.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox25.Size = New System.Drawing.Size(705, 60)
        Me.GroupBox25.TabIndex = 2
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Prepare Detailed Fatigue Rating  Analysis"
        '
        'LR_FatigueII
        '
        Me.LR_FatigueII.AutoSize = True
        Me.LR_FatigueII.Location = New System.Drawing.Point(464, 23)
        Me.LR_FatigueII.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_FatigueII.Name = "LR_FatigueII"
        Me.LR_FatigueII.Size = New System.Drawing.Size(192, 20)
        Me.LR_FatigueII.TabIndex = 2
        Me.LR_FatigueII.Text = "Rate Fatigue II Combination"
        Me.LR_FatigueII.UseVisualStyleBackColor = True
        '
        'LR_FatigueI
        '
        Me.LR_FatigueI.AutoSize = True
        Me.LR_FatigueI.Location = New System.Drawing.Point(225, 23)
        Me.LR_FatigueI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_FatigueI.Name = "LR_FatigueI"
        Me.LR_FatigueI.Size = New System.Drawing.Size(189, 20)
        Me.LR_FatigueI.TabIndex = 1
        Me.LR_FatigueI.Text = "Rate Fatigue I Combination"
        Me.LR_FatigueI.UseVisualStyleBackColor = True
        '
        'LR_NoFatigue
        '
        Me.LR_NoFatigue.AutoSize = True
        Me.LR_NoFatigue.Checked = True
        Me.LR_NoFatigue.Location = New System.Drawing.Point(31, 23)
        Me.LR_NoFatigue.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_NoFatigue.Name = "LR_NoFatigue"
        Me.LR_NoFatigue.Size = New System.Drawing.Size(150, 20)
        Me.LR_NoFatigue.TabIndex = 0
        Me.LR_NoFatigue.TabStop = True
        Me.LR_NoFatigue.Text = "Do Not Rate Fatigue"
        Me.LR_NoFatigue.UseVisualStyleBackColor = True
        '
        'LR_NoESVehicle
        '
        Me.LR_NoESVehicle.AutoSize = True
        Me.LR_NoESVehicle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LR_NoESVehicle.Location = New System.Drawing.Point(383, 223)
        Me.LR_NoESVehicle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_NoESVehicle.Name = "LR_NoESVehicle"
        Me.LR_NoESVehicle.Size = New System.Drawing.Size(328, 20)
        Me.LR_NoESVehicle.TabIndex = 25
        Me.LR_NoESVehicle.Text = "No Vehicle Loading on Exterior Strip (Do Not Rate)"
        Me.LR_NoESVehicle.UseVisualStyleBackColor = True
        '
        'LR_ESLine
        '
        Me.LR_ESLine.AutoSize = True
        Me.LR_ESLine.Checked = True
        Me.LR_ESLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_ESLine.Location = New System.Drawing.Point(32, 261)
        Me.LR_ESLine.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_ESLine.Name = "LR_ESLine"
        Me.LR_ESLine.Size = New System.Drawing.Size(279, 20)
        Me.LR_ESLine.TabIndex = 2
        Me.LR_ESLine.Text = "Include Special Exterior Strip Line Loading"
        Me.LR_ESLine.UseVisualStyleBackColor = True
        '
        'LR_ISLine
        '
        Me.LR_ISLine.AutoSize = True
        Me.LR_ISLine.Checked = True
        Me.LR_ISLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_ISLine.Location = New System.Drawing.Point(32, 223)
        Me.LR_ISLine.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LR_ISLine.Name = "LR_ISLine"
        Me.LR_ISLine.Size = New System.Drawing.Size(274, 20)
        Me.LR_ISLine.TabIndex = 1
        Me.LR_ISLine.Text = "Include Special Interior Strip Line Loading"
        Me.LR_ISLine.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.DE_rfactor)
        Me.GroupBox5.Controls.Add(Me.DE_ESDeadLine)
        Me.GroupBox5.Controls.Add(Me.GroupBox24)
        Me.GroupBox5.Controls.Add(Me.DE_NoESVehicle)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.DE_SV)
        Me.GroupBox5.Controls.Add(Me.DE_ESLine)
        Me.GroupBox5.Controls.Add(Me.DE_ISLine)
        Me.GroupBox5.Controls.Add(Me.DE_HL93)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox5.Location = New System.Drawing.Point(25, 22)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(768, 250)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Design Envelope Definition"
        '
        'DE_rfactor
        '
        Me.DE_rfactor.AutoSize = True
        Me.DE_rfactor.Checked = My.MySettings.Default.Use_rfactor
        Me.DE_rfactor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DE_rfactor.Location = New System.Drawing.Point(32, 70)
        Me.DE_rfactor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_rfactor.Name = "DE_rfactor"
        Me.DE_rfactor.Size = New System.Drawing.Size(313, 20)
        Me.DE_rfactor.TabIndex = 27
        Me.DE_rfactor.Text = "Use Skew Correction Factor (Reduces Loading)"
        Me.DE_rfactor.UseVisualStyleBackColor = True
        '
        'DE_ESDeadLine
        '
        Me.DE_ESDeadLine.AutoSize = True
        Me.DE_ESDeadLine.Checked = True
        Me.DE_ESDeadLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_ESDeadLine.Location = New System.Drawing.Point(383, 199)
        Me.DE_ESDeadLine.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_ESDeadLine.Name = "DE_ESDeadLine"
        Me.DE_ESDeadLine.Size = New System.Drawing.Size(330, 20)
        Me.DE_ESDeadLine.TabIndex = 26
        Me.DE_ESDeadLine.Text = "Include Additional Dead Line Load on Exterior Strip"
        Me.DE_ESDeadLine.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.DE_FatigueII)
        Me.GroupBox24.Controls.Add(Me.DE_FatigueI)
        Me.GroupBox24.Controls.Add(Me.DE_NoFatigue)
        Me.GroupBox24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox24.Location = New System.Drawing.Point(32, 103)
        Me.GroupBox24.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox24.Size = New System.Drawing.Size(257, 117)
        Me.GroupBox24.TabIndex = 2
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Include Fatigue Combination"
        '
        'DE_FatigueII
        '
        Me.DE_FatigueII.AutoSize = True
        Me.DE_FatigueII.Checked = True
        Me.DE_FatigueII.Location = New System.Drawing.Point(24, 80)
        Me.DE_FatigueII.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_FatigueII.Name = "DE_FatigueII"
        Me.DE_FatigueII.Size = New System.Drawing.Size(201, 20)
        Me.DE_FatigueII.TabIndex = 2
        Me.DE_FatigueII.TabStop = True
        Me.DE_FatigueII.Text = "Check Fatigue II Combination"
        Me.DE_FatigueII.UseVisualStyleBackColor = True
        '
        'DE_FatigueI
        '
        Me.DE_FatigueI.AutoSize = True
        Me.DE_FatigueI.Location = New System.Drawing.Point(24, 53)
        Me.DE_FatigueI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_FatigueI.Name = "DE_FatigueI"
        Me.DE_FatigueI.Size = New System.Drawing.Size(198, 20)
        Me.DE_FatigueI.TabIndex = 1
        Me.DE_FatigueI.Text = "Check Fatigue I Combination"
        Me.DE_FatigueI.UseVisualStyleBackColor = True
        '
        'DE_NoFatigue
        '
        Me.DE_NoFatigue.AutoSize = True
        Me.DE_NoFatigue.Location = New System.Drawing.Point(24, 26)
        Me.DE_NoFatigue.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_NoFatigue.Name = "DE_NoFatigue"
        Me.DE_NoFatigue.Size = New System.Drawing.Size(159, 20)
        Me.DE_NoFatigue.TabIndex = 0
        Me.DE_NoFatigue.Text = "Do Not Check Fatigue"
        Me.DE_NoFatigue.UseVisualStyleBackColor = True
        '
        'DE_NoESVehicle
        '
        Me.DE_NoESVehicle.AutoSize = True
        Me.DE_NoESVehicle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DE_NoESVehicle.Location = New System.Drawing.Point(383, 144)
        Me.DE_NoESVehicle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_NoESVehicle.Name = "DE_NoESVehicle"
        Me.DE_NoESVehicle.Size = New System.Drawing.Size(243, 20)
        Me.DE_NoESVehicle.TabIndex = 25
        Me.DE_NoESVehicle.Text = "No Vehicle Loading on Exterior Strip"
        Me.DE_NoESVehicle.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(400, 165)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label21.Size = New System.Drawing.Size(246, 20)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "(Area Protected From Traffic by Barrier)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DE_SV
        '
        Me.DE_SV.AutoSize = True
        Me.DE_SV.Checked = True
        Me.DE_SV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_SV.Location = New System.Drawing.Point(383, 36)
        Me.DE_SV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_SV.Name = "DE_SV"
        Me.DE_SV.Size = New System.Drawing.Size(282, 20)
        Me.DE_SV.TabIndex = 1
        Me.DE_SV.Text = "Include Special Vehicle Loading Envelope"
        Me.DE_SV.UseVisualStyleBackColor = True
        '
        'DE_ESLine
        '
        Me.DE_ESLine.AutoSize = True
        Me.DE_ESLine.Checked = True
        Me.DE_ESLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_ESLine.Location = New System.Drawing.Point(383, 106)
        Me.DE_ESLine.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_ESLine.Name = "DE_ESLine"
        Me.DE_ESLine.Size = New System.Drawing.Size(279, 20)
        Me.DE_ESLine.TabIndex = 2
        Me.DE_ESLine.Text = "Include Special Exterior Strip Line Loading"
        Me.DE_ESLine.UseVisualStyleBackColor = True
        '
        'DE_ISLine
        '
        Me.DE_ISLine.AutoSize = True
        Me.DE_ISLine.Checked = True
        Me.DE_ISLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_ISLine.Location = New System.Drawing.Point(383, 70)
        Me.DE_ISLine.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_ISLine.Name = "DE_ISLine"
        Me.DE_ISLine.Size = New System.Drawing.Size(274, 20)
        Me.DE_ISLine.TabIndex = 1
        Me.DE_ISLine.Text = "Include Special Interior Strip Line Loading"
        Me.DE_ISLine.UseVisualStyleBackColor = True
        '
        'DE_HL93
        '
        Me.DE_HL93.AutoSize = True
        Me.DE_HL93.Checked = True
        Me.DE_HL93.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_HL93.Location = New System.Drawing.Point(32, 36)
        Me.DE_HL93.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DE_HL93.Name = "DE_HL93"
        Me.DE_HL93.Size = New System.Drawing.Size(223, 20)
        Me.DE_HL93.TabIndex = 0
        Me.DE_HL93.Text = "Include HL-93 Loading Envelope"
        Me.DE_HL93.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.ISPanel)
        Me.TabPage7.Controls.Add(Me.ToolStripContainer2)
        Me.TabPage7.Location = New System.Drawing.Point(4, 50)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1523, 726)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Reinforcing Layout"
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.TabPage7.Visible = False
        '
        'ISPanel
        '
        Me.ISPanel.Controls.Add(Me.DesignDisplay)
        Me.ISPanel.Controls.Add(Me.IScroll)
        Me.ISPanel.Controls.Add(Me.IStripPic)
        Me.ISPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ISPanel.Location = New System.Drawing.Point(0, 49)
        Me.ISPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ISPanel.Name = "ISPanel"
        Me.ISPanel.Size = New System.Drawing.Size(1523, 677)
        Me.ISPanel.TabIndex = 3
        '
        'DesignDisplay
        '
        Me.DesignDisplay.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.DesignDisplay.AutoSize = True
        Me.DesignDisplay.BackColor = System.Drawing.Color.White
        Me.DesignDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DesignDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DesignDisplay.ForeColor = System.Drawing.Color.Black
        Me.DesignDisplay.Location = New System.Drawing.Point(644, 290)
        Me.DesignDisplay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.DesignDisplay.Name = "DesignDisplay"
        Me.DesignDisplay.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.DesignDisplay.Size = New System.Drawing.Size(178, 30)
        Me.DesignDisplay.TabIndex = 3
        Me.DesignDisplay.Text = "As (Required = 2.14 Sq. In."
        Me.DesignDisplay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DesignDisplay.Visible = False
        '
        'IScroll
        '
        Me.IScroll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.IScroll.Location = New System.Drawing.Point(0, 654)
        Me.IScroll.Margin = New System.Windows.Forms.Padding(0, 0, 0, 25)
        Me.IScroll.Name = "IScroll"
        Me.IScroll.Padding = New System.Windows.Forms.Padding(0, 0, 0, 25)
        Me.IScroll.Size = New System.Drawing.Size(1523, 23)
        Me.IScroll.TabIndex = 2
        '
        'IStripPic
        '
        Me.IStripPic.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IStripPic.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.IStripPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IStripPic.Location = New System.Drawing.Point(0, 0)
        Me.IStripPic.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.IStripPic.Name = "IStripPic"
        Me.IStripPic.Size = New System.Drawing.Size(1523, 677)
        Me.IStripPic.TabIndex = 1
        Me.IStripPic.TabStop = False
        '
        'ToolStripContainer2
        '
        '
        'ToolStripContainer2.BottomToolStripPanel
        '
        Me.ToolStripContainer2.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer2.ContentPanel
        '
        Me.ToolStripContainer2.ContentPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ToolStripContainer2.ContentPanel.Size = New System.Drawing.Size(1523, 10)
        Me.ToolStripContainer2.Dock = System.Windows.Forms.DockStyle.Top
        '
        'ToolStripContainer2.LeftToolStripPanel
        '
        Me.ToolStripContainer2.LeftToolStripPanelVisible = False
        Me.ToolStripContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ToolStripContainer2.Name = "ToolStripContainer2"
        '
        'ToolStripContainer2.RightToolStripPanel
        '
        Me.ToolStripContainer2.RightToolStripPanelVisible = False
        Me.ToolStripContainer2.Size = New System.Drawing.Size(1523, 49)
        Me.ToolStripContainer2.TabIndex = 0
        Me.ToolStripContainer2.Text = "ToolStripContainer2"
        '
        'ToolStripContainer2.TopToolStripPanel
        '
        Me.ToolStripContainer2.TopToolStripPanel.Controls.Add(Me.ToolStrip2)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InteriorStrip, Me.ToolStripSeparator17, Me.ExteriorStrip, Me.ToolStripSeparator15, Me.ZoomIn, Me.ToolStripSeparator16, Me.ZoomOut, Me.ToolStripSeparator4, Me.TBarSpaButton, Me.ToolStripSeparator5, Me.BBarSpaButton, Me.ToolStripSeparator11, Me.CopyBars, Me.ToolStripSeparator12, Me.MirrorBars, Me.ToolStripSeparator13, Me.InteriorToExterior, Me.ToolStripSeparator14, Me.ExteriorToInterior, Me.ToolStripSeparator19, Me.ResetTop, Me.ToolStripSeparator18, Me.ResetBottom})
        Me.ToolStrip2.Location = New System.Drawing.Point(4, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1124, 39)
        Me.ToolStrip2.TabIndex = 0
        '
        'InteriorStrip
        '
        Me.InteriorStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.InteriorStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.InteriorStrip.Name = "InteriorStrip"
        Me.InteriorStrip.Size = New System.Drawing.Size(96, 36)
        Me.InteriorStrip.Text = "Interior Strip"
        Me.InteriorStrip.ToolTipText = "Layout Interior Strip Reinforcing"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 39)
        '
        'ExteriorStrip
        '
        Me.ExteriorStrip.BackColor = System.Drawing.Color.Transparent
        Me.ExteriorStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ExteriorStrip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExteriorStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExteriorStrip.Name = "ExteriorStrip"
        Me.ExteriorStrip.Size = New System.Drawing.Size(99, 36)
        Me.ExteriorStrip.Text = "Exterior Strip"
        Me.ExteriorStrip.ToolTipText = "Layout Exterior Strip Reinforcing"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 39)
        '
        'ZoomIn
        '
        Me.ZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZoomIn.Image = CType(resources.GetObject("ZoomIn.Image"), System.Drawing.Image)
        Me.ZoomIn.ImageTransparentColor = System.Drawing.Color.White
        Me.ZoomIn.Name = "ZoomIn"
        Me.ZoomIn.Size = New System.Drawing.Size(36, 36)
        Me.ZoomIn.Text = "Zoom In"
        Me.ZoomIn.ToolTipText = "Zoom In"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 39)
        '
        'ZoomOut
        '
        Me.ZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZoomOut.Image = CType(resources.GetObject("ZoomOut.Image"), System.Drawing.Image)
        Me.ZoomOut.ImageTransparentColor = System.Drawing.Color.White
        Me.ZoomOut.Name = "ZoomOut"
        Me.ZoomOut.Size = New System.Drawing.Size(36, 36)
        Me.ZoomOut.Text = "Zoom Out"
        Me.ZoomOut.ToolTipText = "Zoom Out"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 39)
        '
        'TBarSpaButton
        '
        Me.TBarSpaButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TBarSpaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBarSpaButton.Name = "TBarSpaButton"
        Me.TBarSpaButton.Size = New System.Drawing.Size(180, 36)
        Me.TBarSpaButton.Text = "Top Bar Spacing = 6.005"""
        Me.TBarSpaButton.ToolTipText = "Change Top Bar Spacing"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 39)
        '
        'BBarSpaButton
        '
        Me.BBarSpaButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BBarSpaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BBarSpaButton.Name = "BBarSpaButton"
        Me.BBarSpaButton.Size = New System.Drawing.Size(209, 36)
        Me.BBarSpaButton.Text = "Bottom Bar Spacing = 6.005"" "
        Me.BBarSpaButton.ToolTipText = "Change Bottom Bar Spacing"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 39)
        '
        'CopyBars
        '
        Me.CopyBars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyBars.Image = CType(resources.GetObject("CopyBars.Image"), System.Drawing.Image)
        Me.CopyBars.ImageTransparentColor = System.Drawing.Color.White
        Me.CopyBars.Name = "CopyBars"
        Me.CopyBars.Size = New System.Drawing.Size(36, 36)
        Me.CopyBars.ToolTipText = "Copy Bars To Span/Support"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 39)
        '
        'MirrorBars
        '
        Me.MirrorBars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MirrorBars.Image = CType(resources.GetObject("MirrorBars.Image"), System.Drawing.Image)
        Me.MirrorBars.ImageTransparentColor = System.Drawing.Color.White
        Me.MirrorBars.Name = "MirrorBars"
        Me.MirrorBars.Size = New System.Drawing.Size(36, 36)
        Me.MirrorBars.ToolTipText = "Mirror Bars To Span/Support"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 39)
        '
        'InteriorToExterior
        '
        Me.InteriorToExterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.InteriorToExterior.Image = CType(resources.GetObject("InteriorToExterior.Image"), System.Drawing.Image)
        Me.InteriorToExterior.ImageTransparentColor = System.Drawing.Color.White
        Me.InteriorToExterior.Name = "InteriorToExterior"
        Me.InteriorToExterior.Size = New System.Drawing.Size(36, 36)
        Me.InteriorToExterior.Text = "ToolStripButton3"
        Me.InteriorToExterior.ToolTipText = "Copy Interior Strip Bars to Exterior Strip"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 39)
        '
        'ExteriorToInterior
        '
        Me.ExteriorToInterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExteriorToInterior.Image = CType(resources.GetObject("ExteriorToInterior.Image"), System.Drawing.Image)
        Me.ExteriorToInterior.ImageTransparentColor = System.Drawing.Color.White
        Me.ExteriorToInterior.Name = "ExteriorToInterior"
        Me.ExteriorToInterior.Size = New System.Drawing.Size(36, 36)
        Me.ExteriorToInterior.Text = "ToolStripButton4"
        Me.ExteriorToInterior.ToolTipText = "Copy Exterior Strip Bars to Interior Strip"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 39)
        '
        'ResetTop
        '
        Me.ResetTop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ResetTop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResetTop.Name = "ResetTop"
        Me.ResetTop.Size = New System.Drawing.Size(110, 36)
        Me.ResetTop.Text = "Reset Top Bars"
        Me.ResetTop.ToolTipText = "Reset Top Bars Starting with Current Spacing"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 39)
        '
        'ResetBottom
        '
        Me.ResetBottom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ResetBottom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResetBottom.Name = "ResetBottom"
        Me.ResetBottom.Size = New System.Drawing.Size(135, 36)
        Me.ResetBottom.Text = "Reset Bottom Bars"
        Me.ResetBottom.ToolTipText = "Reset Bottom Bars Starting with Current Spacing"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel10)
        Me.TabPage8.Controls.Add(Me.ToolStripContainer3)
        Me.TabPage8.Location = New System.Drawing.Point(4, 50)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1523, 726)
        Me.TabPage8.TabIndex = 6
        Me.TabPage8.Text = "Substructure Design"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.TabPage8.Visible = False
        '
        'Panel10
        '
        Me.Panel10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel10.Controls.Add(Me.GroupBox20)
        Me.Panel10.Controls.Add(Me.ShearBox)
        Me.Panel10.Controls.Add(Me.GroupBox15)
        Me.Panel10.Controls.Add(Me.SBox2)
        Me.Panel10.Controls.Add(Me.GroupBox16)
        Me.Panel10.Controls.Add(Me.SBox3)
        Me.Panel10.Controls.Add(Me.GroupBox17)
        Me.Panel10.Controls.Add(Me.TempBox)
        Me.Panel10.Location = New System.Drawing.Point(45, 42)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1252, 636)
        Me.Panel10.TabIndex = 12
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
        Me.GroupBox20.Location = New System.Drawing.Point(24, 15)
        Me.GroupBox20.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox20.Size = New System.Drawing.Size(357, 388)
        Me.GroupBox20.TabIndex = 7
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Dimensions and Load Data"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(37, 353)
        Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(150, 16)
        Me.Label108.TabIndex = 17
        Me.Label108.Text = "Minimum Overhang (Ft.):"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(215, 350)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(105, 22)
        Me.TextBox33.TabIndex = 16
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(215, 273)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(105, 22)
        Me.TextBox32.TabIndex = 15
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(21, 277)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(167, 16)
        Me.Label109.TabIndex = 14
        Me.Label109.Text = "Pavement Dead Load (Klf):"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label110)
        Me.GroupBox18.Controls.Add(Me.TextBox28)
        Me.GroupBox18.Controls.Add(Me.Label54)
        Me.GroupBox18.Controls.Add(Me.Label112)
        Me.GroupBox18.Controls.Add(Me.TextBox30)
        Me.GroupBox18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox18.Location = New System.Drawing.Point(20, 148)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox18.Size = New System.Drawing.Size(320, 113)
        Me.GroupBox18.TabIndex = 13
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Negative Moment Data"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(23, 64)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(146, 16)
        Me.Label110.TabIndex = 13
        Me.Label110.Text = "Top Steel Centroid (In.):"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(193, 60)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(108, 22)
        Me.TextBox28.TabIndex = 14
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(37, 87)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(116, 16)
        Me.Label54.TabIndex = 15
        Me.Label54.Text = "d [-] = 24.53 Inches"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(23, 26)
        Me.Label112.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(142, 16)
        Me.Label112.TabIndex = 5
        Me.Label112.Text = "Bottom Width, b [-] (In.):"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(193, 22)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(108, 22)
        Me.TextBox30.TabIndex = 6
        '
        'PosMomBox
        '
        Me.PosMomBox.Controls.Add(Me.Label113)
        Me.PosMomBox.Controls.Add(Me.TextBox29)
        Me.PosMomBox.Controls.Add(Me.Label53)
        Me.PosMomBox.Controls.Add(Me.Label115)
        Me.PosMomBox.Controls.Add(Me.TextBox27)
        Me.PosMomBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PosMomBox.Location = New System.Drawing.Point(20, 25)
        Me.PosMomBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PosMomBox.Name = "PosMomBox"
        Me.PosMomBox.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PosMomBox.Size = New System.Drawing.Size(320, 113)
        Me.PosMomBox.TabIndex = 12
        Me.PosMomBox.TabStop = False
        Me.PosMomBox.Text = "Positive Moment Data"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(7, 63)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(163, 16)
        Me.Label113.TabIndex = 10
        Me.Label113.Text = "Bottom Steel Centroid (In.):"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(192, 59)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(108, 22)
        Me.TextBox29.TabIndex = 11
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(35, 86)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(119, 16)
        Me.Label53.TabIndex = 9
        Me.Label53.Text = "d [+] = 24.53 Inches"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(36, 26)
        Me.Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(128, 16)
        Me.Label115.TabIndex = 0
        Me.Label115.Text = "Top Width, b [+] (In.):"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(192, 22)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(108, 22)
        Me.TextBox27.TabIndex = 1
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(215, 311)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(105, 22)
        Me.TextBox31.TabIndex = 11
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(100, 315)
        Me.Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(92, 16)
        Me.Label116.TabIndex = 10
        Me.Label116.Text = "Cap Drop (In.):"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ShearBox
        '
        Me.ShearBox.Controls.Add(Me.Panel2)
        Me.ShearBox.Controls.Add(Me.Panel3)
        Me.ShearBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShearBox.Location = New System.Drawing.Point(24, 416)
        Me.ShearBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ShearBox.Name = "ShearBox"
        Me.ShearBox.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ShearBox.Size = New System.Drawing.Size(357, 122)
        Me.ShearBox.TabIndex = 1
        Me.ShearBox.TabStop = False
        Me.ShearBox.Text = "Shear Design Data"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Sheard)
        Me.Panel2.Controls.Add(Me.EnterD)
        Me.Panel2.Controls.Add(Me.UseDMin)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(180, 19)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(173, 99)
        Me.Panel2.TabIndex = 7
        '
        'Sheard
        '
        Me.Sheard.Location = New System.Drawing.Point(33, 66)
        Me.Sheard.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sheard.Name = "Sheard"
        Me.Sheard.Size = New System.Drawing.Size(104, 22)
        Me.Sheard.TabIndex = 8
        '
        'EnterD
        '
        Me.EnterD.AutoSize = True
        Me.EnterD.Location = New System.Drawing.Point(7, 38)
        Me.EnterD.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EnterD.Name = "EnterD"
        Me.EnterD.Size = New System.Drawing.Size(127, 20)
        Me.EnterD.TabIndex = 7
        Me.EnterD.Text = "Enter dv (Inches)"
        Me.EnterD.UseVisualStyleBackColor = True
        '
        'UseDMin
        '
        Me.UseDMin.AutoSize = True
        Me.UseDMin.Checked = True
        Me.UseDMin.Location = New System.Drawing.Point(7, 11)
        Me.UseDMin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UseDMin.Name = "UseDMin"
        Me.UseDMin.Size = New System.Drawing.Size(146, 20)
        Me.UseDMin.TabIndex = 6
        Me.UseDMin.TabStop = True
        Me.UseDMin.Text = "Use Flexure d (Min.)"
        Me.UseDMin.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ShearB)
        Me.Panel3.Controls.Add(Me.EnterB)
        Me.Panel3.Controls.Add(Me.UseBMin)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(4, 19)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(175, 99)
        Me.Panel3.TabIndex = 6
        '
        'ShearB
        '
        Me.ShearB.Location = New System.Drawing.Point(41, 66)
        Me.ShearB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ShearB.Name = "ShearB"
        Me.ShearB.Size = New System.Drawing.Size(104, 22)
        Me.ShearB.TabIndex = 5
        '
        'EnterB
        '
        Me.EnterB.AutoSize = True
        Me.EnterB.Location = New System.Drawing.Point(15, 38)
        Me.EnterB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EnterB.Name = "EnterB"
        Me.EnterB.Size = New System.Drawing.Size(127, 20)
        Me.EnterB.TabIndex = 4
        Me.EnterB.Text = "Enter bv (Inches)"
        Me.EnterB.UseVisualStyleBackColor = True
        '
        'UseBMin
        '
        Me.UseBMin.AutoSize = True
        Me.UseBMin.Checked = True
        Me.UseBMin.Location = New System.Drawing.Point(15, 11)
        Me.UseBMin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UseBMin.Name = "UseBMin"
        Me.UseBMin.Size = New System.Drawing.Size(146, 20)
        Me.UseBMin.TabIndex = 3
        Me.UseBMin.TabStop = True
        Me.UseBMin.Text = "Use Flexure b (Min.)"
        Me.UseBMin.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label94)
        Me.GroupBox15.Controls.Add(Me.SBox1)
        Me.GroupBox15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox15.Location = New System.Drawing.Point(407, 15)
        Me.GroupBox15.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox15.Size = New System.Drawing.Size(823, 388)
        Me.GroupBox15.TabIndex = 10
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "SUPPORT DESIGN PROCESS (Only Accepted Support Designs will Print in Report)"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label94.Location = New System.Drawing.Point(24, 25)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(758, 16)
        Me.Label94.TabIndex = 12
        Me.Label94.Text = "Step 1-  Select Support Type,  Step 2 - Enter Dimensions/Data,  Step 3 - Design P" &
    "iling,  Step 4 - Accept Support Design"
        '
        'SBox1
        '
        Me.SBox1.Image = CType(resources.GetObject("SBox1.Image"), System.Drawing.Image)
        Me.SBox1.Location = New System.Drawing.Point(-25, 54)
        Me.SBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SBox1.Name = "SBox1"
        Me.SBox1.Size = New System.Drawing.Size(869, 326)
        Me.SBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SBox1.TabIndex = 3
        Me.SBox1.TabStop = False
        '
        'SBox2
        '
        Me.SBox2.Image = CType(resources.GetObject("SBox2.Image"), System.Drawing.Image)
        Me.SBox2.Location = New System.Drawing.Point(393, -5)
        Me.SBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SBox2.Name = "SBox2"
        Me.SBox2.Size = New System.Drawing.Size(67, 5)
        Me.SBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SBox2.TabIndex = 4
        Me.SBox2.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CapType)
        Me.GroupBox16.Controls.Add(Me.WallType)
        Me.GroupBox16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox16.Location = New System.Drawing.Point(407, 416)
        Me.GroupBox16.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox16.Size = New System.Drawing.Size(181, 121)
        Me.GroupBox16.TabIndex = 9
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Support Type"
        '
        'CapType
        '
        Me.CapType.AutoSize = True
        Me.CapType.Checked = True
        Me.CapType.Location = New System.Drawing.Point(19, 38)
        Me.CapType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CapType.Name = "CapType"
        Me.CapType.Size = New System.Drawing.Size(138, 20)
        Me.CapType.TabIndex = 1
        Me.CapType.TabStop = True
        Me.CapType.Text = "Cap Support Type"
        Me.CapType.UseVisualStyleBackColor = True
        '
        'WallType
        '
        Me.WallType.AutoSize = True
        Me.WallType.Location = New System.Drawing.Point(19, 73)
        Me.WallType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.WallType.Name = "WallType"
        Me.WallType.Size = New System.Drawing.Size(140, 20)
        Me.WallType.TabIndex = 0
        Me.WallType.Text = "Wall Support Type"
        Me.WallType.UseVisualStyleBackColor = True
        '
        'SBox3
        '
        Me.SBox3.Image = CType(resources.GetObject("SBox3.Image"), System.Drawing.Image)
        Me.SBox3.Location = New System.Drawing.Point(563, -5)
        Me.SBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SBox3.Name = "SBox3"
        Me.SBox3.Size = New System.Drawing.Size(67, 5)
        Me.SBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SBox3.TabIndex = 5
        Me.SBox3.TabStop = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.UseDynamic)
        Me.GroupBox17.Controls.Add(Me.Label95)
        Me.GroupBox17.Controls.Add(Me.Label96)
        Me.GroupBox17.Controls.Add(Me.Label97)
        Me.GroupBox17.Controls.Add(Me.Label66)
        Me.GroupBox17.Controls.Add(Me.Label99)
        Me.GroupBox17.Controls.Add(Me.Label64)
        Me.GroupBox17.Controls.Add(Me.MinPileLoad)
        Me.GroupBox17.Controls.Add(Me.PileIn)
        Me.GroupBox17.Controls.Add(Me.PileFt)
        Me.GroupBox17.Controls.Add(Me.Label102)
        Me.GroupBox17.Controls.Add(Me.IntPileLoad)
        Me.GroupBox17.Controls.Add(Me.ExtPileLoad)
        Me.GroupBox17.Controls.Add(Me.Label105)
        Me.GroupBox17.Controls.Add(Me.PileLayout)
        Me.GroupBox17.Controls.Add(Me.Label107)
        Me.GroupBox17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox17.Location = New System.Drawing.Point(613, 416)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox17.Size = New System.Drawing.Size(615, 121)
        Me.GroupBox17.TabIndex = 8
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Piling Design"
        '
        'UseDynamic
        '
        Me.UseDynamic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UseDynamic.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.UseDynamic.Location = New System.Drawing.Point(37, 55)
        Me.UseDynamic.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UseDynamic.Name = "UseDynamic"
        Me.UseDynamic.Size = New System.Drawing.Size(144, 43)
        Me.UseDynamic.TabIndex = 32
        Me.UseDynamic.Text = "Include Dynamic Load Allowance"
        Me.UseDynamic.UseVisualStyleBackColor = True
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(476, 74)
        Me.Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(92, 18)
        Me.Label95.TabIndex = 31
        Me.Label95.Text = "PILE LOAD"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(340, 74)
        Me.Label96.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(92, 18)
        Me.Label96.TabIndex = 30
        Me.Label96.Text = "PILE LOAD"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
End Sub

End Class

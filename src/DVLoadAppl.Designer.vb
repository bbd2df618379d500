<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DVLoadAppl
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
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.LR_HL93 = New System.Windows.Forms.CheckBox()
        Me.LR_SV = New System.Windows.Forms.CheckBox()
        Me.LR_Rfactor = New System.Windows.Forms.CheckBox()
        Me.LR_FWS = New System.Windows.Forms.CheckBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CombinedRatingFactor = New System.Windows.Forms.TextBox()
        Me.LR_ESDeadLine = New System.Windows.Forms.CheckBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.LR_FatigueII = New System.Windows.Forms.RadioButton()
        Me.LR_FatigueI = New System.Windows.Forms.RadioButton()
        Me.LR_NoFatigue = New System.Windows.Forms.RadioButton()
        Me.LR_NoESVehicle = New System.Windows.Forms.CheckBox()
        Me.LR_ESLine = New System.Windows.Forms.CheckBox()
        Me.LR_ISLine = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DE_rfactor = New System.Windows.Forms.CheckBox()
        Me.DE_ESDeadLine = New System.Windows.Forms.CheckBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.DE_FatigueII = New System.Windows.Forms.RadioButton()
        Me.DE_FatigueI = New System.Windows.Forms.RadioButton()
        Me.DE_NoFatigue = New System.Windows.Forms.RadioButton()
        Me.DE_NoESVehicle = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DE_SV = New System.Windows.Forms.CheckBox()
        Me.DE_ESLine = New System.Windows.Forms.CheckBox()
        Me.DE_ISLine = New System.Windows.Forms.CheckBox()
        Me.DE_HL93 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GroupBox23.Location = New System.Drawing.Point(27, 243)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(576, 282)
        Me.GroupBox23.TabIndex = 3
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Load Rating Definition"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.LR_HL93)
        Me.GroupBox27.Controls.Add(Me.LR_SV)
        Me.GroupBox27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox27.Location = New System.Drawing.Point(24, 23)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(258, 77)
        Me.GroupBox27.TabIndex = 32
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Prepare Load Rating Analysis For:"
        '
        'LR_HL93
        '
        Me.LR_HL93.AutoSize = True
        Me.LR_HL93.Checked = True
        Me.LR_HL93.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_HL93.Location = New System.Drawing.Point(17, 22)
        Me.LR_HL93.Name = "LR_HL93"
        Me.LR_HL93.Size = New System.Drawing.Size(234, 17)
        Me.LR_HL93.TabIndex = 0
        Me.LR_HL93.Text = "Complete HL-93 Inventory/Operating Rating"
        Me.LR_HL93.UseVisualStyleBackColor = True
        '
        'LR_SV
        '
        Me.LR_SV.AutoSize = True
        Me.LR_SV.Checked = True
        Me.LR_SV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_SV.Location = New System.Drawing.Point(17, 47)
        Me.LR_SV.Name = "LR_SV"
        Me.LR_SV.Size = New System.Drawing.Size(207, 17)
        Me.LR_SV.TabIndex = 1
        Me.LR_SV.Text = "Complete Special Vehicle Load Rating"
        Me.LR_SV.UseVisualStyleBackColor = True
        '
        'LR_Rfactor
        '
        Me.LR_Rfactor.AutoSize = True
        Me.LR_Rfactor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LR_Rfactor.Location = New System.Drawing.Point(287, 212)
        Me.LR_Rfactor.Name = "LR_Rfactor"
        Me.LR_Rfactor.Size = New System.Drawing.Size(252, 17)
        Me.LR_Rfactor.TabIndex = 31
        Me.LR_Rfactor.Text = "Use Skew Correction Factor (Reduces Loading)"
        Me.LR_Rfactor.UseVisualStyleBackColor = True
        '
        'LR_FWS
        '
        Me.LR_FWS.AutoSize = True
        Me.LR_FWS.Checked = True
        Me.LR_FWS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_FWS.Location = New System.Drawing.Point(24, 244)
        Me.LR_FWS.Name = "LR_FWS"
        Me.LR_FWS.Size = New System.Drawing.Size(253, 17)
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
        Me.GroupBox26.Location = New System.Drawing.Point(300, 23)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(252, 77)
        Me.GroupBox26.TabIndex = 29
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Condition / System Rating Factors"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(12, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(2)
        Me.Label23.Size = New System.Drawing.Size(225, 17)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Condition Factor Phi(c) x System Factor Phi(s)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(12, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(2)
        Me.Label22.Size = New System.Drawing.Size(128, 17)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Combined Rating Factor:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CombinedRatingFactor
        '
        Me.CombinedRatingFactor.Location = New System.Drawing.Point(150, 44)
        Me.CombinedRatingFactor.Name = "CombinedRatingFactor"
        Me.CombinedRatingFactor.Size = New System.Drawing.Size(80, 20)
        Me.CombinedRatingFactor.TabIndex = 19
        Me.CombinedRatingFactor.WordWrap = False
        '
        'LR_ESDeadLine
        '
        Me.LR_ESDeadLine.AutoSize = True
        Me.LR_ESDeadLine.Checked = True
        Me.LR_ESDeadLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_ESDeadLine.Location = New System.Drawing.Point(287, 244)
        Me.LR_ESDeadLine.Name = "LR_ESDeadLine"
        Me.LR_ESDeadLine.Size = New System.Drawing.Size(266, 17)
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
        Me.GroupBox25.Location = New System.Drawing.Point(23, 113)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(529, 49)
        Me.GroupBox25.TabIndex = 2
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Prepare Detailed Fatigue Rating  Analysis"
        '
        'LR_FatigueII
        '
        Me.LR_FatigueII.AutoSize = True
        Me.LR_FatigueII.Location = New System.Drawing.Point(348, 19)
        Me.LR_FatigueII.Name = "LR_FatigueII"
        Me.LR_FatigueII.Size = New System.Drawing.Size(156, 17)
        Me.LR_FatigueII.TabIndex = 2
        Me.LR_FatigueII.Text = "Rate Fatigue II Combination"
        Me.LR_FatigueII.UseVisualStyleBackColor = True
        '
        'LR_FatigueI
        '
        Me.LR_FatigueI.AutoSize = True
        Me.LR_FatigueI.Location = New System.Drawing.Point(169, 19)
        Me.LR_FatigueI.Name = "LR_FatigueI"
        Me.LR_FatigueI.Size = New System.Drawing.Size(153, 17)
        Me.LR_FatigueI.TabIndex = 1
        Me.LR_FatigueI.Text = "Rate Fatigue I Combination"
        Me.LR_FatigueI.UseVisualStyleBackColor = True
        '
        'LR_NoFatigue
        '
        Me.LR_NoFatigue.AutoSize = True
        Me.LR_NoFatigue.Checked = True
        Me.LR_NoFatigue.Location = New System.Drawing.Point(23, 19)
        Me.LR_NoFatigue.Name = "LR_NoFatigue"
        Me.LR_NoFatigue.Size = New System.Drawing.Size(123, 17)
        Me.LR_NoFatigue.TabIndex = 0
        Me.LR_NoFatigue.TabStop = True
        Me.LR_NoFatigue.Text = "Do Not Rate Fatigue"
        Me.LR_NoFatigue.UseVisualStyleBackColor = True
        '
        'LR_NoESVehicle
        '
        Me.LR_NoESVehicle.AutoSize = True
        Me.LR_NoESVehicle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LR_NoESVehicle.Location = New System.Drawing.Point(287, 181)
        Me.LR_NoESVehicle.Name = "LR_NoESVehicle"
        Me.LR_NoESVehicle.Size = New System.Drawing.Size(265, 17)
        Me.LR_NoESVehicle.TabIndex = 25
        Me.LR_NoESVehicle.Text = "No Vehicle Loading on Exterior Strip (Do Not Rate)"
        Me.LR_NoESVehicle.UseVisualStyleBackColor = True
        '
        'LR_ESLine
        '
        Me.LR_ESLine.AutoSize = True
        Me.LR_ESLine.Checked = True
        Me.LR_ESLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_ESLine.Location = New System.Drawing.Point(24, 212)
        Me.LR_ESLine.Name = "LR_ESLine"
        Me.LR_ESLine.Size = New System.Drawing.Size(225, 17)
        Me.LR_ESLine.TabIndex = 2
        Me.LR_ESLine.Text = "Include Special Exterior Strip Line Loading"
        Me.LR_ESLine.UseVisualStyleBackColor = True
        '
        'LR_ISLine
        '
        Me.LR_ISLine.AutoSize = True
        Me.LR_ISLine.Checked = True
        Me.LR_ISLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LR_ISLine.Location = New System.Drawing.Point(24, 181)
        Me.LR_ISLine.Name = "LR_ISLine"
        Me.LR_ISLine.Size = New System.Drawing.Size(222, 17)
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
        Me.GroupBox5.Location = New System.Drawing.Point(27, 22)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(576, 203)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Design Envelope Definition"
        '
        'DE_rfactor
        '
        Me.DE_rfactor.AutoSize = True
        Me.DE_rfactor.Checked = My.MySettings.Default.Use_rfactor
        Me.DE_rfactor.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Use_rfactor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DE_rfactor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DE_rfactor.Location = New System.Drawing.Point(24, 57)
        Me.DE_rfactor.Name = "DE_rfactor"
        Me.DE_rfactor.Size = New System.Drawing.Size(252, 17)
        Me.DE_rfactor.TabIndex = 27
        Me.DE_rfactor.Text = "Use Skew Correction Factor (Reduces Loading)"
        Me.DE_rfactor.UseVisualStyleBackColor = True
        '
        'DE_ESDeadLine
        '
        Me.DE_ESDeadLine.AutoSize = True
        Me.DE_ESDeadLine.Checked = True
        Me.DE_ESDeadLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_ESDeadLine.Location = New System.Drawing.Point(287, 162)
        Me.DE_ESDeadLine.Name = "DE_ESDeadLine"
        Me.DE_ESDeadLine.Size = New System.Drawing.Size(266, 17)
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
        Me.GroupBox24.Location = New System.Drawing.Point(24, 84)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(193, 95)
        Me.GroupBox24.TabIndex = 2
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Include Fatigue Combination"
        '
        'DE_FatigueII
        '
        Me.DE_FatigueII.AutoSize = True
        Me.DE_FatigueII.Checked = True
        Me.DE_FatigueII.Location = New System.Drawing.Point(18, 65)
        Me.DE_FatigueII.Name = "DE_FatigueII"
        Me.DE_FatigueII.Size = New System.Drawing.Size(164, 17)
        Me.DE_FatigueII.TabIndex = 2
        Me.DE_FatigueII.TabStop = True
        Me.DE_FatigueII.Text = "Check Fatigue II Combination"
        Me.DE_FatigueII.UseVisualStyleBackColor = True
        '
        'DE_FatigueI
        '
        Me.DE_FatigueI.AutoSize = True
        Me.DE_FatigueI.Location = New System.Drawing.Point(18, 43)
        Me.DE_FatigueI.Name = "DE_FatigueI"
        Me.DE_FatigueI.Size = New System.Drawing.Size(161, 17)
        Me.DE_FatigueI.TabIndex = 1
        Me.DE_FatigueI.Text = "Check Fatigue I Combination"
        Me.DE_FatigueI.UseVisualStyleBackColor = True
        '
        'DE_NoFatigue
        '
        Me.DE_NoFatigue.AutoSize = True
        Me.DE_NoFatigue.Location = New System.Drawing.Point(18, 21)
        Me.DE_NoFatigue.Name = "DE_NoFatigue"
        Me.DE_NoFatigue.Size = New System.Drawing.Size(131, 17)
        Me.DE_NoFatigue.TabIndex = 0
        Me.DE_NoFatigue.Text = "Do Not Check Fatigue"
        Me.DE_NoFatigue.UseVisualStyleBackColor = True
        '
        'DE_NoESVehicle
        '
        Me.DE_NoESVehicle.AutoSize = True
        Me.DE_NoESVehicle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DE_NoESVehicle.Location = New System.Drawing.Point(287, 117)
        Me.DE_NoESVehicle.Name = "DE_NoESVehicle"
        Me.DE_NoESVehicle.Size = New System.Drawing.Size(196, 17)
        Me.DE_NoESVehicle.TabIndex = 25
        Me.DE_NoESVehicle.Text = "No Vehicle Loading on Exterior Strip"
        Me.DE_NoESVehicle.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(300, 134)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(2)
        Me.Label21.Size = New System.Drawing.Size(194, 17)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "(Area Protected From Traffic by Barrier)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DE_SV
        '
        Me.DE_SV.AutoSize = True
        Me.DE_SV.Checked = True
        Me.DE_SV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_SV.Location = New System.Drawing.Point(287, 29)
        Me.DE_SV.Name = "DE_SV"
        Me.DE_SV.Size = New System.Drawing.Size(226, 17)
        Me.DE_SV.TabIndex = 1
        Me.DE_SV.Text = "Include Special Vehicle Loading Envelope"
        Me.DE_SV.UseVisualStyleBackColor = True
        '
        'DE_ESLine
        '
        Me.DE_ESLine.AutoSize = True
        Me.DE_ESLine.Checked = True
        Me.DE_ESLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_ESLine.Location = New System.Drawing.Point(287, 86)
        Me.DE_ESLine.Name = "DE_ESLine"
        Me.DE_ESLine.Size = New System.Drawing.Size(225, 17)
        Me.DE_ESLine.TabIndex = 2
        Me.DE_ESLine.Text = "Include Special Exterior Strip Line Loading"
        Me.DE_ESLine.UseVisualStyleBackColor = True
        '
        'DE_ISLine
        '
        Me.DE_ISLine.AutoSize = True
        Me.DE_ISLine.Checked = True
        Me.DE_ISLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_ISLine.Location = New System.Drawing.Point(287, 57)
        Me.DE_ISLine.Name = "DE_ISLine"
        Me.DE_ISLine.Size = New System.Drawing.Size(222, 17)
        Me.DE_ISLine.TabIndex = 1
        Me.DE_ISLine.Text = "Include Special Interior Strip Line Loading"
        Me.DE_ISLine.UseVisualStyleBackColor = True
        '
        'DE_HL93
        '
        Me.DE_HL93.AutoSize = True
        Me.DE_HL93.Checked = True
        Me.DE_HL93.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DE_HL93.Location = New System.Drawing.Point(24, 29)
        Me.DE_HL93.Name = "DE_HL93"
        Me.DE_HL93.Size = New System.Drawing.Size(182, 17)
        Me.DE_HL93.TabIndex = 0
        Me.DE_HL93.Text = "Include HL-93 Loading Envelope"
        Me.DE_HL93.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(334, 555)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(3)
        Me.Button2.Size = New System.Drawing.Size(171, 30)
        Me.Button2.TabIndex = 32
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(102, 555)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(3)
        Me.Button1.Size = New System.Drawing.Size(171, 30)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = "Save Default Values"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DVLoadAppl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 617)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox23)
        Me.Controls.Add(Me.GroupBox5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DVLoadAppl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Load Application Values"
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents LR_HL93 As System.Windows.Forms.CheckBox
    Friend WithEvents LR_SV As System.Windows.Forms.CheckBox
    Friend WithEvents LR_Rfactor As System.Windows.Forms.CheckBox
    Friend WithEvents LR_FWS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CombinedRatingFactor As System.Windows.Forms.TextBox
    Friend WithEvents LR_ESDeadLine As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents LR_FatigueII As System.Windows.Forms.RadioButton
    Friend WithEvents LR_FatigueI As System.Windows.Forms.RadioButton
    Friend WithEvents LR_NoFatigue As System.Windows.Forms.RadioButton
    Friend WithEvents LR_NoESVehicle As System.Windows.Forms.CheckBox
    Friend WithEvents LR_ESLine As System.Windows.Forms.CheckBox
    Friend WithEvents LR_ISLine As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents DE_rfactor As System.Windows.Forms.CheckBox
    Friend WithEvents DE_ESDeadLine As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents DE_FatigueII As System.Windows.Forms.RadioButton
    Friend WithEvents DE_FatigueI As System.Windows.Forms.RadioButton
    Friend WithEvents DE_NoFatigue As System.Windows.Forms.RadioButton
    Friend WithEvents DE_NoESVehicle As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DE_SV As System.Windows.Forms.CheckBox
    Friend WithEvents DE_ESLine As System.Windows.Forms.CheckBox
    Friend WithEvents DE_ISLine As System.Windows.Forms.CheckBox
    Friend WithEvents DE_HL93 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DVMaterials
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.BottomEpoxy = New System.Windows.Forms.CheckBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TopEpoxy = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.LabelEc = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(37, 561)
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
        Me.Button2.Location = New System.Drawing.Point(236, 561)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(3)
        Me.Button2.Size = New System.Drawing.Size(157, 30)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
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
        Me.GroupBox11.Location = New System.Drawing.Point(37, 32)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(356, 496)
        Me.GroupBox11.TabIndex = 7
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Material Properties"
        '
        'BottomEpoxy
        '
        Me.BottomEpoxy.AutoSize = True
        Me.BottomEpoxy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomEpoxy.Location = New System.Drawing.Point(58, 96)
        Me.BottomEpoxy.Name = "BottomEpoxy"
        Me.BottomEpoxy.Size = New System.Drawing.Size(165, 17)
        Me.BottomEpoxy.TabIndex = 24
        Me.BottomEpoxy.Text = "Bottom Steel is Epoxy Coated"
        Me.BottomEpoxy.UseVisualStyleBackColor = True
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(225, 137)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(85, 20)
        Me.TextBox38.TabIndex = 23
        Me.TextBox38.WordWrap = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(24, 138)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(2)
        Me.Label13.Size = New System.Drawing.Size(195, 17)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Reinforced Concrete Unit Weight (kcf):"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TopEpoxy
        '
        Me.TopEpoxy.AutoSize = True
        Me.TopEpoxy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopEpoxy.Location = New System.Drawing.Point(58, 66)
        Me.TopEpoxy.Name = "TopEpoxy"
        Me.TopEpoxy.Size = New System.Drawing.Size(151, 17)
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
        Me.GroupBox9.Location = New System.Drawing.Point(36, 375)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(287, 90)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Dead Load Deflection (Ksi)"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(163, 47)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(98, 20)
        Me.TextBox21.TabIndex = 17
        Me.TextBox21.WordWrap = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton3.Location = New System.Drawing.Point(22, 25)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(143, 17)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Use Calculated (E) Value"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton4.Location = New System.Drawing.Point(22, 48)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(133, 17)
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
        Me.GroupBox10.Location = New System.Drawing.Point(36, 257)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(287, 90)
        Me.GroupBox10.TabIndex = 18
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Live Load Deflection (Ksi)"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(163, 47)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(98, 20)
        Me.TextBox20.TabIndex = 17
        Me.TextBox20.WordWrap = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton2.Location = New System.Drawing.Point(22, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(133, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "User Defined (E) Value"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton1.Location = New System.Drawing.Point(22, 25)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(143, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Use Calculated (E) Value"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'LabelEc
        '
        Me.LabelEc.AutoSize = True
        Me.LabelEc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelEc.Location = New System.Drawing.Point(33, 220)
        Me.LabelEc.Name = "LabelEc"
        Me.LabelEc.Padding = New System.Windows.Forms.Padding(2)
        Me.LabelEc.Size = New System.Drawing.Size(232, 17)
        Me.LabelEc.TabIndex = 17
        Me.LabelEc.Text = "Calculated Concrete Modulus of Elasticity (Ksi):"
        Me.LabelEc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(225, 176)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(85, 20)
        Me.TextBox19.TabIndex = 15
        Me.TextBox19.WordWrap = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(33, 176)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(2)
        Me.Label35.Size = New System.Drawing.Size(186, 17)
        Me.Label35.TabIndex = 14
        Me.Label35.Text = "Concrete Compressive Strength (Ksi):"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(224, 29)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(85, 20)
        Me.TextBox10.TabIndex = 13
        Me.TextBox10.WordWrap = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(31, 29)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(2)
        Me.Label36.Size = New System.Drawing.Size(187, 17)
        Me.Label36.TabIndex = 12
        Me.Label36.Text = "Reinforcing Steel Yield Strength (Ksi):"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DVMaterials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(434, 627)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DVMaterials"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Material Values"
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents BottomEpoxy As CheckBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TopEpoxy As CheckBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents LabelEc As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label36 As Label
End Class

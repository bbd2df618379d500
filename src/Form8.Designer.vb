<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form8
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form8))
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Ok = New System.Windows.Forms.Button()
        Me.FromHere = New System.Windows.Forms.NumericUpDown()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.ToHere = New System.Windows.Forms.NumericUpDown()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BottomBars = New System.Windows.Forms.RadioButton()
        Me.TopBars = New System.Windows.Forms.RadioButton()
        CType(Me.FromHere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToHere, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(157, 161)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(80, 25)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Ok
        '
        Me.Ok.Location = New System.Drawing.Point(40, 161)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(80, 25)
        Me.Ok.TabIndex = 3
        Me.Ok.Text = "Ok"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'FromHere
        '
        Me.FromHere.Location = New System.Drawing.Point(70, 79)
        Me.FromHere.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.FromHere.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FromHere.Name = "FromHere"
        Me.FromHere.Size = New System.Drawing.Size(45, 20)
        Me.FromHere.TabIndex = 19
        Me.FromHere.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Location = New System.Drawing.Point(121, 83)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(96, 13)
        Me.FromLabel.TabIndex = 20
        Me.FromLabel.Text = "Mirror from Support"
        '
        'ToHere
        '
        Me.ToHere.Location = New System.Drawing.Point(70, 118)
        Me.ToHere.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.ToHere.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ToHere.Name = "ToHere"
        Me.ToHere.Size = New System.Drawing.Size(45, 20)
        Me.ToHere.TabIndex = 21
        Me.ToHere.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Location = New System.Drawing.Point(121, 122)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(85, 13)
        Me.ToLabel.TabIndex = 22
        Me.ToLabel.Text = "Mirror to Support"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BottomBars)
        Me.GroupBox1.Controls.Add(Me.TopBars)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(40, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(197, 48)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reinforcing Type"
        '
        'BottomBars
        '
        Me.BottomBars.AutoSize = True
        Me.BottomBars.Location = New System.Drawing.Point(98, 19)
        Me.BottomBars.Name = "BottomBars"
        Me.BottomBars.Size = New System.Drawing.Size(82, 17)
        Me.BottomBars.TabIndex = 1
        Me.BottomBars.TabStop = True
        Me.BottomBars.Text = "Bottom Bars"
        Me.BottomBars.UseVisualStyleBackColor = True
        '
        'TopBars
        '
        Me.TopBars.AutoSize = True
        Me.TopBars.Location = New System.Drawing.Point(14, 19)
        Me.TopBars.Name = "TopBars"
        Me.TopBars.Size = New System.Drawing.Size(68, 17)
        Me.TopBars.TabIndex = 0
        Me.TopBars.TabStop = True
        Me.TopBars.Text = "Top Bars"
        Me.TopBars.UseVisualStyleBackColor = True
        '
        'Form8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(274, 211)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToHere)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FromHere)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form8"
        CType(Me.FromHere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToHere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents FromHere As System.Windows.Forms.NumericUpDown
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents ToHere As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TopBars As System.Windows.Forms.RadioButton
    Friend WithEvents BottomBars As System.Windows.Forms.RadioButton
End Class

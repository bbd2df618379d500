<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form10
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form10))
        Me.ToHere = New System.Windows.Forms.NumericUpDown()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.FromHere = New System.Windows.Forms.NumericUpDown()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Ok = New System.Windows.Forms.Button()
        CType(Me.ToHere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromHere, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToHere
        '
        Me.ToHere.Location = New System.Drawing.Point(84, 68)
        Me.ToHere.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.ToHere.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ToHere.Name = "ToHere"
        Me.ToHere.Size = New System.Drawing.Size(45, 20)
        Me.ToHere.TabIndex = 27
        Me.ToHere.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Location = New System.Drawing.Point(135, 72)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(83, 13)
        Me.ToLabel.TabIndex = 28
        Me.ToLabel.Text = "Copy to Support"
        '
        'FromHere
        '
        Me.FromHere.Location = New System.Drawing.Point(84, 29)
        Me.FromHere.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.FromHere.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FromHere.Name = "FromHere"
        Me.FromHere.Size = New System.Drawing.Size(45, 20)
        Me.FromHere.TabIndex = 25
        Me.FromHere.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Location = New System.Drawing.Point(135, 33)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(94, 13)
        Me.FromLabel.TabIndex = 26
        Me.FromLabel.Text = "Copy from Support"
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(166, 118)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(80, 25)
        Me.Cancel.TabIndex = 24
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Ok
        '
        Me.Ok.Location = New System.Drawing.Point(49, 118)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(80, 25)
        Me.Ok.TabIndex = 23
        Me.Ok.Text = "Ok"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Form10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 168)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToHere)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FromHere)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Copy To Support"
        CType(Me.ToHere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromHere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToHere As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents FromHere As System.Windows.Forms.NumericUpDown
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Ok As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.EndCut = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.StartCut = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BarSize = New System.Windows.Forms.ComboBox()
        Me.SLabel = New System.Windows.Forms.Label()
        Me.ELabel = New System.Windows.Forms.Label()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.BarL = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RebarEff = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        CType(Me.RebarEff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EndCut
        '
        Me.EndCut.Location = New System.Drawing.Point(179, 96)
        Me.EndCut.Name = "EndCut"
        Me.EndCut.Size = New System.Drawing.Size(83, 20)
        Me.EndCut.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Ending Bar Cut Location (Ft.):"
        '
        'StartCut
        '
        Me.StartCut.Location = New System.Drawing.Point(179, 59)
        Me.StartCut.Name = "StartCut"
        Me.StartCut.Size = New System.Drawing.Size(83, 20)
        Me.StartCut.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Starting Bar Cut Location (Ft.):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(124, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Bar Size:"
        '
        'BarSize
        '
        Me.BarSize.FormattingEnabled = True
        Me.BarSize.Items.AddRange(New Object() {"#4 Bar", "#5 Bar", "#6 Bar", "#7 Bar", "#8 Bar", "#9 Bar", "#10 Bar", "#11 Bar", ""})
        Me.BarSize.Location = New System.Drawing.Point(179, 21)
        Me.BarSize.Name = "BarSize"
        Me.BarSize.Size = New System.Drawing.Size(83, 21)
        Me.BarSize.TabIndex = 3
        '
        'SLabel
        '
        Me.SLabel.AutoSize = True
        Me.SLabel.Location = New System.Drawing.Point(268, 62)
        Me.SLabel.Name = "SLabel"
        Me.SLabel.Size = New System.Drawing.Size(144, 13)
        Me.SLabel.TabIndex = 15
        Me.SLabel.Text = "from Left Support of Span #1"
        '
        'ELabel
        '
        Me.ELabel.AutoSize = True
        Me.ELabel.Location = New System.Drawing.Point(268, 99)
        Me.ELabel.Name = "ELabel"
        Me.ELabel.Size = New System.Drawing.Size(144, 13)
        Me.ELabel.TabIndex = 16
        Me.ELabel.Text = "from Left Support of Span #1"
        '
        'Ok
        '
        Me.Ok.Location = New System.Drawing.Point(98, 212)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(100, 27)
        Me.Ok.TabIndex = 1
        Me.Ok.Text = "Ok"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(240, 212)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(100, 27)
        Me.Cancel.TabIndex = 2
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'BarL
        '
        Me.BarL.AutoSize = True
        Me.BarL.Location = New System.Drawing.Point(268, 25)
        Me.BarL.Name = "BarL"
        Me.BarL.Size = New System.Drawing.Size(125, 13)
        Me.BarL.TabIndex = 17
        Me.BarL.Text = "Bar Length = 1234.56 Ft."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RebarEff)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(139, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(162, 63)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Reinforcing Rating Condition"
        '
        'RebarEff
        '
        Me.RebarEff.Location = New System.Drawing.Point(14, 26)
        Me.RebarEff.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RebarEff.Name = "RebarEff"
        Me.RebarEff.Size = New System.Drawing.Size(45, 20)
        Me.RebarEff.TabIndex = 6
        Me.RebarEff.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(61, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "% Reinf. Effective"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(425, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BarL)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.ELabel)
        Me.Controls.Add(Me.SLabel)
        Me.Controls.Add(Me.EndCut)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.StartCut)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BarSize)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Cut Bar - SUPPORT #2"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.RebarEff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EndCut As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StartCut As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BarSize As System.Windows.Forms.ComboBox
    Friend WithEvents SLabel As System.Windows.Forms.Label
    Friend WithEvents ELabel As System.Windows.Forms.Label
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents BarL As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents RebarEff As System.Windows.Forms.NumericUpDown
End Class

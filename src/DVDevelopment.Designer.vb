<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DVDevelopment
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.CalcLdSplice = New System.Windows.Forms.RadioButton()
        Me.UserLdSplice = New System.Windows.Forms.RadioButton()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.CutBarLdfromExt = New System.Windows.Forms.RadioButton()
        Me.CutBarLdfromEnd = New System.Windows.Forms.RadioButton()
        Me.BottomBarSpliceBox = New System.Windows.Forms.GroupBox()
        Me.BotSpliceClassB = New System.Windows.Forms.RadioButton()
        Me.BotSpliceClassA = New System.Windows.Forms.RadioButton()
        Me.TopBarSpliceBox = New System.Windows.Forms.GroupBox()
        Me.TopClassTypeB = New System.Windows.Forms.RadioButton()
        Me.TopSpliceClassA = New System.Windows.Forms.RadioButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LdSpliceTable = New System.Windows.Forms.DataGridView()
        Me.BarSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopLd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopSplice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BottomLd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BottomSplice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.BottomBarSpliceBox.SuspendLayout()
        Me.TopBarSpliceBox.SuspendLayout()
        CType(Me.LdSpliceTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.GroupBox31)
        Me.GroupBox29.Controls.Add(Me.GroupBox30)
        Me.GroupBox29.Controls.Add(Me.BottomBarSpliceBox)
        Me.GroupBox29.Controls.Add(Me.TopBarSpliceBox)
        Me.GroupBox29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox29.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(563, 180)
        Me.GroupBox29.TabIndex = 22
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Reinforcing Bar Development and Splice Selection"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.CalcLdSplice)
        Me.GroupBox31.Controls.Add(Me.UserLdSplice)
        Me.GroupBox31.Location = New System.Drawing.Point(18, 19)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(278, 78)
        Me.GroupBox31.TabIndex = 23
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Ld and Splice Value Options"
        '
        'CalcLdSplice
        '
        Me.CalcLdSplice.AutoSize = True
        Me.CalcLdSplice.Checked = True
        Me.CalcLdSplice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CalcLdSplice.Location = New System.Drawing.Point(13, 25)
        Me.CalcLdSplice.Name = "CalcLdSplice"
        Me.CalcLdSplice.Size = New System.Drawing.Size(251, 17)
        Me.CalcLdSplice.TabIndex = 0
        Me.CalcLdSplice.TabStop = True
        Me.CalcLdSplice.Text = "Use Calculated Development and Splice Values"
        Me.CalcLdSplice.UseVisualStyleBackColor = True
        '
        'UserLdSplice
        '
        Me.UserLdSplice.AutoSize = True
        Me.UserLdSplice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UserLdSplice.Location = New System.Drawing.Point(13, 48)
        Me.UserLdSplice.Name = "UserLdSplice"
        Me.UserLdSplice.Size = New System.Drawing.Size(206, 17)
        Me.UserLdSplice.TabIndex = 1
        Me.UserLdSplice.Text = "Create User Defined Ld / Splice Table"
        Me.UserLdSplice.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.CutBarLdfromExt)
        Me.GroupBox30.Controls.Add(Me.CutBarLdfromEnd)
        Me.GroupBox30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox30.Location = New System.Drawing.Point(315, 19)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(229, 78)
        Me.GroupBox30.TabIndex = 22
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Cut Bar Development Options"
        '
        'CutBarLdfromExt
        '
        Me.CutBarLdfromExt.AutoSize = True
        Me.CutBarLdfromExt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CutBarLdfromExt.Location = New System.Drawing.Point(13, 48)
        Me.CutBarLdfromExt.Name = "CutBarLdfromExt"
        Me.CutBarLdfromExt.Size = New System.Drawing.Size(197, 17)
        Me.CutBarLdfromExt.TabIndex = 1
        Me.CutBarLdfromExt.Text = "Measure Ld from Extension Location"
        Me.CutBarLdfromExt.UseVisualStyleBackColor = True
        '
        'CutBarLdfromEnd
        '
        Me.CutBarLdfromEnd.AutoSize = True
        Me.CutBarLdfromEnd.Checked = True
        Me.CutBarLdfromEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CutBarLdfromEnd.Location = New System.Drawing.Point(13, 25)
        Me.CutBarLdfromEnd.Name = "CutBarLdfromEnd"
        Me.CutBarLdfromEnd.Size = New System.Drawing.Size(176, 17)
        Me.CutBarLdfromEnd.TabIndex = 0
        Me.CutBarLdfromEnd.TabStop = True
        Me.CutBarLdfromEnd.Text = "Measure Ld from End of Cut Bar"
        Me.CutBarLdfromEnd.UseVisualStyleBackColor = True
        '
        'BottomBarSpliceBox
        '
        Me.BottomBarSpliceBox.Controls.Add(Me.BotSpliceClassB)
        Me.BottomBarSpliceBox.Controls.Add(Me.BotSpliceClassA)
        Me.BottomBarSpliceBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomBarSpliceBox.Location = New System.Drawing.Point(293, 109)
        Me.BottomBarSpliceBox.Name = "BottomBarSpliceBox"
        Me.BottomBarSpliceBox.Size = New System.Drawing.Size(251, 52)
        Me.BottomBarSpliceBox.TabIndex = 20
        Me.BottomBarSpliceBox.TabStop = False
        Me.BottomBarSpliceBox.Text = "Bottom Reinforcing Bar Splice"
        '
        'BotSpliceClassB
        '
        Me.BotSpliceClassB.AutoSize = True
        Me.BotSpliceClassB.Checked = True
        Me.BotSpliceClassB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BotSpliceClassB.Location = New System.Drawing.Point(132, 21)
        Me.BotSpliceClassB.Name = "BotSpliceClassB"
        Me.BotSpliceClassB.Size = New System.Drawing.Size(114, 17)
        Me.BotSpliceClassB.TabIndex = 1
        Me.BotSpliceClassB.TabStop = True
        Me.BotSpliceClassB.Text = "Use Class B Splice"
        Me.BotSpliceClassB.UseVisualStyleBackColor = True
        '
        'BotSpliceClassA
        '
        Me.BotSpliceClassA.AutoSize = True
        Me.BotSpliceClassA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BotSpliceClassA.Location = New System.Drawing.Point(13, 21)
        Me.BotSpliceClassA.Name = "BotSpliceClassA"
        Me.BotSpliceClassA.Size = New System.Drawing.Size(114, 17)
        Me.BotSpliceClassA.TabIndex = 0
        Me.BotSpliceClassA.Text = "Use Class A Splice"
        Me.BotSpliceClassA.UseVisualStyleBackColor = True
        '
        'TopBarSpliceBox
        '
        Me.TopBarSpliceBox.Controls.Add(Me.TopClassTypeB)
        Me.TopBarSpliceBox.Controls.Add(Me.TopSpliceClassA)
        Me.TopBarSpliceBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopBarSpliceBox.Location = New System.Drawing.Point(18, 109)
        Me.TopBarSpliceBox.Name = "TopBarSpliceBox"
        Me.TopBarSpliceBox.Size = New System.Drawing.Size(251, 52)
        Me.TopBarSpliceBox.TabIndex = 19
        Me.TopBarSpliceBox.TabStop = False
        Me.TopBarSpliceBox.Text = "Top Reinforcing Bar Splice"
        '
        'TopClassTypeB
        '
        Me.TopClassTypeB.AutoSize = True
        Me.TopClassTypeB.Checked = True
        Me.TopClassTypeB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopClassTypeB.Location = New System.Drawing.Point(132, 21)
        Me.TopClassTypeB.Name = "TopClassTypeB"
        Me.TopClassTypeB.Size = New System.Drawing.Size(114, 17)
        Me.TopClassTypeB.TabIndex = 1
        Me.TopClassTypeB.TabStop = True
        Me.TopClassTypeB.Text = "Use Class B Splice"
        Me.TopClassTypeB.UseVisualStyleBackColor = True
        '
        'TopSpliceClassA
        '
        Me.TopSpliceClassA.AutoSize = True
        Me.TopSpliceClassA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopSpliceClassA.Location = New System.Drawing.Point(13, 21)
        Me.TopSpliceClassA.Name = "TopSpliceClassA"
        Me.TopSpliceClassA.Size = New System.Drawing.Size(114, 17)
        Me.TopSpliceClassA.TabIndex = 0
        Me.TopSpliceClassA.Text = "Use Class A Splice"
        Me.TopSpliceClassA.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(418, 451)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(3)
        Me.Button2.Size = New System.Drawing.Size(157, 30)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(231, 451)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(3)
        Me.Button1.Size = New System.Drawing.Size(171, 30)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Save Default Values"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LdSpliceTable
        '
        Me.LdSpliceTable.AllowUserToAddRows = False
        Me.LdSpliceTable.AllowUserToDeleteRows = False
        Me.LdSpliceTable.AllowUserToResizeColumns = False
        Me.LdSpliceTable.AllowUserToResizeRows = False
        Me.LdSpliceTable.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.LdSpliceTable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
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
        Me.LdSpliceTable.Location = New System.Drawing.Point(12, 233)
        Me.LdSpliceTable.MultiSelect = False
        Me.LdSpliceTable.Name = "LdSpliceTable"
        Me.LdSpliceTable.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LdSpliceTable.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.LdSpliceTable.RowHeadersVisible = False
        Me.LdSpliceTable.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.LdSpliceTable.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LdSpliceTable.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.LdSpliceTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.LdSpliceTable.Size = New System.Drawing.Size(563, 185)
        Me.LdSpliceTable.TabIndex = 26
        '
        'BarSize
        '
        Me.BarSize.HeaderText = "Bar Size"
        Me.BarSize.Name = "BarSize"
        Me.BarSize.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BarSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BarSize.Width = 60
        '
        'TopLd
        '
        Me.TopLd.HeaderText = "Top Ld Length (Ft.)"
        Me.TopLd.Name = "TopLd"
        Me.TopLd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TopLd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TopLd.Width = 115
        '
        'TopSplice
        '
        Me.TopSplice.HeaderText = "Top Splice Length (Ft.)"
        Me.TopSplice.Name = "TopSplice"
        Me.TopSplice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TopSplice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TopSplice.Width = 130
        '
        'BottomLd
        '
        Me.BottomLd.HeaderText = "Bottom Ld Length (Ft.)"
        Me.BottomLd.Name = "BottomLd"
        Me.BottomLd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BottomLd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BottomLd.Width = 120
        '
        'BottomSplice
        '
        Me.BottomSplice.HeaderText = "Bottom Splice Length (Ft.)"
        Me.BottomSplice.Name = "BottomSplice"
        Me.BottomSplice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BottomSplice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BottomSplice.Width = 135
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 213)
        Me.Label1.MinimumSize = New System.Drawing.Size(563, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(563, 23)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Development Length and Splice Table - Default Values"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(12, 442)
        Me.Button3.Name = "Button3"
        Me.Button3.Padding = New System.Windows.Forms.Padding(3)
        Me.Button3.Size = New System.Drawing.Size(201, 47)
        Me.Button3.TabIndex = 28
        Me.Button3.Text = "Replace Default Table with Current Table Values"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'DVDevelopment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(586, 504)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LdSpliceTable)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox29)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DVDevelopment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Reinforcing Development & Splice Values"
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.BottomBarSpliceBox.ResumeLayout(False)
        Me.BottomBarSpliceBox.PerformLayout()
        Me.TopBarSpliceBox.ResumeLayout(False)
        Me.TopBarSpliceBox.PerformLayout()
        CType(Me.LdSpliceTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox29 As GroupBox
    Friend WithEvents GroupBox31 As GroupBox
    Friend WithEvents CalcLdSplice As RadioButton
    Friend WithEvents UserLdSplice As RadioButton
    Friend WithEvents GroupBox30 As GroupBox
    Friend WithEvents CutBarLdfromExt As RadioButton
    Friend WithEvents CutBarLdfromEnd As RadioButton
    Friend WithEvents BottomBarSpliceBox As GroupBox
    Friend WithEvents BotSpliceClassB As RadioButton
    Friend WithEvents BotSpliceClassA As RadioButton
    Friend WithEvents TopBarSpliceBox As GroupBox
    Friend WithEvents TopClassTypeB As RadioButton
    Friend WithEvents TopSpliceClassA As RadioButton
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents LdSpliceTable As DataGridView
    Friend WithEvents BarSize As DataGridViewTextBoxColumn
    Friend WithEvents TopLd As DataGridViewTextBoxColumn
    Friend WithEvents TopSplice As DataGridViewTextBoxColumn
    Friend WithEvents BottomLd As DataGridViewTextBoxColumn
    Friend WithEvents BottomSplice As DataGridViewTextBoxColumn
    Friend WithEvents Label1 As Label
    Friend WithEvents Button3 As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
    Me.Cancel = New System.Windows.Forms.Button()
    Me.Ok = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.BarSize = New System.Windows.Forms.ComboBox()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.RebarEff = New System.Windows.Forms.NumericUpDown()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.BarLength = New System.Windows.Forms.TextBox()
    Me.SpliceLength = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Delete = New System.Windows.Forms.Button()
    Me.LdSpliceTable = New System.Windows.Forms.DataGridView()
    Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.TopSplice = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.BottomSplice = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.GroupBox1.SuspendLayout()
    CType(Me.RebarEff, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LdSpliceTable, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'Cancel
    '
    Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Cancel.Location = New System.Drawing.Point(247, 149)
    Me.Cancel.Name = "Cancel"
    Me.Cancel.Size = New System.Drawing.Size(100, 27)
    Me.Cancel.TabIndex = 2
    Me.Cancel.Text = "Cancel"
    Me.Cancel.UseVisualStyleBackColor = True
    '
    'Ok
    '
    Me.Ok.Location = New System.Drawing.Point(100, 149)
    Me.Ok.Name = "Ok"
    Me.Ok.Size = New System.Drawing.Size(100, 27)
    Me.Ok.TabIndex = 1
    Me.Ok.Text = "Ok"
    Me.Ok.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(62, 29)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(49, 13)
    Me.Label1.TabIndex = 29
    Me.Label1.Text = "Bar Size:"
    '
    'BarSize
    '
    Me.BarSize.FormattingEnabled = True
    Me.BarSize.Items.AddRange(New Object() {"#4 Bar", "#5 Bar", "#6 Bar", "#7 Bar", "#8 Bar", "#9 Bar", "#10 Bar", "#11 Bar", ""})
    Me.BarSize.Location = New System.Drawing.Point(117, 26)
    Me.BarSize.Name = "BarSize"
    Me.BarSize.Size = New System.Drawing.Size(83, 21)
    Me.BarSize.TabIndex = 3
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.RebarEff)
    Me.GroupBox1.Controls.Add(Me.Label9)
    Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.GroupBox1.Location = New System.Drawing.Point(222, 26)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(162, 63)
    Me.GroupBox1.TabIndex = 27
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Reinforcing Rating Condition"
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
    'BarLength
    '
    Me.BarLength.Location = New System.Drawing.Point(117, 68)
    Me.BarLength.Name = "BarLength"
    Me.BarLength.Size = New System.Drawing.Size(83, 20)
    Me.BarLength.TabIndex = 4
    '
    'SpliceLength
    '
    Me.SpliceLength.Location = New System.Drawing.Point(117, 108)
    Me.SpliceLength.Name = "SpliceLength"
    Me.SpliceLength.Size = New System.Drawing.Size(83, 20)
    Me.SpliceLength.TabIndex = 5
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(15, 111)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(96, 13)
    Me.Label6.TabIndex = 30
    Me.Label6.Text = "Splice Length (Ft.):"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(28, 71)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(83, 13)
    Me.Label5.TabIndex = 32
    Me.Label5.Text = "Bar Length (Ft.):"
    '
    'Delete
    '
    Me.Delete.Location = New System.Drawing.Point(247, 104)
    Me.Delete.Name = "Delete"
    Me.Delete.Size = New System.Drawing.Size(100, 27)
    Me.Delete.TabIndex = 7
    Me.Delete.Text = "Delete Bar"
    Me.Delete.UseVisualStyleBackColor = True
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
    Me.LdSpliceTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.TopSplice, Me.BottomSplice})
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.LdSpliceTable.DefaultCellStyle = DataGridViewCellStyle1
    Me.LdSpliceTable.GridColor = System.Drawing.SystemColors.ControlLight
    Me.LdSpliceTable.Location = New System.Drawing.Point(19, 26)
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
    Me.LdSpliceTable.Size = New System.Drawing.Size(326, 185)
    Me.LdSpliceTable.TabIndex = 33
    '
    'DataGridViewTextBoxColumn1
    '
    Me.DataGridViewTextBoxColumn1.HeaderText = "Bar Size"
    Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
    Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.DataGridViewTextBoxColumn1.Width = 60
    '
    'TopSplice
    '
    Me.TopSplice.HeaderText = "Top Splice Length (Ft.)"
    Me.TopSplice.Name = "TopSplice"
    Me.TopSplice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.TopSplice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.TopSplice.Width = 130
    '
    'BottomSplice
    '
    Me.BottomSplice.HeaderText = "Bottom Splice Length (Ft.)"
    Me.BottomSplice.Name = "BottomSplice"
    Me.BottomSplice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.BottomSplice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.BottomSplice.Width = 135
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.LdSpliceTable)
    Me.GroupBox2.Location = New System.Drawing.Point(21, 189)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(364, 231)
    Me.GroupBox2.TabIndex = 34
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Project Splice Length Table"
    '
    'Form5
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Cancel
    Me.ClientSize = New System.Drawing.Size(404, 436)
    Me.ControlBox = False
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.Delete)
    Me.Controls.Add(Me.BarLength)
    Me.Controls.Add(Me.SpliceLength)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.BarSize)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Cancel)
    Me.Controls.Add(Me.Ok)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "Form5"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Edit Splice Bar - SUPPORT #2"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.RebarEff, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LdSpliceTable, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox2.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents Cancel As System.Windows.Forms.Button
  Friend WithEvents Ok As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents BarSize As System.Windows.Forms.ComboBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents RebarEff As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents BarLength As System.Windows.Forms.TextBox
  Friend WithEvents SpliceLength As System.Windows.Forms.TextBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Delete As System.Windows.Forms.Button
  Friend WithEvents LdSpliceTable As System.Windows.Forms.DataGridView
  Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents TopSplice As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents BottomSplice As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        LdSpliceTable.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        LdSpliceTable.RowHeadersVisible = False
        LdSpliceTable.RowHeadersWidth = 51
        LdSpliceTable.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        LdSpliceTable.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        LdSpliceTable.ScrollBars = System.Windows.Forms.ScrollBars.None
        LdSpliceTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        LdSpliceTable.Size = New System.Drawing.Size(751, 228)
        LdSpliceTable.TabIndex = 22
        '
        'BarSize
        '
        BarSize.HeaderText = "Bar Size"
        BarSize.MinimumWidth = 6
        BarSize.Name = "BarSize"
        BarSize.ReadOnly = True
        BarSize.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BarSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        BarSize.Width = 60
        '
        'TopLd
        '
        TopLd.HeaderText = "Top Ld Length (Ft.)"
        TopLd.MinimumWidth = 6
        TopLd.Name = "TopLd"
        TopLd.ReadOnly = True
        TopLd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TopLd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        TopLd.Width = 115
        '
        'TopSplice
        '
        TopSplice.HeaderText = "Top Splice Length (Ft.)"
        TopSplice.MinimumWidth = 6
        TopSplice.Name = "TopSplice"
        TopSplice.ReadOnly = True
        TopSplice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TopSplice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        TopSplice.Width = 130
        '
        'BottomLd
        '
        BottomLd.HeaderText = "Bottom Ld Length (Ft.)"
        BottomLd.MinimumWidth = 6
        BottomLd.Name = "BottomLd"
        BottomLd.ReadOnly = True
        BottomLd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BottomLd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        BottomLd.Width = 120
        '
        'BottomSplice
        '
        BottomSplice.HeaderText = "Bottom Splice Length (Ft.)"
        BottomSplice.MinimumWidth = 6
        BottomSplice.Name = "BottomSplice"
        BottomSplice.ReadOnly = True
        BottomSplice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BottomSplice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        BottomSplice.Width = 135
        '
        'GroupBox29
        '
        GroupBox29.Controls.Add(CalcBotBox)
        GroupBox29.Controls.Add(CalcTopBox)
        GroupBox29.Controls.Add(GroupBox31)
        GroupBox29.Controls.Add(GroupBox30)
        GroupBox29.Controls.Add(BottomBarSpliceBox)
        GroupBox29.Controls.Add(TopBarSpliceBox)
        GroupBox29.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox29.Location = New System.Drawing.Point(21, 25)
        GroupBox29.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox29.Name = "GroupBox29"
        GroupBox29.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox29.Size = New System.Drawing.Size(960, 383)
        GroupBox29.TabIndex = 21
        GroupBox29.TabStop = False
        GroupBox29.Text = "Reinforcing Bar Development and Splice Selection"
        '
        'CalcBotBox
        '
        CalcBotBox.Controls.Add(LamdarcBot)
        CalcBotBox.Controls.Add(Label60)
        CalcBotBox.Controls.Add(DataGridView3)
        CalcBotBox.Controls.Add(cfxRlBot)
        CalcBotBox.Controls.Add(GammaCfBot)
        CalcBotBox.Controls.Add(GammaRlBot)
        CalcBotBox.Controls.Add(Label63)
        CalcBotBox.Location = New System.Drawing.Point(399, 206)
        CalcBotBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        CalcBotBox.Name = "CalcBotBox"
        CalcBotBox.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        CalcBotBox.Size = New System.Drawing.Size(543, 160)
        CalcBotBox.TabIndex = 25
        CalcBotBox.TabStop = False
        CalcBotBox.Text = "Calculation Bottom Bar Development Factors"
        '
        'LamdarcBot
        '
        LamdarcBot.AllowUserToAddRows = False
        LamdarcBot.AllowUserToDeleteRows = False
        LamdarcBot.AllowUserToResizeColumns = False
        LamdarcBot.AllowUserToResizeRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        LamdarcBot.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        LamdarcBot.ColumnHeadersHeight = 29
        LamdarcBot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        LamdarcBot.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn2, BB4, BB5, BB6, BB7, BB8, BB9, BB10, BB11})
        LamdarcBot.Location = New System.Drawing.Point(17, 85)
        LamdarcBot.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        LamdarcBot.MultiSelect = False
        LamdarcBot.Name = "LamdarcBot"
        LamdarcBot.ReadOnly = True
        LamdarcBot.RowHeadersVisible = False
        LamdarcBot.RowHeadersWidth = 51
        LamdarcBot.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        LamdarcBot.Size = New System.Drawing.Size(505, 31)
        LamdarcBot.TabIndex = 30
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.HeaderText = "λrc (Cover Only)"
        DataGridViewTextBoxColumn2.MinimumWidth = 6
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.Width = 90
        '
        'BB4
        '
        BB4.HeaderText = "#4"
        BB4.MinimumWidth = 6
        BB4.Name = "BB4"
        BB4.ReadOnly = True
        BB4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BB4.Width = 36
        '
        'BB5
        '
        BB5.HeaderText = "#5"
        BB5.MinimumWidth = 6
        BB5.Name = "BB5"
        BB5.ReadOnly = True
        BB5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BB5.Width = 36
        '
        'BB6
        '
        BB6.HeaderText = "#6"
        BB6.MinimumWidth = 6
        BB6.Name = "BB6"
        BB6.ReadOnly = True
        BB6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BB6.Width = 36
        '
        'BB7
        '
        BB7.HeaderText = "#7"
        BB7.MinimumWidth = 6
        BB7.Name = "BB7"
        BB7.ReadOnly = True
        BB7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BB7.Width = 36
        '
        'BB8
        '
        BB8.HeaderText = "#8"
        BB8.MinimumWidth = 6
        BB8.Name = "BB8"
        BB8.ReadOnly = True
        BB8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BB8.Width = 36
        '
        'BB9
        '
        BB9.HeaderText = "#9"
        BB9.MinimumWidth = 6
        BB9.Name = "BB9"
        BB9.ReadOnly = True
        BB9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BB9.Width = 36
        '
        'BB10
        '
        BB10.HeaderText = "#10"
        BB10.MinimumWidth = 6
        BB10.Name = "BB10"
        BB10.ReadOnly = True
        BB10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BB10.Width = 36
        '
        'BB11
        '
        BB11.HeaderText = "#11"
        BB11.MinimumWidth = 6
        BB11.Name = "BB11"
        BB11.ReadOnly = True
        BB11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        BB11.Width = 36
        '
        'Label60
        '
        Label60.AutoSize = True
        Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Label60.Location = New System.Drawing.Point(20, 124)
        Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label60.Name = "Label60"
        Label60.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label60.Size = New System.Drawing.Size(276, 20)
        Label60.TabIndex = 29
        Label60.Text = "Ktr = 0  (See Help for All Factor Assumptions)"
        Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridView3
        '
        DataGridView3.AllowUserToAddRows = False
        DataGridView3.AllowUserToDeleteRows = False
        DataGridView3.AllowUserToResizeColumns = False
        DataGridView3.AllowUserToResizeRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridView3.ColumnHeadersHeight = 29
        DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn11, DataGridViewTextBoxColumn12, DataGridViewTextBoxColumn13, DataGridViewTextBoxColumn14, DataGridViewTextBoxColumn15, DataGridViewTextBoxColumn16, DataGridViewTextBoxColumn17, DataGridViewTextBoxColumn18, DataGridViewTextBoxColumn19})
        DataGridView3.Location = New System.Drawing.Point(17, 57)
        DataGridView3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        DataGridView3.MultiSelect = False
        DataGridView3.Name = "DataGridView3"
        DataGridView3.ReadOnly = True
        DataGridView3.RowHeadersVisible = False
        DataGridView3.RowHeadersWidth = 51
        DataGridView3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridView3.Size = New System.Drawing.Size(505, 31)
        DataGridView3.TabIndex = 28
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewTextBoxColumn11.HeaderText = "Bar Size"
        DataGridViewTextBoxColumn11.MinimumWidth = 6
        DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        DataGridViewTextBoxColumn11.ReadOnly = True
        DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn11.Width = 90
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewTextBoxColumn12.HeaderText = "#4"
        DataGridViewTextBoxColumn12.MinimumWidth = 6
        DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        DataGridViewTextBoxColumn12.ReadOnly = True
        DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn12.Width = 36
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewTextBoxColumn13.HeaderText = "#5"
        DataGridViewTextBoxColumn13.MinimumWidth = 6
        DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        DataGridViewTextBoxColumn13.ReadOnly = True
        DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn13.Width = 36
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewTextBoxColumn14.HeaderText = "#6"
        DataGridViewTextBoxColumn14.MinimumWidth = 6
        DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        DataGridViewTextBoxColumn14.ReadOnly = True
        DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn14.Width = 36
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewTextBoxColumn15.HeaderText = "#7"
        DataGridViewTextBoxColumn15.MinimumWidth = 6
        DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        DataGridViewTextBoxColumn15.ReadOnly = True
        DataGridViewTextBoxColumn15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn15.Width = 36
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewTextBoxColumn16.HeaderText = "#8"
        DataGridViewTextBoxColumn16.MinimumWidth = 6
        DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        DataGridViewTextBoxColumn16.ReadOnly = True
        DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn16.Width = 36
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewTextBoxColumn17.HeaderText = "#9"
        DataGridViewTextBoxColumn17.MinimumWidth = 6
        DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        DataGridViewTextBoxColumn17.ReadOnly = True
        DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn17.Width = 36
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewTextBoxColumn18.HeaderText = "#10"
        DataGridViewTextBoxColumn18.MinimumWidth = 6
        DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        DataGridViewTextBoxColumn18.ReadOnly = True
        DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn18.Width = 36
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewTextBoxColumn19.HeaderText = "#11"
        DataGridViewTextBoxColumn19.MinimumWidth = 6
        DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        DataGridViewTextBoxColumn19.ReadOnly = True
        DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn19.Width = 36
        '
        'cfxRlBot
        '
        cfxRlBot.AutoSize = True
        cfxRlBot.ForeColor = System.Drawing.SystemColors.ControlText
        cfxRlBot.Location = New System.Drawing.Point(207, 26)
        cfxRlBot.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        cfxRlBot.Name = "cfxRlBot"
        cfxRlBot.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        cfxRlBot.Size = New System.Drawing.Size(87, 20)
        cfxRlBot.TabIndex = 25
        cfxRlBot.Text = "λrl * λcf = 1.5"
        cfxRlBot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GammaCfBot
        '
        GammaCfBot.AutoSize = True
        GammaCfBot.ForeColor = System.Drawing.SystemColors.ControlText
        GammaCfBot.Location = New System.Drawing.Point(83, 26)
        GammaCfBot.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        GammaCfBot.Name = "GammaCfBot"
        GammaCfBot.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        GammaCfBot.Size = New System.Drawing.Size(100, 20)
        GammaCfBot.TabIndex = 24
        GammaCfBot.Text = "λcf (Max.) = 1.5"
        GammaCfBot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GammaRlBot
        '
        GammaRlBot.AutoSize = True
        GammaRlBot.ForeColor = System.Drawing.SystemColors.ControlText
        GammaRlBot.Location = New System.Drawing.Point(13, 26)
        GammaRlBot.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        GammaRlBot.Name = "GammaRlBot"
        GammaRlBot.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        GammaRlBot.Size = New System.Drawing.Size(58, 20)
        GammaRlBot.TabIndex = 23
        GammaRlBot.Text = "λrl = 1.0"
        GammaRlBot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Label63.Location = New System.Drawing.Point(425, 26)
        Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label63.Name = "Label63"
        Label63.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label63.Size = New System.Drawing.Size(84, 20)
        Label63.TabIndex = 21
        Label63.Text = "λ = λer = 1.0"
        Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CalcTopBox
        '
        CalcTopBox.Controls.Add(LamdarcTop)
        CalcTopBox.Controls.Add(Label59)
        CalcTopBox.Controls.Add(DataGridView1)
        CalcTopBox.Controls.Add(cfxRlTop)
        CalcTopBox.Controls.Add(GammaCfTop)
        CalcTopBox.Controls.Add(GammaRlTop)
        CalcTopBox.Controls.Add(Gamma)
        CalcTopBox.Location = New System.Drawing.Point(399, 27)
        CalcTopBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        CalcTopBox.Name = "CalcTopBox"
        CalcTopBox.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        CalcTopBox.Size = New System.Drawing.Size(543, 160)
        CalcTopBox.TabIndex = 24
        CalcTopBox.TabStop = False
        CalcTopBox.Text = "Calculation Top Bar Development Factors"
        '
        'LamdarcTop
        '
        LamdarcTop.AllowUserToAddRows = False
        LamdarcTop.AllowUserToDeleteRows = False
        LamdarcTop.AllowUserToResizeColumns = False
        LamdarcTop.AllowUserToResizeRows = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        LamdarcTop.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        LamdarcTop.ColumnHeadersHeight = 29
        LamdarcTop.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        LamdarcTop.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn1, TB4, TB5, TB6, TB7, TB8, TB9, TB10, TB11})
        LamdarcTop.Location = New System.Drawing.Point(17, 82)
        LamdarcTop.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        LamdarcTop.MultiSelect = False
        LamdarcTop.Name = "LamdarcTop"
        LamdarcTop.ReadOnly = True
        LamdarcTop.RowHeadersVisible = False
        LamdarcTop.RowHeadersWidth = 51
        LamdarcTop.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        LamdarcTop.Size = New System.Drawing.Size(505, 31)
        LamdarcTop.TabIndex = 27
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.HeaderText = "λrc (Cover Only)"
        DataGridViewTextBoxColumn1.MinimumWidth = 6
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 90
        '
        'TB4
        '
        TB4.HeaderText = "#4"
        TB4.MinimumWidth = 6
        TB4.Name = "TB4"
        TB4.ReadOnly = True
        TB4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TB4.Width = 36
        '
        'TB5
        '
        TB5.HeaderText = "#5"
        TB5.MinimumWidth = 6
        TB5.Name = "TB5"
        TB5.ReadOnly = True
        TB5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TB5.Width = 36
        '
        'TB6
        '
        TB6.HeaderText = "#6"
        TB6.MinimumWidth = 6
        TB6.Name = "TB6"
        TB6.ReadOnly = True
        TB6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TB6.Width = 36
        '
        'TB7
        '
        TB7.HeaderText = "#7"
        TB7.MinimumWidth = 6
        TB7.Name = "TB7"
        TB7.ReadOnly = True
        TB7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TB7.Width = 36
        '
        'TB8
        '
        TB8.HeaderText = "#8"
        TB8.MinimumWidth = 6
        TB8.Name = "TB8"
        TB8.ReadOnly = True
        TB8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TB8.Width = 36
        '
        'TB9
        '
        TB9.HeaderText = "#9"
        TB9.MinimumWidth = 6
        TB9.Name = "TB9"
        TB9.ReadOnly = True
        TB9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TB9.Width = 36
        '
        'TB10
        '
        TB10.HeaderText = "#10"
        TB10.MinimumWidth = 6
        TB10.Name = "TB10"
        TB10.ReadOnly = True
        TB10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TB10.Width = 36
        '
        'TB11
        '
        TB11.HeaderText = "#11"
        TB11.MinimumWidth = 6
        TB11.Name = "TB11"
        TB11.ReadOnly = True
        TB11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        TB11.Width = 36
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Label59.Location = New System.Drawing.Point(20, 122)
        Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label59.Name = "Label59"
        Label59.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label59.Size = New System.Drawing.Size(276, 20)
        Label59.TabIndex = 26
        Label59.Text = "Ktr = 0  (See Help for All Factor Assumptions)"
        Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridView1
        '
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        DataGridView1.ColumnHeadersHeight = 29
        DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Column0, Bar4, Bar5, Bar6, Bar7, Bar8, Bar9, Bar10, Bar11})
        DataGridView1.Location = New System.Drawing.Point(17, 54)
        DataGridView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        DataGridView1.MultiSelect = False
        DataGridView1.Name = "DataGridView1"
        DataGridView1.ReadOnly = True
        DataGridView1.RowHeadersVisible = False
        DataGridView1.RowHeadersWidth = 51
        DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridView1.Size = New System.Drawing.Size(505, 31)
        DataGridView1.TabIndex = 1
        '
        'Column0
        '
        Column0.HeaderText = "Bar Size"
        Column0.MinimumWidth = 6
        Column0.Name = "Column0"
        Column0.ReadOnly = True
        Column0.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Column0.Width = 90
        '
        'Bar4
        '
        Bar4.HeaderText = "#4"
        Bar4.MinimumWidth = 6
        Bar4.Name = "Bar4"
        Bar4.ReadOnly = True
        Bar4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Bar4.Width = 36
        '
        'Bar5
        '
        Bar5.HeaderText = "#5"
        Bar5.MinimumWidth = 6
        Bar5.Name = "Bar5"
        Bar5.ReadOnly = True
        Bar5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Bar5.Width = 36
        '
        'Bar6
        '
        Bar6.HeaderText = "#6"
        Bar6.MinimumWidth = 6
        Bar6.Name = "Bar6"
        Bar6.ReadOnly = True
        Bar6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Bar6.Width = 36
        '
        'Bar7
        '
        Bar7.HeaderText = "#7"
        Bar7.MinimumWidth = 6
        Bar7.Name = "Bar7"
        Bar7.ReadOnly = True
        Bar7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Bar7.Width = 36
        '
        'Bar8
        '
        Bar8.HeaderText = "#8"
        Bar8.MinimumWidth = 6
        Bar8.Name = "Bar8"
        Bar8.ReadOnly = True
        Bar8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Bar8.Width = 36
        '
        'Bar9
        '
        Bar9.HeaderText = "#9"
        Bar9.MinimumWidth = 6
        Bar9.Name = "Bar9"
        Bar9.ReadOnly = True
        Bar9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Bar9.Width = 36
        '
        'Bar10
        '
        Bar10.HeaderText = "#10"
        Bar10.MinimumWidth = 6
        Bar10.Name = "Bar10"
        Bar10.ReadOnly = True
        Bar10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Bar10.Width = 36
        '
        'Bar11
        '
        Bar11.HeaderText = "#11"
        Bar11.MinimumWidth = 6
        Bar11.Name = "Bar11"
        Bar11.ReadOnly = True
        Bar11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Bar11.Width = 36
        '
        'cfxRlTop
        '
        cfxRlTop.AutoSize = True
        cfxRlTop.ForeColor = System.Drawing.SystemColors.ControlText
        cfxRlTop.Location = New System.Drawing.Point(207, 25)
        cfxRlTop.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        cfxRlTop.Name = "cfxRlTop"
        cfxRlTop.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        cfxRlTop.Size = New System.Drawing.Size(87, 20)
        cfxRlTop.TabIndex = 25
        cfxRlTop.Text = "λrl * λcf = 1.7"
        cfxRlTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GammaCfTop
        '
        GammaCfTop.AutoSize = True
        GammaCfTop.ForeColor = System.Drawing.SystemColors.ControlText
        GammaCfTop.Location = New System.Drawing.Point(83, 25)
        GammaCfTop.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        GammaCfTop.Name = "GammaCfTop"
        GammaCfTop.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        GammaCfTop.Size = New System.Drawing.Size(100, 20)
        GammaCfTop.TabIndex = 24
        GammaCfTop.Text = "λcf (Max.) = 1.5"
        GammaCfTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GammaRlTop
        '
        GammaRlTop.AutoSize = True
        GammaRlTop.ForeColor = System.Drawing.SystemColors.ControlText
        GammaRlTop.Location = New System.Drawing.Point(13, 25)
        GammaRlTop.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        GammaRlTop.Name = "GammaRlTop"
        GammaRlTop.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        GammaRlTop.Size = New System.Drawing.Size(58, 20)
        GammaRlTop.TabIndex = 23
        GammaRlTop.Text = "λrl = 1.3"
        GammaRlTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Gamma
        '
        Gamma.AutoSize = True
        Gamma.ForeColor = System.Drawing.SystemColors.ControlText
        Gamma.Location = New System.Drawing.Point(425, 25)
        Gamma.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Gamma.Name = "Gamma"
        Gamma.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Gamma.Size = New System.Drawing.Size(84, 20)
        Gamma.TabIndex = 21
        Gamma.Text = "λ = λer = 1.0"
        Gamma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox31
        '
        GroupBox31.Controls.Add(CalcLdSplice)
        GroupBox31.Controls.Add(UserLdSplice)
        GroupBox31.Location = New System.Drawing.Point(21, 27)
        GroupBox31.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox31.Name = "GroupBox31"
        GroupBox31.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox31.Size = New System.Drawing.Size(359, 85)
        GroupBox31.TabIndex = 23
        GroupBox31.TabStop = False
        GroupBox31.Text = "Ld and Splice Value Options"
        '
        'CalcLdSplice
        '
        CalcLdSplice.AutoSize = True
        CalcLdSplice.Checked = True
        CalcLdSplice.ForeColor = System.Drawing.SystemColors.ControlText
        CalcLdSplice.Location = New System.Drawing.Point(17, 25)
        CalcLdSplice.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        CalcLdSplice.Name = "CalcLdSplice"
        CalcLdSplice.Size = New System.Drawing.Size(316, 20)
        CalcLdSplice.TabIndex = 0
        CalcLdSplice.TabStop = True
        CalcLdSplice.Text = "Use Calculated Development and Splice Values"
        CalcLdSplice.UseVisualStyleBackColor = True
        '
        'UserLdSplice
        '
        UserLdSplice.AutoSize = True
        UserLdSplice.ForeColor = System.Drawing.SystemColors.ControlText
        UserLdSplice.Location = New System.Drawing.Point(17, 53)
        UserLdSplice.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        UserLdSplice.Name = "UserLdSplice"
        UserLdSplice.Size = New System.Drawing.Size(308, 20)
        UserLdSplice.TabIndex = 1
        UserLdSplice.Text = "Override Calculations with User Defined Values"
        UserLdSplice.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        GroupBox30.Controls.Add(CutBarLdfromExt)
        GroupBox30.Controls.Add(CutBarLdfromEnd)
        GroupBox30.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox30.Location = New System.Drawing.Point(21, 126)
        GroupBox30.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox30.Name = "GroupBox30"
        GroupBox30.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox30.Size = New System.Drawing.Size(359, 85)
        GroupBox30.TabIndex = 22
        GroupBox30.TabStop = False
        GroupBox30.Text = "Cut Bar Development Options"
        '
        'CutBarLdfromExt
        '
        CutBarLdfromExt.AutoSize = True
        CutBarLdfromExt.ForeColor = System.Drawing.SystemColors.ControlText
        CutBarLdfromExt.Location = New System.Drawing.Point(20, 53)
        CutBarLdfromExt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        CutBarLdfromExt.Name = "CutBarLdfromExt"
        CutBarLdfromExt.Size = New System.Drawing.Size(243, 20)
        CutBarLdfromExt.TabIndex = 1
        CutBarLdfromExt.Text = "Measure Ld from Extension Location"
        CutBarLdfromExt.UseVisualStyleBackColor = True
        '
        'CutBarLdfromEnd
        '
        CutBarLdfromEnd.AutoSize = True
        CutBarLdfromEnd.Checked = True
        CutBarLdfromEnd.ForeColor = System.Drawing.SystemColors.ControlText
        CutBarLdfromEnd.Location = New System.Drawing.Point(20, 25)
        CutBarLdfromEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        CutBarLdfromEnd.Name = "CutBarLdfromEnd"
        CutBarLdfromEnd.Size = New System.Drawing.Size(215, 20)
        CutBarLdfromEnd.TabIndex = 0
        CutBarLdfromEnd.TabStop = True
        CutBarLdfromEnd.Text = "Measure Ld from End of Cut Bar"
        CutBarLdfromEnd.UseVisualStyleBackColor = True
        '
        'BottomBarSpliceBox
        '
        BottomBarSpliceBox.Controls.Add(BotSpliceClassB)
        BottomBarSpliceBox.Controls.Add(BotSpliceClassA)
        BottomBarSpliceBox.ForeColor = System.Drawing.SystemColors.ControlText
        BottomBarSpliceBox.Location = New System.Drawing.Point(21, 302)
        BottomBarSpliceBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        BottomBarSpliceBox.Name = "BottomBarSpliceBox"
        BottomBarSpliceBox.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        BottomBarSpliceBox.Size = New System.Drawing.Size(359, 64)
        BottomBarSpliceBox.TabIndex = 20
        BottomBarSpliceBox.TabStop = False
        BottomBarSpliceBox.Text = "Bottom Reinforcing Bar Splice"
        '
        'BotSpliceClassB
        '
        BotSpliceClassB.AutoSize = True
        BotSpliceClassB.Checked = True
        BotSpliceClassB.ForeColor = System.Drawing.SystemColors.ControlText
        BotSpliceClassB.Location = New System.Drawing.Point(187, 26)
        BotSpliceClassB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        BotSpliceClassB.Name = "BotSpliceClassB"
        BotSpliceClassB.Size = New System.Drawing.Size(143, 20)
        BotSpliceClassB.TabIndex = 1
        BotSpliceClassB.TabStop = True
        BotSpliceClassB.Text = "Use Class B Splice"
        BotSpliceClassB.UseVisualStyleBackColor = True
        '
        'BotSpliceClassA
        '
        BotSpliceClassA.AutoSize = True
        BotSpliceClassA.ForeColor = System.Drawing.SystemColors.ControlText
        BotSpliceClassA.Location = New System.Drawing.Point(17, 26)
        BotSpliceClassA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        BotSpliceClassA.Name = "BotSpliceClassA"
        BotSpliceClassA.Size = New System.Drawing.Size(143, 20)
        BotSpliceClassA.TabIndex = 0
        BotSpliceClassA.Text = "Use Class A Splice"
        BotSpliceClassA.UseVisualStyleBackColor = True
        '
        'TopBarSpliceBox
        '
        TopBarSpliceBox.Controls.Add(TopClassTypeB)
        TopBarSpliceBox.Controls.Add(TopSpliceClassA)
        TopBarSpliceBox.ForeColor = System.Drawing.SystemColors.ControlText
        TopBarSpliceBox.Location = New System.Drawing.Point(21, 224)
        TopBarSpliceBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TopBarSpliceBox.Name = "TopBarSpliceBox"
        TopBarSpliceBox.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TopBarSpliceBox.Size = New System.Drawing.Size(359, 64)
        TopBarSpliceBox.TabIndex = 19
        TopBarSpliceBox.TabStop = False
        TopBarSpliceBox.Text = "Top Reinforcing Bar Splice"
        '
        'TopClassTypeB
        '
        TopClassTypeB.AutoSize = True
        TopClassTypeB.Checked = True
        TopClassTypeB.ForeColor = System.Drawing.SystemColors.ControlText
        TopClassTypeB.Location = New System.Drawing.Point(187, 26)
        TopClassTypeB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TopClassTypeB.Name = "TopClassTypeB"
        TopClassTypeB.Size = New System.Drawing.Size(143, 20)
        TopClassTypeB.TabIndex = 1
        TopClassTypeB.TabStop = True
        TopClassTypeB.Text = "Use Class B Splice"
        TopClassTypeB.UseVisualStyleBackColor = True
        '
        'TopSpliceClassA
        '
        TopSpliceClassA.AutoSize = True
        TopSpliceClassA.ForeColor = System.Drawing.SystemColors.ControlText
        TopSpliceClassA.Location = New System.Drawing.Point(17, 26)
        TopSpliceClassA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TopSpliceClassA.Name = "TopSpliceClassA"
        TopSpliceClassA.Size = New System.Drawing.Size(143, 20)
        TopSpliceClassA.TabIndex = 0
        TopSpliceClassA.Text = "Use Class A Splice"
        TopSpliceClassA.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        TabPage5.BackColor = System.Drawing.Color.Transparent
        TabPage5.Controls.Add(Panel8)
        TabPage5.ForeColor = System.Drawing.SystemColors.ControlText
        TabPage5.Location = New System.Drawing.Point(4, 50)
        TabPage5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TabPage5.Name = "TabPage5"
        TabPage5.RightToLeft = System.Windows.Forms.RightToLeft.No
        TabPage5.Size = New System.Drawing.Size(1523, 726)
        TabPage5.TabIndex = 2
        TabPage5.Text = "Loading Specifications"
        TabPage5.UseVisualStyleBackColor = True
        TabPage5.Visible = False
        '
        'Panel8
        '
        Panel8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Panel8.Controls.Add(Button5)
        Panel8.Controls.Add(GroupBox21)
        Panel8.Controls.Add(GroupBox22)
        Panel8.Controls.Add(GroupBox19)
        Panel8.Controls.Add(GroupBox6)
        Panel8.Controls.Add(GroupBox12)
        Panel8.Controls.Add(GroupBox7)
        Panel8.Controls.Add(GroupBox13)
        Panel8.Controls.Add(GroupBox14)
        Panel8.Location = New System.Drawing.Point(76, 6)
        Panel8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Panel8.Name = "Panel8"
        Panel8.Size = New System.Drawing.Size(1179, 748)
        Panel8.TabIndex = 24
        '
        'Button5
        '
        Button5.ForeColor = System.Drawing.Color.Navy
        Button5.Location = New System.Drawing.Point(480, 692)
        Button5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Button5.Name = "Button5"
        Button5.Size = New System.Drawing.Size(180, 28)
        Button5.TabIndex = 29
        Button5.Text = "Set Default Values"
        Button5.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        GroupBox21.Controls.Add(Label18)
        GroupBox21.Controls.Add(Label20)
        GroupBox21.Controls.Add(Label19)
        GroupBox21.Controls.Add(TextBox45)
        GroupBox21.Controls.Add(TextBox43)
        GroupBox21.Controls.Add(RadioButton9)
        GroupBox21.Controls.Add(RadioButton10)
        GroupBox21.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox21.Location = New System.Drawing.Point(20, 455)
        GroupBox21.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox21.Name = "GroupBox21"
        GroupBox21.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox21.Size = New System.Drawing.Size(352, 208)
        GroupBox21.TabIndex = 28
        GroupBox21.TabStop = False
        GroupBox21.Text = "Exterior Strip Distribution"
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Label18.Location = New System.Drawing.Point(5, 98)
        Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label18.Name = "Label18"
        Label18.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label18.Size = New System.Drawing.Size(300, 20)
        Label18.TabIndex = 25
        Label18.Text = "_________________________________________"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Label20.Location = New System.Drawing.Point(13, 128)
        Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label20.Name = "Label20"
        Label20.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label20.Size = New System.Drawing.Size(291, 20)
        Label20.TabIndex = 24
        Label20.Text = "    Additional Dead Load (DC) on Edge Beam    "
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Label19.Location = New System.Drawing.Point(15, 164)
        Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label19.Name = "Label19"
        Label19.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label19.Size = New System.Drawing.Size(182, 20)
        Label19.TabIndex = 19
        Label19.Text = "Line Load on Unit Width (Plf):"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox45
        '
        TextBox45.Location = New System.Drawing.Point(223, 162)
        TextBox45.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TextBox45.Name = "TextBox45"
        TextBox45.Size = New System.Drawing.Size(107, 22)
        TextBox45.TabIndex = 17
        TextBox45.WordWrap = False
        '
        'TextBox43
        '
        TextBox43.Enabled = False
        TextBox43.Location = New System.Drawing.Point(223, 69)
        TextBox43.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TextBox43.Name = "TextBox43"
        TextBox43.Size = New System.Drawing.Size(107, 22)
        TextBox43.TabIndex = 17
        TextBox43.WordWrap = False
        '
        'RadioButton9
        '
        RadioButton9.AutoSize = True
        RadioButton9.ForeColor = System.Drawing.SystemColors.ControlText
        RadioButton9.Location = New System.Drawing.Point(29, 70)
        RadioButton9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        RadioButton9.Name = "RadioButton9"
        RadioButton9.Size = New System.Drawing.Size(172, 20)
        RadioButton9.TabIndex = 1
        RadioButton9.Text = "User Defined Width (Ft.):"
        RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        RadioButton10.AutoSize = True
        RadioButton10.Checked = True
        RadioButton10.ForeColor = System.Drawing.SystemColors.ControlText
        RadioButton10.Location = New System.Drawing.Point(29, 32)
        RadioButton10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        RadioButton10.Name = "RadioButton10"
        RadioButton10.Size = New System.Drawing.Size(235, 20)
        RadioButton10.TabIndex = 0
        RadioButton10.TabStop = True
        RadioButton10.Text = "Use Calculated Exterior Strip Width"
        RadioButton10.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        GroupBox22.Controls.Add(TextBox44)
        GroupBox22.Controls.Add(RadioButton7)
        GroupBox22.Controls.Add(RadioButton8)
        GroupBox22.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox22.Location = New System.Drawing.Point(20, 331)
        GroupBox22.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox22.Name = "GroupBox22"
        GroupBox22.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox22.Size = New System.Drawing.Size(352, 117)
        GroupBox22.TabIndex = 27
        GroupBox22.TabStop = False
        GroupBox22.Text = "Interior Strip Distribution"
        '
        'TextBox44
        '
        TextBox44.Enabled = False
        TextBox44.Location = New System.Drawing.Point(223, 70)
        TextBox44.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TextBox44.Name = "TextBox44"
        TextBox44.Size = New System.Drawing.Size(107, 22)
        TextBox44.TabIndex = 17
        TextBox44.WordWrap = False
        '
        'RadioButton7
        '
        RadioButton7.AutoSize = True
        RadioButton7.ForeColor = System.Drawing.SystemColors.ControlText
        RadioButton7.Location = New System.Drawing.Point(29, 71)
        RadioButton7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        RadioButton7.Name = "RadioButton7"
        RadioButton7.Size = New System.Drawing.Size(172, 20)
        RadioButton7.TabIndex = 1
        RadioButton7.Text = "User Defined Width (Ft.):"
        RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        RadioButton8.AutoSize = True
        RadioButton8.Checked = True
        RadioButton8.ForeColor = System.Drawing.SystemColors.ControlText
        RadioButton8.Location = New System.Drawing.Point(29, 32)
        RadioButton8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        RadioButton8.Name = "RadioButton8"
        RadioButton8.Size = New System.Drawing.Size(230, 20)
        RadioButton8.TabIndex = 0
        RadioButton8.TabStop = True
        RadioButton8.Text = "Use Calculated Interior Strip Width"
        RadioButton8.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        GroupBox19.Controls.Add(HL93Lane)
        GroupBox19.Controls.Add(Suppress_HL)
        GroupBox19.Controls.Add(PrintShear)
        GroupBox19.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox19.Location = New System.Drawing.Point(599, 20)
        GroupBox19.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox19.Name = "GroupBox19"
        GroupBox19.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox19.Size = New System.Drawing.Size(555, 160)
        GroupBox19.TabIndex = 25
        GroupBox19.TabStop = False
        GroupBox19.Text = "General Loading Options"
        '
        'HL93Lane
        '
        HL93Lane.AutoSize = True
        HL93Lane.Checked = My.MySettings.Default.PrintLane
        HL93Lane.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PrintLane", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        HL93Lane.ForeColor = System.Drawing.SystemColors.ControlText
        HL93Lane.Location = New System.Drawing.Point(44, 75)
        HL93Lane.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        HL93Lane.Name = "HL93Lane"
        HL93Lane.Size = New System.Drawing.Size(462, 20)
        HL93Lane.TabIndex = 23
        HL93Lane.Text = "Print HL-93 Lane Load Only Table (Even if Detailed HL-93 is Suppressed)"
        HL93Lane.UseVisualStyleBackColor = True
        '
        'Suppress_HL
        '
        Suppress_HL.AutoSize = True
        Suppress_HL.Checked = My.MySettings.Default.Suppress_HL
        Suppress_HL.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Suppress_HL", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Suppress_HL.ForeColor = System.Drawing.SystemColors.ControlText
        Suppress_HL.Location = New System.Drawing.Point(44, 116)
        Suppress_HL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Suppress_HL.Name = "Suppress_HL"
        Suppress_HL.Size = New System.Drawing.Size(324, 20)
        Suppress_HL.TabIndex = 16
        Suppress_HL.Text = "Suppress Detailed HL-93 Printout (Summary Only)"
        Suppress_HL.UseVisualStyleBackColor = True
        '
        'PrintShear
        '
        PrintShear.AutoSize = True
        PrintShear.Checked = My.MySettings.Default.PrintShear
        PrintShear.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PrintShear", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        PrintShear.ForeColor = System.Drawing.SystemColors.ControlText
        PrintShear.Location = New System.Drawing.Point(44, 36)
        PrintShear.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        PrintShear.Name = "PrintShear"
        PrintShear.Size = New System.Drawing.Size(193, 20)
        PrintShear.TabIndex = 22
        PrintShear.Text = "Print Shear Summary Table"
        PrintShear.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(ISLoadFactor)
        GroupBox6.Controls.Add(ISSLPattern)
        GroupBox6.Controls.Add(ISSLFull)
        GroupBox6.Controls.Add(Label15)
        GroupBox6.Controls.Add(Label14)
        GroupBox6.Controls.Add(TextBox39)
        GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox6.Location = New System.Drawing.Point(20, 199)
        GroupBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox6.Size = New System.Drawing.Size(555, 111)
        GroupBox6.TabIndex = 24
        GroupBox6.TabStop = False
        GroupBox6.Text = "Interior Strip (Special Distributed Loading)"
        '
        'ISLoadFactor
        '
        ISLoadFactor.FormattingEnabled = True
        ISLoadFactor.Items.AddRange(New Object() {"1.75", "1.70", "1.65", "1.60", "1.55", "1.50", "1.45", "1.40", "1.35", "1.30", "1.25", "1.20", "1.15", "1.10", "1.05", "1.00"})
        ISLoadFactor.Location = New System.Drawing.Point(433, 32)
        ISLoadFactor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        ISLoadFactor.Name = "ISLoadFactor"
        ISLoadFactor.Size = New System.Drawing.Size(97, 24)
        ISLoadFactor.TabIndex = 24
        '
        'ISSLPattern
        '
        ISSLPattern.AutoSize = True
        ISSLPattern.Location = New System.Drawing.Point(263, 70)
        ISSLPattern.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        ISSLPattern.Name = "ISSLPattern"
        ISSLPattern.Size = New System.Drawing.Size(259, 20)
        ISSLPattern.TabIndex = 21
        ISSLPattern.Text = "Apply Pattern Loading For Max. Values"
        ISSLPattern.UseVisualStyleBackColor = True
        '
        'ISSLFull
        '
        ISSLFull.AutoSize = True
        ISSLFull.Checked = True
        ISSLFull.Location = New System.Drawing.Point(13, 70)
        ISSLFull.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        ISSLFull.Name = "ISSLFull"
        ISSLFull.Size = New System.Drawing.Size(195, 20)
        ISSLFull.TabIndex = 20
        ISSLFull.TabStop = True
        ISSLFull.Text = "Apply Full Load to All Spans"
        ISSLFull.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Label15.Location = New System.Drawing.Point(335, 33)
        Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label15.Name = "Label15"
        Label15.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label15.Size = New System.Drawing.Size(88, 20)
        Label15.TabIndex = 18
        Label15.Text = "Load Factor:"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Label14.Location = New System.Drawing.Point(8, 34)
        Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label14.Name = "Label14"
        Label14.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label14.Size = New System.Drawing.Size(182, 20)
        Label14.TabIndex = 16
        Label14.Text = "Line Load on Unit Width (Plf):"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox39
        '
        TextBox39.Location = New System.Drawing.Point(212, 32)
        TextBox39.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TextBox39.Name = "TextBox39"
        TextBox39.Size = New System.Drawing.Size(105, 22)
        TextBox39.TabIndex = 17
        TextBox39.WordWrap = False
        '
        'GroupBox12
        '
        GroupBox12.Controls.Add(ESLoadFactor)
        GroupBox12.Controls.Add(ESSLPattern)
        GroupBox12.Controls.Add(ESSLFull)
        GroupBox12.Controls.Add(Label16)
        GroupBox12.Controls.Add(Label17)
        GroupBox12.Controls.Add(TextBox42)
        GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox12.Location = New System.Drawing.Point(599, 199)
        GroupBox12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox12.Name = "GroupBox12"
        GroupBox12.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox12.Size = New System.Drawing.Size(555, 111)
        GroupBox12.TabIndex = 18
        GroupBox12.TabStop = False
        GroupBox12.Text = "Exterior Strip (Special Distributed Loading)"
        '
        'ESLoadFactor
        '
        ESLoadFactor.FormattingEnabled = True
        ESLoadFactor.Items.AddRange(New Object() {"1.75", "1.70", "1.65", "1.60", "1.55", "1.50", "1.45", "1.40", "1.35", "1.30", "1.25", "1.20", "1.15", "1.10", "1.05", "1.00"})
        ESLoadFactor.Location = New System.Drawing.Point(432, 32)
        ESLoadFactor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        ESLoadFactor.Name = "ESLoadFactor"
        ESLoadFactor.Size = New System.Drawing.Size(97, 24)
        ESLoadFactor.TabIndex = 28
        '
        'ESSLPattern
        '
        ESSLPattern.AutoSize = True
        ESSLPattern.Location = New System.Drawing.Point(265, 71)
        ESSLPattern.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        ESSLPattern.Name = "ESSLPattern"
        ESSLPattern.Size = New System.Drawing.Size(259, 20)
        ESSLPattern.TabIndex = 27
        ESSLPattern.Text = "Apply Pattern Loading For Max. Values"
        ESSLPattern.UseVisualStyleBackColor = True
        '
        'ESSLFull
        '
        ESSLFull.AutoSize = True
        ESSLFull.Checked = True
        ESSLFull.Location = New System.Drawing.Point(12, 71)
        ESSLFull.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        ESSLFull.Name = "ESSLFull"
        ESSLFull.Size = New System.Drawing.Size(195, 20)
        ESSLFull.TabIndex = 26
        ESSLFull.TabStop = True
        ESSLFull.Text = "Apply Full Load to All Spans"
        ESSLFull.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Label16.Location = New System.Drawing.Point(333, 34)
        Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label16.Name = "Label16"
        Label16.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label16.Size = New System.Drawing.Size(88, 20)
        Label16.TabIndex = 24
        Label16.Text = "Load Factor:"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Label17.Location = New System.Drawing.Point(7, 34)
        Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label17.Name = "Label17"
        Label17.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Label17.Size = New System.Drawing.Size(182, 20)
        Label17.TabIndex = 22
        Label17.Text = "Line Load on Unit Width (Plf):"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox42
        '
        TextBox42.Location = New System.Drawing.Point(211, 33)
        TextBox42.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        TextBox42.Name = "TextBox42"
        TextBox42.Size = New System.Drawing.Size(105, 22)
        TextBox42.TabIndex = 23
        TextBox42.WordWrap = False
        '
        'GroupBox7
        '
        GroupBox7.Controls.Add(EditDB)
        GroupBox7.Controls.Add(DeleteDB)
        GroupBox7.Controls.Add(AddtoProject)
        GroupBox7.Controls.Add(DBList)
        GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox7.Location = New System.Drawing.Point(877, 331)
        GroupBox7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox7.Size = New System.Drawing.Size(276, 332)
        GroupBox7.TabIndex = 23
        GroupBox7.TabStop = False
        GroupBox7.Text = "Stored Special Vehicle Database"
        '
        'EditDB
        '
        EditDB.ForeColor = System.Drawing.SystemColors.ControlText
        EditDB.Location = New System.Drawing.Point(25, 236)
        EditDB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        EditDB.Name = "EditDB"
        EditDB.Size = New System.Drawing.Size(224, 31)
        EditDB.TabIndex = 21
        EditDB.Text = "Edit Database SV"
        EditDB.UseVisualStyleBackColor = True
        '
        'DeleteDB
        '
        DeleteDB.ForeColor = System.Drawing.SystemColors.ControlText
        DeleteDB.Location = New System.Drawing.Point(25, 281)
        DeleteDB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        DeleteDB.Name = "DeleteDB"
        DeleteDB.Size = New System.Drawing.Size(224, 31)
        DeleteDB.TabIndex = 20
        DeleteDB.Text = "Delete SV from Database"
        DeleteDB.UseVisualStyleBackColor = True
        '
        'AddtoProject
        '
        AddtoProject.ForeColor = System.Drawing.SystemColors.ControlText
        AddtoProject.Location = New System.Drawing.Point(25, 191)
        AddtoProject.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        AddtoProject.Name = "AddtoProject"
        AddtoProject.Size = New System.Drawing.Size(224, 31)
        AddtoProject.TabIndex = 19
        AddtoProject.Text = "<< Add to Project"
        AddtoProject.UseVisualStyleBackColor = True
        '
        'DBList
        '
        DBList.FormattingEnabled = True
        DBList.ItemHeight = 16
        DBList.Location = New System.Drawing.Point(25, 39)
        DBList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        DBList.Name = "DBList"
        DBList.ScrollAlwaysVisible = True
        DBList.Size = New System.Drawing.Size(223, 132)
        DBList.TabIndex = 0
        '
        'GroupBox13
        '
        GroupBox13.Controls.Add(SVList)
        GroupBox13.Controls.Add(AddtoDB)
        GroupBox13.Controls.Add(Suppress_SV)
        GroupBox13.Controls.Add(EditSV)
        GroupBox13.Controls.Add(DeleteSV)
        GroupBox13.Controls.Add(AddSV)
        GroupBox13.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox13.Location = New System.Drawing.Point(396, 331)
        GroupBox13.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox13.Name = "GroupBox13"
        GroupBox13.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        GroupBox13.Size = New System.Drawing.Size(456, 332)
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.SVAxles = New System.Windows.Forms.NumericUpDown()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.SVDes = New System.Windows.Forms.TextBox()
        Me.SVd2 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.SVP1 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.SVP2 = New System.Windows.Forms.TextBox()
        Me.SVd3 = New System.Windows.Forms.TextBox()
        Me.SVd4 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.SVP3 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.SVP4 = New System.Windows.Forms.TextBox()
        Me.SVd5 = New System.Windows.Forms.TextBox()
        Me.Svd6 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.SVP5 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.SVP6 = New System.Windows.Forms.TextBox()
        Me.SVd7 = New System.Windows.Forms.TextBox()
        Me.Svd8 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.SVP7 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.SVP8 = New System.Windows.Forms.TextBox()
        Me.SVd9 = New System.Windows.Forms.TextBox()
        Me.SVd10 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.SVP9 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.SVP10 = New System.Windows.Forms.TextBox()
        Me.SVd11 = New System.Windows.Forms.TextBox()
        Me.SVd12 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.SVP11 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.SVP12 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SVLaneLoad = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SVLoadFactor = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.SVAxles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(506, 29)
        Me.Label53.Name = "Label53"
        Me.Label53.Padding = New System.Windows.Forms.Padding(2)
        Me.Label53.Size = New System.Drawing.Size(115, 17)
        Me.Label53.TabIndex = 53
        Me.Label53.Text = "Dist. from Axle #1 (Ft.)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(399, 29)
        Me.Label52.Name = "Label52"
        Me.Label52.Padding = New System.Windows.Forms.Padding(2)
        Me.Label52.Size = New System.Drawing.Size(87, 17)
        Me.Label52.TabIndex = 52
        Me.Label52.Text = "Axle Load (Kips)"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(85, 318)
        Me.Label51.Name = "Label51"
        Me.Label51.Padding = New System.Windows.Forms.Padding(2)
        Me.Label51.Size = New System.Drawing.Size(61, 17)
        Me.Label51.TabIndex = 51
        Me.Label51.Text = "# of Axles:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVAxles
        '
        Me.SVAxles.Location = New System.Drawing.Point(151, 318)
        Me.SVAxles.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.SVAxles.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SVAxles.Name = "SVAxles"
        Me.SVAxles.Size = New System.Drawing.Size(57, 20)
        Me.SVAxles.TabIndex = 27
        Me.SVAxles.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(48, 102)
        Me.Label50.Name = "Label50"
        Me.Label50.Padding = New System.Windows.Forms.Padding(2)
        Me.Label50.Size = New System.Drawing.Size(105, 17)
        Me.Label50.TabIndex = 48
        Me.Label50.Text = "Vehicle Description:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVDes
        '
        Me.SVDes.Location = New System.Drawing.Point(159, 102)
        Me.SVDes.MaxLength = 18
        Me.SVDes.Name = "SVDes"
        Me.SVDes.Size = New System.Drawing.Size(124, 20)
        Me.SVDes.TabIndex = 1
        Me.SVDes.WordWrap = False
        '
        'SVd2
        '
        Me.SVd2.Enabled = False
        Me.SVd2.Location = New System.Drawing.Point(523, 76)
        Me.SVd2.Name = "SVd2"
        Me.SVd2.Size = New System.Drawing.Size(80, 20)
        Me.SVd2.TabIndex = 4
        Me.SVd2.WordWrap = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(334, 50)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(2)
        Me.Label46.Size = New System.Drawing.Size(50, 17)
        Me.Label46.TabIndex = 43
        Me.Label46.Text = "Axle #1:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP1
        '
        Me.SVP1.Location = New System.Drawing.Point(402, 50)
        Me.SVP1.Name = "SVP1"
        Me.SVP1.Size = New System.Drawing.Size(80, 20)
        Me.SVP1.TabIndex = 2
        Me.SVP1.WordWrap = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(334, 76)
        Me.Label47.Name = "Label47"
        Me.Label47.Padding = New System.Windows.Forms.Padding(2)
        Me.Label47.Size = New System.Drawing.Size(50, 17)
        Me.Label47.TabIndex = 42
        Me.Label47.Text = "Axle #2:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP2
        '
        Me.SVP2.Enabled = False
        Me.SVP2.Location = New System.Drawing.Point(402, 76)
        Me.SVP2.Name = "SVP2"
        Me.SVP2.Size = New System.Drawing.Size(80, 20)
        Me.SVP2.TabIndex = 3
        Me.SVP2.WordWrap = False
        '
        'SVd3
        '
        Me.SVd3.Enabled = False
        Me.SVd3.Location = New System.Drawing.Point(523, 102)
        Me.SVd3.Name = "SVd3"
        Me.SVd3.Size = New System.Drawing.Size(80, 20)
        Me.SVd3.TabIndex = 6
        Me.SVd3.WordWrap = False
        '
        'SVd4
        '
        Me.SVd4.Enabled = False
        Me.SVd4.Location = New System.Drawing.Point(523, 128)
        Me.SVd4.Name = "SVd4"
        Me.SVd4.Size = New System.Drawing.Size(80, 20)
        Me.SVd4.TabIndex = 8
        Me.SVd4.WordWrap = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(334, 102)
        Me.Label48.Name = "Label48"
        Me.Label48.Padding = New System.Windows.Forms.Padding(2)
        Me.Label48.Size = New System.Drawing.Size(50, 17)
        Me.Label48.TabIndex = 37
        Me.Label48.Text = "Axle #3:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP3
        '
        Me.SVP3.Enabled = False
        Me.SVP3.Location = New System.Drawing.Point(402, 102)
        Me.SVP3.Name = "SVP3"
        Me.SVP3.Size = New System.Drawing.Size(80, 20)
        Me.SVP3.TabIndex = 5
        Me.SVP3.WordWrap = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(334, 128)
        Me.Label49.Name = "Label49"
        Me.Label49.Padding = New System.Windows.Forms.Padding(2)
        Me.Label49.Size = New System.Drawing.Size(50, 17)
        Me.Label49.TabIndex = 36
        Me.Label49.Text = "Axle #4:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP4
        '
        Me.SVP4.Enabled = False
        Me.SVP4.Location = New System.Drawing.Point(402, 128)
        Me.SVP4.Name = "SVP4"
        Me.SVP4.Size = New System.Drawing.Size(80, 20)
        Me.SVP4.TabIndex = 7
        Me.SVP4.WordWrap = False
        '
        'SVd5
        '
        Me.SVd5.Enabled = False
        Me.SVd5.Location = New System.Drawing.Point(523, 154)
        Me.SVd5.Name = "SVd5"
        Me.SVd5.Size = New System.Drawing.Size(80, 20)
        Me.SVd5.TabIndex = 10
        Me.SVd5.WordWrap = False
        '
        'Svd6
        '
        Me.Svd6.Enabled = False
        Me.Svd6.Location = New System.Drawing.Point(523, 180)
        Me.Svd6.Name = "Svd6"
        Me.Svd6.Size = New System.Drawing.Size(80, 20)
        Me.Svd6.TabIndex = 12
        Me.Svd6.WordWrap = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(334, 154)
        Me.Label42.Name = "Label42"
        Me.Label42.Padding = New System.Windows.Forms.Padding(2)
        Me.Label42.Size = New System.Drawing.Size(50, 17)
        Me.Label42.TabIndex = 31
        Me.Label42.Text = "Axle #5:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP5
        '
        Me.SVP5.Enabled = False
        Me.SVP5.Location = New System.Drawing.Point(402, 154)
        Me.SVP5.Name = "SVP5"
        Me.SVP5.Size = New System.Drawing.Size(80, 20)
        Me.SVP5.TabIndex = 9
        Me.SVP5.WordWrap = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(334, 180)
        Me.Label43.Name = "Label43"
        Me.Label43.Padding = New System.Windows.Forms.Padding(2)
        Me.Label43.Size = New System.Drawing.Size(50, 17)
        Me.Label43.TabIndex = 30
        Me.Label43.Text = "Axle #6:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP6
        '
        Me.SVP6.Enabled = False
        Me.SVP6.Location = New System.Drawing.Point(402, 180)
        Me.SVP6.Name = "SVP6"
        Me.SVP6.Size = New System.Drawing.Size(80, 20)
        Me.SVP6.TabIndex = 11
        Me.SVP6.WordWrap = False
        '
        'SVd7
        '
        Me.SVd7.Enabled = False
        Me.SVd7.Location = New System.Drawing.Point(523, 206)
        Me.SVd7.Name = "SVd7"
        Me.SVd7.Size = New System.Drawing.Size(80, 20)
        Me.SVd7.TabIndex = 14
        Me.SVd7.WordWrap = False
        '
        'Svd8
        '
        Me.Svd8.Enabled = False
        Me.Svd8.Location = New System.Drawing.Point(523, 232)
        Me.Svd8.Name = "Svd8"
        Me.Svd8.Size = New System.Drawing.Size(80, 20)
        Me.Svd8.TabIndex = 16
        Me.Svd8.WordWrap = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(334, 206)
        Me.Label44.Name = "Label44"
        Me.Label44.Padding = New System.Windows.Forms.Padding(2)
        Me.Label44.Size = New System.Drawing.Size(50, 17)
        Me.Label44.TabIndex = 25
        Me.Label44.Text = "Axle #7:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP7
        '
        Me.SVP7.Enabled = False
        Me.SVP7.Location = New System.Drawing.Point(402, 206)
        Me.SVP7.Name = "SVP7"
        Me.SVP7.Size = New System.Drawing.Size(80, 20)
        Me.SVP7.TabIndex = 13
        Me.SVP7.WordWrap = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(334, 232)
        Me.Label45.Name = "Label45"
        Me.Label45.Padding = New System.Windows.Forms.Padding(2)
        Me.Label45.Size = New System.Drawing.Size(50, 17)
        Me.Label45.TabIndex = 24
        Me.Label45.Text = "Axle #8:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP8
        '
        Me.SVP8.Enabled = False
        Me.SVP8.Location = New System.Drawing.Point(402, 232)
        Me.SVP8.Name = "SVP8"
        Me.SVP8.Size = New System.Drawing.Size(80, 20)
        Me.SVP8.TabIndex = 15
        Me.SVP8.WordWrap = False
        '
        'SVd9
        '
        Me.SVd9.Enabled = False
        Me.SVd9.Location = New System.Drawing.Point(523, 258)
        Me.SVd9.Name = "SVd9"
        Me.SVd9.Size = New System.Drawing.Size(80, 20)
        Me.SVd9.TabIndex = 17
        Me.SVd9.WordWrap = False
        '
        'SVd10
        '
        Me.SVd10.Enabled = False
        Me.SVd10.Location = New System.Drawing.Point(523, 284)
        Me.SVd10.Name = "SVd10"
        Me.SVd10.Size = New System.Drawing.Size(80, 20)
        Me.SVd10.TabIndex = 19
        Me.SVd10.WordWrap = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(334, 258)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(2)
        Me.Label40.Size = New System.Drawing.Size(50, 17)
        Me.Label40.TabIndex = 19
        Me.Label40.Text = "Axle #9:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP9
        '
        Me.SVP9.Enabled = False
        Me.SVP9.Location = New System.Drawing.Point(402, 258)
        Me.SVP9.Name = "SVP9"
        Me.SVP9.Size = New System.Drawing.Size(80, 20)
        Me.SVP9.TabIndex = 17
        Me.SVP9.WordWrap = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(328, 284)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(2)
        Me.Label41.Size = New System.Drawing.Size(56, 17)
        Me.Label41.TabIndex = 18
        Me.Label41.Text = "Axle #10:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP10
        '
        Me.SVP10.Enabled = False
        Me.SVP10.Location = New System.Drawing.Point(402, 284)
        Me.SVP10.Name = "SVP10"
        Me.SVP10.Size = New System.Drawing.Size(80, 20)
        Me.SVP10.TabIndex = 18
        Me.SVP10.WordWrap = False
        '
        'SVd11
        '
        Me.SVd11.Enabled = False
        Me.SVd11.Location = New System.Drawing.Point(523, 310)
        Me.SVd11.Name = "SVd11"
        Me.SVd11.Size = New System.Drawing.Size(80, 20)
        Me.SVd11.TabIndex = 21
        Me.SVd11.WordWrap = False
        '
        'SVd12
        '
        Me.SVd12.Enabled = False
        Me.SVd12.Location = New System.Drawing.Point(523, 336)
        Me.SVd12.Name = "SVd12"
        Me.SVd12.Size = New System.Drawing.Size(80, 20)
        Me.SVd12.TabIndex = 23
        Me.SVd12.WordWrap = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(328, 310)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(2)
        Me.Label38.Size = New System.Drawing.Size(56, 17)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Axle #11:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP11
        '
        Me.SVP11.Enabled = False
        Me.SVP11.Location = New System.Drawing.Point(402, 310)
        Me.SVP11.Name = "SVP11"
        Me.SVP11.Size = New System.Drawing.Size(80, 20)
        Me.SVP11.TabIndex = 20
        Me.SVP11.WordWrap = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(328, 336)
        Me.Label39.Name = "Label39"
        Me.Label39.Padding = New System.Windows.Forms.Padding(2)
        Me.Label39.Size = New System.Drawing.Size(56, 17)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Axle #12:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SVP12
        '
        Me.SVP12.Enabled = False
        Me.SVP12.Location = New System.Drawing.Point(402, 336)
        Me.SVP12.Name = "SVP12"
        Me.SVP12.Size = New System.Drawing.Size(80, 20)
        Me.SVP12.TabIndex = 22
        Me.SVP12.WordWrap = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(180, 388)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 28)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SVLaneLoad
        '
        Me.SVLaneLoad.AutoSize = True
        Me.SVLaneLoad.Location = New System.Drawing.Point(55, 255)
        Me.SVLaneLoad.Name = "SVLaneLoad"
        Me.SVLaneLoad.Size = New System.Drawing.Size(213, 17)
        Me.SVLaneLoad.TabIndex = 26
        Me.SVLaneLoad.Text = "Include Lane Load with Special Vehicle"
        Me.SVLaneLoad.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SVLoadFactor)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(55, 169)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 67)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Design/Rating Load Factor"
        '
        'SVLoadFactor
        '
        Me.SVLoadFactor.FormattingEnabled = True
        Me.SVLoadFactor.Items.AddRange(New Object() {"1.75", "1.70", "1.65", "1.60", "1.55", "1.50", "1.45", "1.40", "1.35", "1.30", "1.25", "1.20", "1.15", "1.10", "1.05", "1.00"})
        Me.SVLoadFactor.Location = New System.Drawing.Point(129, 28)
        Me.SVLoadFactor.Name = "SVLoadFactor"
        Me.SVLoadFactor.Size = New System.Drawing.Size(74, 21)
        Me.SVLoadFactor.TabIndex = 26
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(13, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(2)
        Me.Label15.Size = New System.Drawing.Size(114, 17)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Strength Load Factor:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(47, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(2)
        Me.Label1.Size = New System.Drawing.Size(161, 24)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Special Vehicle #1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(360, 388)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 28)
        Me.Button2.TabIndex = 29
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(523, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(2)
        Me.Label2.Size = New System.Drawing.Size(26, 17)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "0.0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(651, 444)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.SVLaneLoad)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SVAxles)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.SVDes)
        Me.Controls.Add(Me.SVP12)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.SVd2)
        Me.Controls.Add(Me.SVP11)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.SVP1)
        Me.Controls.Add(Me.SVd12)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.SVd11)
        Me.Controls.Add(Me.SVP2)
        Me.Controls.Add(Me.SVP10)
        Me.Controls.Add(Me.SVd3)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.SVd4)
        Me.Controls.Add(Me.SVP9)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.SVP3)
        Me.Controls.Add(Me.SVd10)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.SVd9)
        Me.Controls.Add(Me.SVP4)
        Me.Controls.Add(Me.SVP8)
        Me.Controls.Add(Me.SVd5)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Svd6)
        Me.Controls.Add(Me.SVP7)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.SVP5)
        Me.Controls.Add(Me.Svd8)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.SVd7)
        Me.Controls.Add(Me.SVP6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Special Vehicle"
        CType(Me.SVAxles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label53 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents SVAxles As NumericUpDown
    Friend WithEvents Label50 As Label
    Friend WithEvents SVDes As TextBox
    Friend WithEvents SVd2 As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents SVP1 As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents SVP2 As TextBox
    Friend WithEvents SVd3 As TextBox
    Friend WithEvents SVd4 As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents SVP3 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents SVP4 As TextBox
    Friend WithEvents SVd5 As TextBox
    Friend WithEvents Svd6 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents SVP5 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents SVP6 As TextBox
    Friend WithEvents SVd7 As TextBox
    Friend WithEvents Svd8 As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents SVP7 As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents SVP8 As TextBox
    Friend WithEvents SVd9 As TextBox
    Friend WithEvents SVd10 As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents SVP9 As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents SVP10 As TextBox
    Friend WithEvents SVd11 As TextBox
    Friend WithEvents SVd12 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents SVP11 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents SVP12 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents SVLaneLoad As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents SVLoadFactor As ComboBox
    Friend WithEvents Label15 As Label
End Class

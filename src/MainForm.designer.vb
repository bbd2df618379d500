<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PreviousTool = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NextTool = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitTool = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.AnalysisBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.Licensename = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage0 = New System.Windows.Forms.TabPage()
        Me.FullPanel = New System.Windows.Forms.Panel()
        Me.EntryPanel = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.BuildLabel = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LicensePanel = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.KeyCode4 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.KeyCode3 = New System.Windows.Forms.TextBox()
        Me.KeyCode2 = New System.Windows.Forms.TextBox()
        Me.KeyCode1 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.UserName = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.PickPanel = New System.Windows.Forms.Panel()
        Me.LicenseProcess = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox0 = New System.Windows.Forms.TextBox()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Nspans = New System.Windows.Forms.NumericUpDown()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox71 = New System.Windows.Forms.GroupBox()
        Me.PBox0 = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.UnitPrint = New System.Windows.Forms.CheckBox()
        Me.Parabox = New System.Windows.Forms.CheckBox()
        Me.SlabDefn = New System.Windows.Forms.GroupBox()
        Me.AllSpans = New System.Windows.Forms.CheckBox()
        Me.PrevSpan = New System.Windows.Forms.Button()
        Me.NextSpan = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.HaunchDefn = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.AllHaunches = New System.Windows.Forms.CheckBox()
        Me.NextHaunch = New System.Windows.Forms.Button()
        Me.PrevHaunch = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Parabolicslab = New System.Windows.Forms.RadioButton()
        Me.Taperslab = New System.Windows.Forms.RadioButton()
        Me.Dropslab = New System.Windows.Forms.RadioButton()
        Me.Flatslab = New System.Windows.Forms.RadioButton()
        Me.PBox1 = New System.Windows.Forms.PictureBox()
        Me.PBox4 = New System.Windows.Forms.PictureBox()
        Me.PBox3 = New System.Windows.Forms.PictureBox()
        Me.PBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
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
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.DeftoCurTable = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.LdSpliceTable = New System.Windows.Forms.DataGridView()
        Me.BarSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopLd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopSplice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BottomLd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BottomSplice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.CalcBotBox = New System.Windows.Forms.GroupBox()
        Me.LamdarcBot = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BB4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BB5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BB6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BB7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BB8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BB9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BB10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BB11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cfxRlBot = New System.Windows.Forms.Label()
        Me.GammaCfBot = New System.Windows.Forms.Label()
        Me.GammaRlBot = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.CalcTopBox = New System.Windows.Forms.GroupBox()
        Me.LamdarcTop = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TB4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TB5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TB6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TB7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TB8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TB9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TB10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TB11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cfxRlTop = New System.Windows.Forms.Label()
        Me.GammaCfTop = New System.Windows.Forms.Label()
        Me.GammaRlTop = New System.Windows.Forms.Label()
        Me.Gamma = New System.Windows.Forms.Label()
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
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.HL93Lane = New System.Windows.Forms.CheckBox()
        Me.Suppress_HL = New System.Windows.Forms.CheckBox()
        Me.PrintShear = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ISLoadFactor = New System.Windows.Forms.ComboBox()
        Me.ISSLPattern = New System.Windows.Forms.RadioButton()
        Me.ISSLFull = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.ESLoadFactor = New System.Windows.Forms.ComboBox()
        Me.ESSLPattern = New System.Windows.Forms.RadioButton()
        Me.ESSLFull = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.EditDB = New System.Windows.Forms.Button()
        Me.DeleteDB = New System.Windows.Forms.Button()
        Me.AddtoProject = New System.Windows.Forms.Button()
        Me.DBList = New System.Windows.Forms.ListBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.SVList = New System.Windows.Forms.ListBox()
        Me.AddtoDB = New System.Windows.Forms.Button()
        Me.Suppress_SV = New System.Windows.Forms.CheckBox()
        Me.EditSV = New System.Windows.Forms.Button()
        Me.DeleteSV = New System.Windows.Forms.Button()
        Me.AddSV = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.EdgeRailLoad = New System.Windows.Forms.Label()
        Me.BridgeRailLoad = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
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
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ISPanel = New System.Windows.Forms.Panel()
        Me.DesignDisplay = New System.Windows.Forms.Label()
        Me.IScroll = New System.Windows.Forms.HScrollBar()
        Me.IStripPic = New System.Windows.Forms.PictureBox()
        Me.ToolStripContainer2 = New System.Windows.Forms.ToolStripContainer()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.InteriorStrip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExteriorStrip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TBarSpaButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BBarSpaButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyBars = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MirrorBars = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.InteriorToExterior = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExteriorToInterior = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetTop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetBottom = New System.Windows.Forms.ToolStripButton()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.PosMomBox = New System.Windows.Forms.GroupBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.ShearBox = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Sheard = New System.Windows.Forms.TextBox()
        Me.EnterD = New System.Windows.Forms.RadioButton()
        Me.UseDMin = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ShearB = New System.Windows.Forms.TextBox()
        Me.EnterB = New System.Windows.Forms.RadioButton()
        Me.UseBMin = New System.Windows.Forms.RadioButton()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.SBox1 = New System.Windows.Forms.PictureBox()
        Me.SBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.CapType = New System.Windows.Forms.RadioButton()
        Me.WallType = New System.Windows.Forms.RadioButton()
        Me.SBox3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.UseDynamic = New System.Windows.Forms.CheckBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.MinPileLoad = New System.Windows.Forms.Label()
        Me.PileIn = New System.Windows.Forms.ComboBox()
        Me.PileFt = New System.Windows.Forms.ComboBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.IntPileLoad = New System.Windows.Forms.Label()
        Me.ExtPileLoad = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.PileLayout = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.TempBox = New System.Windows.Forms.PictureBox()
        Me.ToolStripContainer3 = New System.Windows.Forms.ToolStripContainer()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.PrevSupport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.NextSupport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopySupport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcceptDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.SubDesigned = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetDefaultValues = New System.Windows.Forms.ToolStripButton()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.PdfViewer1 = New PdfiumViewer.PdfViewer()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VLabel1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VLabel3 = New System.Windows.Forms.Label()
        Me.VLabel2 = New System.Windows.Forms.Label()
        Me.VLabel4 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.FullPanel.SuspendLayout()
        Me.EntryPanel.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.LicensePanel.SuspendLayout()
        Me.PickPanel.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Nspans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox71.SuspendLayout()
        CType(Me.PBox0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SlabDefn.SuspendLayout()
        Me.HaunchDefn.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.LdSpliceTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox29.SuspendLayout()
        Me.CalcBotBox.SuspendLayout()
        CType(Me.LamdarcBot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CalcTopBox.SuspendLayout()
        CType(Me.LamdarcTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.BottomBarSpliceBox.SuspendLayout()
        Me.TopBarSpliceBox.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.ISPanel.SuspendLayout()
        CType(Me.IStripPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripContainer2.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.PosMomBox.SuspendLayout()
        Me.ShearBox.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.SBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        CType(Me.SBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.TempBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripContainer3.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer3.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1531, 7)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1531, 34)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.ToolStripSeparator10, Me.SaveToolStripButton, Me.toolStripSeparator, Me.PreviousTool, Me.ToolStripSeparator3, Me.NextTool, Me.toolStripSeparator1, Me.HelpToolStripButton, Me.ToolStripSeparator2, Me.ExitTool})
        Me.ToolStrip1.Location = New System.Drawing.Point(4, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(415, 27)
        Me.ToolStrip1.TabIndex = 0
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.NewToolStripButton.Text = "&New"
        Me.NewToolStripButton.ToolTipText = "New Project"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.OpenToolStripButton.Text = "&Open Project"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 27)
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Enabled = False
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.SaveToolStripButton.Text = "&Save Input"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 27)
        '
        'PreviousTool
        '
        Me.PreviousTool.Enabled = False
        Me.PreviousTool.Image = CType(resources.GetObject("PreviousTool.Image"), System.Drawing.Image)
        Me.PreviousTool.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PreviousTool.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PreviousTool.ImageTransparentColor = System.Drawing.Color.Silver
        Me.PreviousTool.Name = "PreviousTool"
        Me.PreviousTool.Size = New System.Drawing.Size(93, 24)
        Me.PreviousTool.Text = " Previous"
        Me.PreviousTool.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PreviousTool.ToolTipText = "Previous Page"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'NextTool
        '
        Me.NextTool.Image = CType(resources.GetObject("NextTool.Image"), System.Drawing.Image)
        Me.NextTool.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NextTool.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NextTool.ImageTransparentColor = System.Drawing.Color.Silver
        Me.NextTool.Name = "NextTool"
        Me.NextTool.Size = New System.Drawing.Size(65, 24)
        Me.NextTool.Text = "Next"
        Me.NextTool.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NextTool.ToolTipText = "Next Page"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.HelpToolStripButton.Text = "He&lp"
        Me.HelpToolStripButton.ToolTipText = "Open Help System"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'ExitTool
        '
        Me.ExitTool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ExitTool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitTool.Name = "ExitTool"
        Me.ExitTool.Size = New System.Drawing.Size(98, 24)
        Me.ExitTool.Text = "Exit Program"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.GripMargin = New System.Windows.Forms.Padding(3, 0, 0, 3)
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnalysisBar, Me.Licensename})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 815)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1531, 37)
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'AnalysisBar
        '
        Me.AnalysisBar.AutoSize = False
        Me.AnalysisBar.Margin = New System.Windows.Forms.Padding(3, 3, 1, 5)
        Me.AnalysisBar.Name = "AnalysisBar"
        Me.AnalysisBar.Padding = New System.Windows.Forms.Padding(2)
        Me.AnalysisBar.Size = New System.Drawing.Size(128, 29)
        Me.AnalysisBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'Licensename
        '
        Me.Licensename.AutoSize = False
        Me.Licensename.Margin = New System.Windows.Forms.Padding(10, 0, 0, 8)
        Me.Licensename.Name = "Licensename"
        Me.Licensename.Size = New System.Drawing.Size(280, 29)
        Me.Licensename.Text = "DEMONSTRATION MODE - NOT LICENSED FOR USE"
        Me.Licensename.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage0)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 34)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(1, 4, 1, 1)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(6, 4)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1531, 781)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage0
        '
        Me.TabPage0.BackColor = System.Drawing.Color.Transparent
        Me.TabPage0.BackgroundImage = CType(resources.GetObject("TabPage0.BackgroundImage"), System.Drawing.Image)
        Me.TabPage0.Controls.Add(Me.FullPanel)
        Me.TabPage0.Location = New System.Drawing.Point(4, 27)
        Me.TabPage0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(1523, 750)
        Me.TabPage0.TabIndex = 5
        Me.TabPage0.Text = "Start Page"
        Me.TabPage0.UseVisualStyleBackColor = True
        '
        'FullPanel
        '
        Me.FullPanel.BackColor = System.Drawing.Color.Transparent
        Me.FullPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FullPanel.Controls.Add(Me.EntryPanel)
        Me.FullPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FullPanel.Location = New System.Drawing.Point(0, 0)
        Me.FullPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FullPanel.Name = "FullPanel"
        Me.FullPanel.Size = New System.Drawing.Size(1523, 750)
        Me.FullPanel.TabIndex = 18
        '
        'EntryPanel
        '
        Me.EntryPanel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.EntryPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.EntryPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EntryPanel.Controls.Add(Me.Panel11)
        Me.EntryPanel.Controls.Add(Me.Panel4)
        Me.EntryPanel.Location = New System.Drawing.Point(226, 103)
        Me.EntryPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EntryPanel.Name = "EntryPanel"
        Me.EntryPanel.Size = New System.Drawing.Size(902, 531)
        Me.EntryPanel.TabIndex = 12
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.BuildLabel)
        Me.Panel11.Controls.Add(Me.Label44)
        Me.Panel11.Controls.Add(Me.Label48)
        Me.Panel11.Controls.Add(Me.Label24)
        Me.Panel11.Controls.Add(Me.Label46)
        Me.Panel11.Controls.Add(Me.Label47)
        Me.Panel11.Controls.Add(Me.Label45)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.PictureBox3)
        Me.Panel11.Location = New System.Drawing.Point(4, 4)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(389, 521)
        Me.Panel11.TabIndex = 14
        '
        'BuildLabel
        '
        Me.BuildLabel.AutoSize = True
        Me.BuildLabel.BackColor = System.Drawing.Color.Transparent
        Me.BuildLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuildLabel.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BuildLabel.ForeColor = System.Drawing.Color.Navy
        Me.BuildLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BuildLabel.Location = New System.Drawing.Point(139, 153)
        Me.BuildLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.BuildLabel.Name = "BuildLabel"
        Me.BuildLabel.Size = New System.Drawing.Size(93, 22)
        Me.BuildLabel.TabIndex = 13
        Me.BuildLabel.Text = "Build Version"
        Me.BuildLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Arial", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(37, 17)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(295, 34)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "Variable Depth Slab"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(135, 469)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(69, 17)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "written by"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(9, 55)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(353, 34)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Bridge Design Software"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(99, 416)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(170, 22)
        Me.Label46.TabIndex = 3
        Me.Label46.Text = "Copyright © 2021"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label47.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label47.Location = New System.Drawing.Point(120, 124)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(118, 28)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = "Version 5"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(87, 441)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(202, 22)
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "TALNOVO Consulting, LLC"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(57, 489)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(233, 17)
        Me.Label43.TabIndex = 11
        Me.Label43.Text = "Obvovio Dravivio, PE, SE, CPESC"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(15, 96)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(360, 311)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 9
        Me.PictureBox3.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.LicensePanel)
        Me.Panel4.Controls.Add(Me.PickPanel)
        Me.Panel4.Location = New System.Drawing.Point(399, 5)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.Panel4.Size = New System.Drawing.Size(496, 521)
        Me.Panel4.TabIndex = 13
        '
        'LicensePanel
        '
        Me.LicensePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LicensePanel.Controls.Add(Me.Label57)
        Me.LicensePanel.Controls.Add(Me.KeyCode4)
        Me.LicensePanel.Controls.Add(Me.Label49)
        Me.LicensePanel.Controls.Add(Me.Label50)
        Me.LicensePanel.Controls.Add(Me.Label51)
        Me.LicensePanel.Controls.Add(Me.KeyCode3)
        Me.LicensePanel.Controls.Add(Me.KeyCode2)
        Me.LicensePanel.Controls.Add(Me.KeyCode1)
        Me.LicensePanel.Controls.Add(Me.Label52)
        Me.LicensePanel.Controls.Add(Me.UserName)
        Me.LicensePanel.Controls.Add(Me.Label55)
        Me.LicensePanel.Location = New System.Drawing.Point(17, 16)
        Me.LicensePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LicensePanel.Name = "LicensePanel"
        Me.LicensePanel.Size = New System.Drawing.Size(459, 242)
        Me.LicensePanel.TabIndex = 3
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(311, 138)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(22, 29)
        Me.Label57.TabIndex = 22
        Me.Label57.Text = "-"
        '
        'KeyCode4
        '
        Me.KeyCode4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyCode4.Location = New System.Drawing.Point(343, 143)
        Me.KeyCode4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KeyCode4.MaxLength = 3
        Me.KeyCode4.Name = "KeyCode4"
        Me.KeyCode4.Size = New System.Drawing.Size(39, 23)
        Me.KeyCode4.TabIndex = 21
        '
        'Label49
        '
        Me.Label49.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label49.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Navy
        Me.Label49.Location = New System.Drawing.Point(0, 178)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.Label49.Size = New System.Drawing.Size(457, 62)
        Me.Label49.TabIndex = 20
        Me.Label49.Text = "Enter User Name exactly as provided (User Name is case sensitive).  For more info" &
    "rmation about Licensing, go to (https://licensing.example)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(211, 138)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(22, 29)
        Me.Label50.TabIndex = 19
        Me.Label50.Text = "-"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(131, 138)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(22, 29)
        Me.Label51.TabIndex = 18
        Me.Label51.Text = "-"
        '
        'KeyCode3
        '
        Me.KeyCode3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyCode3.Location = New System.Drawing.Point(243, 143)
        Me.KeyCode3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KeyCode3.MaxLength = 4
        Me.KeyCode3.Name = "KeyCode3"
        Me.KeyCode3.Size = New System.Drawing.Size(52, 23)
        Me.KeyCode3.TabIndex = 15
        '
        'KeyCode2
        '
        Me.KeyCode2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyCode2.Location = New System.Drawing.Point(163, 143)
        Me.KeyCode2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KeyCode2.MaxLength = 3
        Me.KeyCode2.Name = "KeyCode2"
        Me.KeyCode2.Size = New System.Drawing.Size(39, 23)
        Me.KeyCode2.TabIndex = 13
        '
        'KeyCode1
        '
        Me.KeyCode1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyCode1.Location = New System.Drawing.Point(68, 143)
        Me.KeyCode1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KeyCode1.MaxLength = 4
        Me.KeyCode1.Name = "KeyCode1"
        Me.KeyCode1.Size = New System.Drawing.Size(52, 23)
        Me.KeyCode1.TabIndex = 12
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Navy
        Me.Label52.Location = New System.Drawing.Point(167, 111)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(111, 22)
        Me.Label52.TabIndex = 16
        Me.Label52.Text = "KEY CODE"
        '
        'UserName
        '
        Me.UserName.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserName.Location = New System.Drawing.Point(21, 62)
        Me.UserName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UserName.MaxLength = 48
        Me.UserName.Name = "UserName"
        Me.UserName.Size = New System.Drawing.Size(413, 23)
        Me.UserName.TabIndex = 11
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Navy
        Me.Label55.Location = New System.Drawing.Point(157, 27)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(123, 22)
        Me.Label55.TabIndex = 14
        Me.Label55.Text = "USER NAME"
        '
        'PickPanel
        '
        Me.PickPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PickPanel.Controls.Add(Me.LicenseProcess)
        Me.PickPanel.Controls.Add(Me.Button2)
        Me.PickPanel.Controls.Add(Me.Button1)
        Me.PickPanel.Location = New System.Drawing.Point(17, 281)
        Me.PickPanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PickPanel.Name = "PickPanel"
        Me.PickPanel.Padding = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.PickPanel.Size = New System.Drawing.Size(459, 217)
        Me.PickPanel.TabIndex = 9
        '
        'LicenseProcess
        '
        Me.LicenseProcess.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LicenseProcess.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LicenseProcess.Dock = System.Windows.Forms.DockStyle.Top
        Me.LicenseProcess.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LicenseProcess.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LicenseProcess.ForeColor = System.Drawing.Color.Navy
        Me.LicenseProcess.Location = New System.Drawing.Point(8, 7)
        Me.LicenseProcess.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LicenseProcess.Name = "LicenseProcess"
        Me.LicenseProcess.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LicenseProcess.Size = New System.Drawing.Size(441, 49)
        Me.LicenseProcess.TabIndex = 20
        Me.LicenseProcess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(99, 146)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(252, 36)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Run Demonstration Mode"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(99, 86)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(252, 36)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Approve License for Use"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 50)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(1523, 726)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bridge Data Entry"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Location = New System.Drawing.Point(264, 6)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(851, 694)
        Me.Panel5.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.TextBox25)
        Me.GroupBox3.Controls.Add(Me.Label171)
        Me.GroupBox3.Controls.Add(Me.TextBox24)
        Me.GroupBox3.Controls.Add(Me.Label181)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

    Friend WithEvents ToolStripContainer1 As ToolStripContainer
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents NewToolStripButton As ToolStripButton
    Friend WithEvents OpenToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents SaveToolStripButton As ToolStripButton
    Friend WithEvents toolStripSeparator As ToolStripSeparator
    Friend WithEvents PreviousTool As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents NextTool As ToolStripButton
    Friend WithEvents toolStripSeparator1 As ToolStripSeparator
    Friend WithEvents HelpToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ExitTool As ToolStripButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents AnalysisBar As ToolStripProgressBar
    Friend WithEvents Licensename As ToolStripStatusLabel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage0 As TabPage
    Friend WithEvents FullPanel As Panel
    Friend WithEvents EntryPanel As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents BuildLabel As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents LicensePanel As Panel
    Friend WithEvents Label57 As Label
    Friend WithEvents KeyCode4 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents KeyCode3 As TextBox
    Friend WithEvents KeyCode2 As TextBox
    Friend WithEvents KeyCode1 As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents UserName As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents PickPanel As Panel
    Friend WithEvents LicenseProcess As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Panel5 As Panel
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Button3 As Button
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Label171 As Label
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents Label181 As Label
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents Label191 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label201 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label211 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label221 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label231 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label241 As Label
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label251 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TextBox0 As TextBox
    Friend WithEvents Label0 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Nspans As NumericUpDown
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Panel6 As Panel
    Friend WithEvents GroupBox71 As GroupBox
    Friend WithEvents PBox0 As PictureBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents UnitPrint As CheckBox
    Friend WithEvents Parabox As CheckBox
    Friend WithEvents SlabDefn As GroupBox
    Friend WithEvents AllSpans As CheckBox
    Friend WithEvents PrevSpan As Button
    Friend WithEvents NextSpan As Button
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents HaunchDefn As GroupBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents AllHaunches As CheckBox
    Friend WithEvents NextHaunch As Button
    Friend WithEvents PrevHaunch As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Parabolicslab As RadioButton
    Friend WithEvents Taperslab As RadioButton
    Friend WithEvents Dropslab As RadioButton
    Friend WithEvents Flatslab As RadioButton
    Friend WithEvents PBox1 As PictureBox
    Friend WithEvents PBox4 As PictureBox
    Friend WithEvents PBox3 As PictureBox
    Friend WithEvents PBox2 As PictureBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Panel7 As Panel
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Button4 As Button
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
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GroupBox28 As GroupBox
    Friend WithEvents DeftoCurTable As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents LdSpliceTable As DataGridView
    Friend WithEvents BarSize As DataGridViewTextBoxColumn
    Friend WithEvents TopLd As DataGridViewTextBoxColumn
    Friend WithEvents TopSplice As DataGridViewTextBoxColumn
    Friend WithEvents BottomLd As DataGridViewTextBoxColumn
    Friend WithEvents BottomSplice As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox29 As GroupBox
    Friend WithEvents CalcBotBox As GroupBox
    Friend WithEvents LamdarcBot As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents BB4 As DataGridViewTextBoxColumn
    Friend WithEvents BB5 As DataGridViewTextBoxColumn
    Friend WithEvents BB6 As DataGridViewTextBoxColumn
    Friend WithEvents BB7 As DataGridViewTextBoxColumn
    Friend WithEvents BB8 As DataGridViewTextBoxColumn
    Friend WithEvents BB9 As DataGridViewTextBoxColumn
    Friend WithEvents BB10 As DataGridViewTextBoxColumn
    Friend WithEvents BB11 As DataGridViewTextBoxColumn
    Friend WithEvents Label60 As Label
    Friend WithEvents DataGridView3 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents cfxRlBot As Label
    Friend WithEvents GammaCfBot As Label
    Friend WithEvents GammaRlBot As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents CalcTopBox As GroupBox
    Friend WithEvents LamdarcTop As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents TB4 As DataGridViewTextBoxColumn
    Friend WithEvents TB5 As DataGridViewTextBoxColumn
    Friend WithEvents TB6 As DataGridViewTextBoxColumn
    Friend WithEvents TB7 As DataGridViewTextBoxColumn
    Friend WithEvents TB8 As DataGridViewTextBoxColumn
    Friend WithEvents TB9 As DataGridViewTextBoxColumn
    Friend WithEvents TB10 As DataGridViewTextBoxColumn
    Friend WithEvents TB11 As DataGridViewTextBoxColumn
    Friend WithEvents Label59 As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Column0 As DataGridViewTextBoxColumn
    Friend WithEvents Bar4 As DataGridViewTextBoxColumn
    Friend WithEvents Bar5 As DataGridViewTextBoxColumn
    Friend WithEvents Bar6 As DataGridViewTextBoxColumn
    Friend WithEvents Bar7 As DataGridViewTextBoxColumn
    Friend WithEvents Bar8 As DataGridViewTextBoxColumn
    Friend WithEvents Bar9 As DataGridViewTextBoxColumn
    Friend WithEvents Bar10 As DataGridViewTextBoxColumn
    Friend WithEvents Bar11 As DataGridViewTextBoxColumn
    Friend WithEvents cfxRlTop As Label
    Friend WithEvents GammaCfTop As Label
    Friend WithEvents GammaRlTop As Label
    Friend WithEvents Gamma As Label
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
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Button5 As Button
    Friend WithEvents GroupBox21 As GroupBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents GroupBox22 As GroupBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents GroupBox19 As GroupBox
    Friend WithEvents HL93Lane As CheckBox
    Friend WithEvents Suppress_HL As CheckBox
    Friend WithEvents PrintShear As CheckBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents ISLoadFactor As ComboBox
    Friend WithEvents ISSLPattern As RadioButton
    Friend WithEvents ISSLFull As RadioButton
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents ESLoadFactor As ComboBox
    Friend WithEvents ESSLPattern As RadioButton
    Friend WithEvents ESSLFull As RadioButton
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents EditDB As Button
    Friend WithEvents DeleteDB As Button
    Friend WithEvents AddtoProject As Button
    Friend WithEvents DBList As ListBox
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents SVList As ListBox
    Friend WithEvents AddtoDB As Button
    Friend WithEvents Suppress_SV As CheckBox
    Friend WithEvents EditSV As Button
    Friend WithEvents DeleteSV As Button
    Friend WithEvents AddSV As Button
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents HScrollBar1 As HScrollBar
    Friend WithEvents EdgeRailLoad As Label
    Friend WithEvents BridgeRailLoad As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Button6 As Button
    Friend WithEvents GroupBox23 As GroupBox
    Friend WithEvents GroupBox27 As GroupBox
    Friend WithEvents LR_HL93 As CheckBox
    Friend WithEvents LR_SV As CheckBox
    Friend WithEvents LR_Rfactor As CheckBox
    Friend WithEvents LR_FWS As CheckBox
    Friend WithEvents GroupBox26 As GroupBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents CombinedRatingFactor As TextBox
    Friend WithEvents LR_ESDeadLine As CheckBox
    Friend WithEvents GroupBox25 As GroupBox
    Friend WithEvents LR_FatigueII As RadioButton
    Friend WithEvents LR_FatigueI As RadioButton
    Friend WithEvents LR_NoFatigue As RadioButton
    Friend WithEvents LR_NoESVehicle As CheckBox
    Friend WithEvents LR_ESLine As CheckBox
    Friend WithEvents LR_ISLine As CheckBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents DE_rfactor As CheckBox
    Friend WithEvents DE_ESDeadLine As CheckBox
    Friend WithEvents GroupBox24 As GroupBox
    Friend WithEvents DE_FatigueII As RadioButton
    Friend WithEvents DE_FatigueI As RadioButton
    Friend WithEvents DE_NoFatigue As RadioButton
    Friend WithEvents DE_NoESVehicle As CheckBox
    Friend WithEvents Label21 As Label
    Friend WithEvents DE_SV As CheckBox
    Friend WithEvents DE_ESLine As CheckBox
    Friend WithEvents DE_ISLine As CheckBox
    Friend WithEvents DE_HL93 As CheckBox
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents ISPanel As Panel
    Friend WithEvents DesignDisplay As Label
    Friend WithEvents IScroll As HScrollBar
    Friend WithEvents IStripPic As PictureBox
    Friend WithEvents ToolStripContainer2 As ToolStripContainer
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents InteriorStrip As ToolStripButton
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents ExteriorStrip As ToolStripButton
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents ZoomIn As ToolStripButton
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents ZoomOut As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TBarSpaButton As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents BBarSpaButton As ToolStripButton
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents CopyBars As ToolStripButton
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents MirrorBars As ToolStripButton
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents InteriorToExterior As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ExteriorToInterior As ToolStripButton
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents ResetTop As ToolStripButton
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents ResetBottom As ToolStripButton
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents Panel10 As Panel
    Friend WithEvents GroupBox20 As GroupBox
    Friend WithEvents Label108 As Label
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label109 As Label
    Friend WithEvents GroupBox18 As GroupBox
    Friend WithEvents Label110 As Label
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label112 As Label
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents PosMomBox As GroupBox
    Friend WithEvents Label113 As Label
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents Label115 As Label
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents Label116 As Label
    Friend WithEvents ShearBox As GroupBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Sheard As TextBox
    Friend WithEvents EnterD As RadioButton
    Friend WithEvents UseDMin As RadioButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ShearB As TextBox
    Friend WithEvents EnterB As RadioButton
    Friend WithEvents UseBMin As RadioButton
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents Label94 As Label
    Friend WithEvents SBox1 As PictureBox
    Friend WithEvents SBox2 As PictureBox
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents CapType As RadioButton
    Friend WithEvents WallType As RadioButton
    Friend WithEvents SBox3 As PictureBox
    Friend WithEvents GroupBox17 As GroupBox
    Friend WithEvents UseDynamic As CheckBox
    Friend WithEvents Label95 As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents MinPileLoad As Label
    Friend WithEvents PileIn As ComboBox
    Friend WithEvents PileFt As ComboBox
    Friend WithEvents Label102 As Label
    Friend WithEvents IntPileLoad As Label
    Friend WithEvents ExtPileLoad As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents PileLayout As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents TempBox As PictureBox
    Friend WithEvents ToolStripContainer3 As ToolStripContainer
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents PrevSupport As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents NextSupport As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents CopySupport As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents AcceptDesign As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents SubDesigned As ToolStripLabel
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents SetDefaultValues As ToolStripButton
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents PdfViewer1 As PdfiumViewer.PdfViewer
    Friend WithEvents Label11 As Label
    Friend WithEvents VLabel1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents VLabel3 As Label
    Friend WithEvents VLabel2 As Label
    Friend WithEvents VLabel4 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
End Class

Public Class MainForm

#Region "Start, licence, toolbar and project files"

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CurrentVersion = "5.0"
        BuildLabel.Text = "Build Version " & My.Application.Info.Version.ToString
        Licensename.Text = My.Settings.UserName
        If My.Settings.KeyCode <> "" Then
            UserName.Text = My.Settings.UserName
            KeyCode1.Text = Mid(My.Settings.KeyCode, 1, 4)
            KeyCode2.Text = Mid(My.Settings.KeyCode, 6, 3)
            KeyCode3.Text = Mid(My.Settings.KeyCode, 10, 4)
        End If
        ReadLdSpliceTable()
        ReadVehicleDatabase()

        ' The release-date check runs in the hidden, minimized HelpWindow; without a network it
        ' keeps its default date.
        Try
            HelpWindow.ShowInTaskbar = False
            HelpWindow.Show()
            HelpWindow.Hide()
        Catch
        End Try

        If CmdLineFile <> "" Then
            Select Case OpenCMDLineInput(CmdLineFile)
                Case 1
                    ProjectOpened()
                Case 2
                    MessageBox.Show("File " & CmdLineFile & " Not Found", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case 4
                    MessageBox.Show(CmdLineFile & " is Not a V Slab File", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case 5
                    MessageBox.Show(CmdLineFile & " is of an Unknown V Slab Version", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Else
                    MessageBox.Show("An Error Occurred Opening " & CmdLineFile, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The Start Page hands what was typed to LicenseScreen's own check.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Using ls As New LicenseScreen
            ls.UserName.Text = UserName.Text
            ls.KeyCode1.Text = KeyCode1.Text
            ls.KeyCode2.Text = KeyCode2.Text
            ls.KeyCode3.Text = KeyCode3.Text & KeyCode4.Text
            ls.LicenseButton_Click(sender, e)
        End Using
        Licensename.Text = My.Settings.UserName
        If My.Settings.KeyCode <> "" Then StartWork()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Using ls As New LicenseScreen
            ls.CancelLicense_Click(sender, e)
        End Using
        Licensename.Text = My.Settings.UserName
        StartWork()
    End Sub

    ''' <summary>
    ''' After the Start Page the work goes on at Bridge Data Entry, with a new project when none
    ''' is open.
    ''' </summary>
    Private Sub StartWork()
        If Not SaveToolStripButton.Enabled Then NewProject()
        TabControl1.SelectedTab = TabPage1
    End Sub

    Private Sub NewToolStripButton_Click(sender As Object, e As EventArgs) Handles NewToolStripButton.Click
        NewProject()
        TabControl1.SelectedTab = TabPage1
    End Sub

    Private Sub NewProject()
        NewVSlab()
        ProjectOpened()
    End Sub

    Private Sub OpenToolStripButton_Click(sender As Object, e As EventArgs) Handles OpenToolStripButton.Click
        Select Case OpenVSlab()
            Case 1
                ProjectOpened()
                TabControl1.SelectedTab = TabPage1
            Case 3
            Case 4
                MessageBox.Show("The File is Not a V Slab File", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case 5
                MessageBox.Show("The File is of an Unknown V Slab Version", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case Else
                MessageBox.Show("An Error Occurred Opening the File", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub

    ''' <summary>
    ''' A project was made or read: every page shows it and it can be saved.
    ''' </summary>
    Private Sub ProjectOpened()
        IsProjectChanged = False
        SaveToolStripButton.Enabled = True
        ShowProject()
    End Sub

    ''' <summary>
    ''' Every edit of the project's data calls this.
    ''' </summary>
    Friend Sub ProjectChanged()
        IsProjectChanged = True
    End Sub

    ''' <summary>
    ''' Every page shows the project's values.
    ''' </summary>
    Private Sub ShowProject()
        ShowLoadingPages()
    End Sub

    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        SaveProject()
    End Sub

    Private Function SaveProject() As Integer
        Dim r As Integer = SaveVSlab()
        If r = 1 Then
            IsProjectChanged = False
        ElseIf r <> 3 Then
            MessageBox.Show("An Error Occurred Saving the Project", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Return r
    End Function

    Private Sub PreviousTool_Click(sender As Object, e As EventArgs) Handles PreviousTool.Click
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectedIndex -= 1
    End Sub

    Private Sub NextTool_Click(sender As Object, e As EventArgs) Handles NextTool.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectedIndex += 1
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        PreviousTool.Enabled = TabControl1.SelectedIndex > 0
        NextTool.Enabled = TabControl1.SelectedIndex < TabControl1.TabCount - 1
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        HelpWindow.WindowState = FormWindowState.Normal
        HelpWindow.Location = My.Settings.HelpLocation
        HelpWindow.Size = My.Settings.HelpSize
        HelpWindow.ShowInTaskbar = True
        HelpWindow.Show()
        HelpWindow.BringToFront()
    End Sub

    Private Sub ExitTool_Click(sender As Object, e As EventArgs) Handles ExitTool.Click
        If IsProjectChanged Then
            Select Case MessageBox.Show("Do you want to Save Project Input?", "V Slab", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Cancel
                    Exit Sub
                Case DialogResult.Yes
                    If SaveProject() <> 1 Then Exit Sub
            End Select
        End If
        Close()
    End Sub

#End Region

#Region "Bridge, slab, material and development pages"
#End Region

#Region "Loading pages and special vehicles"

    ''' <summary>
    ''' Set while pages 5 and 6 are filled from Br, so that the radios, check boxes and combos do
    ''' not count as edits.
    ''' </summary>
    Private ShowingLoadingPages As Boolean

    ''' <summary>
    ''' Loading Specifications and Loading Application show the project's values, as DVLoadSpec
    ''' and DVLoadAppl show the defaults, and the lists show the project's and the database's
    ''' special vehicles.
    ''' </summary>
    Private Sub ShowLoadingPages()
        ShowingLoadingPages = True
        TextBox15.Text = Str(Br.rail)
        TextBox14.Text = Str(Br.fws)
        HScrollBar1.Value = Br.RailBar
        ShowRailBar()
        TextBox39.Text = Str(Br.ISLineLoad)
        ISLoadFactor.SelectedIndex = Br.ISLF
        If Br.ISFullLoad Then ISSLFull.Checked = True Else ISSLPattern.Checked = True
        TextBox42.Text = Str(Br.ESLineLoad)
        ESLoadFactor.SelectedIndex = Br.ESLF
        If Br.ESFullLoad Then ESSLFull.Checked = True Else ESSLPattern.Checked = True
        TextBox44.Text = Str(Br.ISUserWidth)
        If Br.ISUseCalcW Then RadioButton8.Checked = True Else RadioButton7.Checked = True
        TextBox44.Enabled = Not Br.ISUseCalcW
        TextBox43.Text = Str(Br.ESUserWidth)
        If Br.ESUseCalcW Then RadioButton10.Checked = True Else RadioButton9.Checked = True
        TextBox43.Enabled = Not Br.ESUseCalcW
        TextBox45.Text = Str(Br.ESDL)

        DE_HL93.Checked = Br.DE_HL93
        DE_SV.Checked = Br.DE_SV
        DE_ISLine.Checked = Br.DE_ISLine
        DE_ESLine.Checked = Br.DE_ESLine
        DE_NoESVehicle.Checked = Br.DE_NoESVehicle
        DE_ESDeadLine.Checked = Br.DE_ESDeadLine
        DE_rfactor.Checked = Br.DE_rFactor
        Select Case Br.DE_Fatigue
            Case 0
                DE_NoFatigue.Checked = True
            Case 1
                DE_FatigueI.Checked = True
            Case 2
                DE_FatigueII.Checked = True
        End Select
        LR_HL93.Checked = Br.LR_HL93
        LR_SV.Checked = Br.LR_SV
        LR_ISLine.Checked = Br.LR_ISLine
        LR_ESLine.Checked = Br.LR_ESLine
        LR_NoESVehicle.Checked = Br.LR_NoESVehicle
        LR_ESDeadLine.Checked = Br.LR_ESDeadLine
        LR_FWS.Checked = Br.LR_FWS
        LR_Rfactor.Checked = Br.LR_rFactor
        Select Case Br.LR_Fatigue
            Case 0
                LR_NoFatigue.Checked = True
            Case 1
                LR_FatigueI.Checked = True
            Case 2
                LR_FatigueII.Checked = True
        End Select
        CombinedRatingFactor.Text = Str(Br.LR_PhiCPhis)

        ListVehicles()
        ShowingLoadingPages = False
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Using d As New DVLoadSpec
            d.ShowDialog(Me)
        End Using
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Using d As New DVLoadAppl
            d.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Takes a loading entry into its field when it lies in the range its twin on DVLoadSpec or
    ''' DVLoadAppl checks; otherwise that form's warning is shown and the field keeps its value.
    ''' An unchanged entry is no edit (Mono validates the boxes when the window closes).
    ''' </summary>
    Private Sub TakeLoading(box As TextBox, ByRef field As Single, low As Single, high As Single, warning As String, caption As String)
        Try
            Dim v As Single = Val(box.Text)
            If v <> field Then
                If v < low Or v > high Then
                    MessageBox.Show(warning, caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    field = v
                    ProjectChanged()
                End If
            End If
            box.Text = Str(field)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            box.Select()
        End Try
    End Sub

    ' ---- Loading Specifications ----

    Private Sub TextBox15_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox15.Validating
        TakeLoading(TextBox15, Br.rail, 0, 10000.0, "Railing Load Must be Less than 10,000 Plf", "Railing Load Warning")
    End Sub

    Private Sub TextBox14_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox14.Validating
        TakeLoading(TextBox14, Br.fws, 0, 1000.0, "Future Wearing Surface Must be Less than 1,000 Psf", "Future Wearing Surface Warning")
    End Sub

    Private Sub TextBox39_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox39.Validating
        TakeLoading(TextBox39, Br.ISLineLoad, 0, 1000.0, "Unit Line Load Must be Less than 1,000 Psf", "Loading Warning")
    End Sub

    Private Sub TextBox42_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox42.Validating
        TakeLoading(TextBox42, Br.ESLineLoad, 0, 1000.0, "Unit Line Load Must be Less than 1,000 Psf", "Loading Warning")
    End Sub

    Private Sub TextBox44_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox44.Validating
        TakeLoading(TextBox44, Br.ISUserWidth, 1, 20.0, "Distribution Width Must be Between 1 and 20 Feet", "Distribution Width Warning")
    End Sub

    Private Sub TextBox43_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox43.Validating
        TakeLoading(TextBox43, Br.ESUserWidth, 1, 20.0, "Distribution Width Must be Between 1 and 20 Feet", "Distribution Width Warning")
    End Sub

    Private Sub TextBox45_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox45.Validating
        TakeLoading(TextBox45, Br.ESDL, 0, 1000.0, "Edge Beam Unit Dead Load Must be Less than 1,000 Psf", "Loading Warning")
    End Sub

    ''' <summary>
    ''' The two labels always add to 100%: RailBar 30 gives 70% over the full width and 30% on
    ''' the edge beam.
    ''' </summary>
    Private Sub ShowRailBar()
        BridgeRailLoad.Text = stri3(100 - Br.RailBar) + "% of Rail Load Distributed over Full Bridge Width"
        EdgeRailLoad.Text = stri3(Br.RailBar) + "% of Rail Load Applied Directly to Edge Beam"
    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        If e.NewValue <> Br.RailBar Then
            Br.RailBar = e.NewValue
            ShowRailBar()
            ProjectChanged()
        End If
    End Sub

    ''' <summary>
    ''' The load factors are stored as list indexes (0 is 1.75, 15 is 1.00), the distributions
    ''' as full or pattern loading.
    ''' </summary>
    Private Sub LoadingSpec_Changed(sender As Object, e As EventArgs) Handles ISLoadFactor.SelectedIndexChanged, ESLoadFactor.SelectedIndexChanged, ISSLFull.CheckedChanged, ISSLPattern.CheckedChanged, ESSLFull.CheckedChanged, ESSLPattern.CheckedChanged
        If ShowingLoadingPages Then Exit Sub
        Br.ISLF = ISLoadFactor.SelectedIndex
        Br.ESLF = ESLoadFactor.SelectedIndex
        Br.ISFullLoad = ISSLFull.Checked
        Br.ESFullLoad = ESSLFull.Checked
        ProjectChanged()
    End Sub

    Private Sub ISWidth_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged, RadioButton8.CheckedChanged
        If ShowingLoadingPages Or Not CType(sender, RadioButton).Checked Then Exit Sub
        Br.ISUseCalcW = RadioButton8.Checked
        TextBox44.Enabled = Not Br.ISUseCalcW
        ' The width box takes the focus so that a width can be entered at once.
        If RadioButton7.Checked Then TextBox44.Select()
        ProjectChanged()
    End Sub

    Private Sub ESWidth_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton9.CheckedChanged, RadioButton10.CheckedChanged
        If ShowingLoadingPages Or Not CType(sender, RadioButton).Checked Then Exit Sub
        Br.ESUseCalcW = RadioButton10.Checked
        TextBox43.Enabled = Not Br.ESUseCalcW
        If RadioButton9.Checked Then TextBox43.Select()
        ProjectChanged()
    End Sub

    ' ---- Loading Application ----

    ''' <summary>
    ''' Every check box and fatigue radio of the page writes the page back into Br: the fatigue
    ''' codes 0 none, 1 Fatigue I, 2 Fatigue II, the skew factors as CInt of the check (-1 or 0).
    ''' </summary>
    Private Sub LoadingAppl_CheckedChanged(sender As Object, e As EventArgs) Handles DE_HL93.CheckedChanged, DE_SV.CheckedChanged, DE_ISLine.CheckedChanged, DE_ESLine.CheckedChanged, DE_NoESVehicle.CheckedChanged, DE_ESDeadLine.CheckedChanged, DE_rfactor.CheckedChanged, DE_NoFatigue.CheckedChanged, DE_FatigueI.CheckedChanged, DE_FatigueII.CheckedChanged,
            LR_HL93.CheckedChanged, LR_SV.CheckedChanged, LR_ISLine.CheckedChanged, LR_ESLine.CheckedChanged, LR_NoESVehicle.CheckedChanged, LR_ESDeadLine.CheckedChanged, LR_FWS.CheckedChanged, LR_Rfactor.CheckedChanged, LR_NoFatigue.CheckedChanged, LR_FatigueI.CheckedChanged, LR_FatigueII.CheckedChanged
        If ShowingLoadingPages Then Exit Sub
        Br.DE_HL93 = DE_HL93.Checked
        Br.DE_SV = DE_SV.Checked
        Br.DE_ISLine = DE_ISLine.Checked
        Br.DE_ESLine = DE_ESLine.Checked
        Br.DE_NoESVehicle = DE_NoESVehicle.Checked
        Br.DE_ESDeadLine = DE_ESDeadLine.Checked
        Br.DE_rFactor = CInt(DE_rfactor.Checked)
        If DE_NoFatigue.Checked Then Br.DE_Fatigue = 0
        If DE_FatigueI.Checked Then Br.DE_Fatigue = 1
        If DE_FatigueII.Checked Then Br.DE_Fatigue = 2
        Br.LR_HL93 = LR_HL93.Checked
        Br.LR_SV = LR_SV.Checked
        Br.LR_ISLine = LR_ISLine.Checked
        Br.LR_ESLine = LR_ESLine.Checked
        Br.LR_NoESVehicle = LR_NoESVehicle.Checked
        Br.LR_ESDeadLine = LR_ESDeadLine.Checked
        Br.LR_FWS = LR_FWS.Checked
        Br.LR_rFactor = CInt(LR_Rfactor.Checked)
        If LR_NoFatigue.Checked Then Br.LR_Fatigue = 0
        If LR_FatigueI.Checked Then Br.LR_Fatigue = 1
        If LR_FatigueII.Checked Then Br.LR_Fatigue = 2
        ProjectChanged()
    End Sub

    Private Sub CombinedRatingFactor_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CombinedRatingFactor.Validating
        TakeLoading(CombinedRatingFactor, Br.LR_PhiCPhis, 0.8, 1, "The Condition Factor Times the System Factor must be between 0.8 and 1.0", "Warning")
    End Sub

    ' ---- Special vehicles of the project, SV(1..Br.SVnum), and of the database, DB(1..DBnum) ----

    ''' <summary>
    ''' Both lists show their vehicles' descriptions; nothing is selected afterwards.
    ''' </summary>
    Private Sub ListVehicles()
        SVList.Items.Clear()
        For i = 1 To CInt(Br.SVnum)
            SVList.Items.Add(SV(i).desc)
        Next
        DBList.Items.Clear()
        For i = 1 To DBnum
            DBList.Items.Add(DB(i).desc)
        Next
        VehicleButtons()
    End Sub

    ''' <summary>
    ''' A button is enabled only when it has a selected vehicle to work on, and a free place
    ''' (11 vehicles at most) where it adds one.
    ''' </summary>
    Private Sub VehicleButtons()
        AddSV.Enabled = Br.SVnum < 11
        EditSV.Enabled = SVList.SelectedIndex >= 0
        DeleteSV.Enabled = SVList.SelectedIndex >= 0
        AddtoDB.Enabled = SVList.SelectedIndex >= 0 And DBnum < 11
        AddtoProject.Enabled = DBList.SelectedIndex >= 0 And Br.SVnum < 11
        EditDB.Enabled = DBList.SelectedIndex >= 0
        DeleteDB.Enabled = DBList.SelectedIndex >= 0
    End Sub

    Private Sub VehicleList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SVList.SelectedIndexChanged, DBList.SelectedIndexChanged
        VehicleButtons()
    End Sub

    ''' <summary>
    ''' A vehicle of its own, with its own axle arrays, so that the project's and the database's
    ''' copies are edited apart.
    ''' </summary>
    Private Function CopyVehicle(v As SpecialVehicle) As SpecialVehicle
        Dim c As New SpecialVehicle
        c.desc = v.desc
        c.nwhls = v.nwhls
        c.strength = v.strength
        c.Lane = v.Lane
        c.pwhl = v.pwhl.Clone()
        c.wdist = v.wdist.Clone()
        Return c
    End Function

    ''' <summary>
    ''' Form4 edits SV(cSV), or DB(cSV) when IsDB = -1; SVadd = -1 adds the vehicle as
    ''' SV(Br.SVnum + 1). On OK it stores the vehicle and rebuilds the list.
    ''' </summary>
    Private Sub ShowVehicle(inDB As Boolean, i As Integer, add As Boolean)
        IsDB = If(inDB, -1, 0)
        cSV = i
        SVadd = If(add, -1, 0)
        Using d As New Form4
            d.ShowDialog(Me)
        End Using
    End Sub

    Private Sub AddSV_Click(sender As Object, e As EventArgs) Handles AddSV.Click
        Dim i As Integer = Br.SVnum + 1
        SV(i) = New SpecialVehicle
        ShowVehicle(False, i, True)
        ' OK took the vehicle into the project; it stays selected.
        If Br.SVnum = i Then
            SVList.SelectedIndex = i - 1
            ProjectChanged()
        End If
        VehicleButtons()
    End Sub

    Private Sub EditSV_Click(sender As Object, e As EventArgs) Handles EditSV.Click
        Dim i As Integer = SVList.SelectedIndex + 1
        ShowVehicle(False, i, False)
        ' OK rebuilt the list, which drops the selection; Cancel leaves it.
        If SVList.SelectedIndex < 0 Then
            SVList.SelectedIndex = i - 1
            ProjectChanged()
        End If
    End Sub

    Private Sub DeleteSV_Click(sender As Object, e As EventArgs) Handles DeleteSV.Click
        For i = SVList.SelectedIndex + 1 To CInt(Br.SVnum) - 1
            SV(i) = SV(i + 1)
        Next
        SV(Br.SVnum) = Nothing
        Br.SVnum -= 1
        ListVehicles()
        ProjectChanged()
    End Sub

    Private Sub AddtoDB_Click(sender As Object, e As EventArgs) Handles AddtoDB.Click
        DBnum += 1
        DB(DBnum) = CopyVehicle(SV(SVList.SelectedIndex + 1))
        DBList.Items.Add(DB(DBnum).desc)
        SaveVehicleDatabase()
        VehicleButtons()
    End Sub

    Private Sub AddtoProject_Click(sender As Object, e As EventArgs) Handles AddtoProject.Click
        Br.SVnum += 1
        SV(Br.SVnum) = CopyVehicle(DB(DBList.SelectedIndex + 1))
        SVList.Items.Add(SV(Br.SVnum).desc)
        VehicleButtons()
        ProjectChanged()
    End Sub

    Private Sub EditDB_Click(sender As Object, e As EventArgs) Handles EditDB.Click
        Dim i As Integer = DBList.SelectedIndex + 1
        ShowVehicle(True, i, False)
        If DBList.SelectedIndex < 0 Then
            DBList.SelectedIndex = i - 1
            SaveVehicleDatabase()
        End If
    End Sub

    Private Sub DeleteDB_Click(sender As Object, e As EventArgs) Handles DeleteDB.Click
        For i = DBList.SelectedIndex + 1 To DBnum - 1
            DB(i) = DB(i + 1)
        Next
        DB(DBnum) = Nothing
        DBnum -= 1
        SaveVehicleDatabase()
        ListVehicles()
    End Sub

    ''' <summary>
    ''' The database is kept in My.Settings.SVDB the way the development table is kept in
    ''' LdSpliceTable: for each vehicle its description, axle count, load factor index, lane flag
    ''' (-1 or 0), then the load and the distance of axles 1 to 12, every value followed by Chr(1);
    ''' My.Settings.DBnum holds the count. The settings are saved at once, so that the database is
    ''' kept however the program ends.
    ''' </summary>
    Private Sub SaveVehicleDatabase()
        Dim s As String = ""
        For k = 1 To DBnum
            s += DB(k).desc + Chr(1) + Str(DB(k).nwhls) + Chr(1) + Str(DB(k).strength) + Chr(1) + Str(CInt(DB(k).Lane)) + Chr(1)
            For i = 1 To 12
                s += Str(DB(k).pwhl(i)) + Chr(1) + Str(DB(k).wdist(i)) + Chr(1)
            Next
        Next
        My.Settings.SVDB = s
        My.Settings.DBnum = DBnum
        ' Mono saves a setting that still holds its default value as empty text, which then reads
        ' back as "" (and breaks New); so every setting is given its own value before the save.
        For Each p As System.Configuration.SettingsProperty In My.Settings.Properties
            My.Settings(p.Name) = My.Settings(p.Name)
        Next
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Reads the database SaveVehicleDatabase writes, at the start; the pages then show it and
    ''' the values of Br. Only whole records count, so the setting's default text (two quote
    ''' characters) reads as an empty database.
    ''' </summary>
    Private Sub ReadVehicleDatabase()
        Dim cells() As String = Split(My.Settings.SVDB, Chr(1))
        DBnum = 0
        For k = 1 To Math.Min(My.Settings.DBnum, 11)
            Dim c As Integer = (k - 1) * 28
            If c + 28 > cells.Length Then Exit For
            DB(k) = New SpecialVehicle
            DB(k).desc = cells(c)
            DB(k).nwhls = Val(cells(c + 1))
            DB(k).strength = Val(cells(c + 2))
            DB(k).Lane = Val(cells(c + 3)) <> 0
            For i = 1 To 12
                DB(k).pwhl(i) = Val(cells(c + 2 + 2 * i))
                DB(k).wdist(i) = Val(cells(c + 3 + 2 * i))
            Next
            DBnum = k
        Next
        ShowLoadingPages()
    End Sub

#End Region

#Region "Analysis run"
#End Region

#Region "Reinforcing layout"
#End Region

#Region "Substructure design"
#End Region

#Region "Report"
#End Region

End Class

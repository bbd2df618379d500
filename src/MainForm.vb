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
        IsAnalysisCurrent = False
        SaveToolStripButton.Enabled = True
        ShowProject()
    End Sub

    ''' <summary>
    ''' Every edit of the project's data calls this.
    ''' </summary>
    Friend Sub ProjectChanged()
        IsProjectChanged = True
        IsAnalysisCurrent = False
    End Sub

    ''' <summary>
    ''' Every page shows the project's values.
    ''' </summary>
    Private Sub ShowProject()
        ShowSupportPage()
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
#End Region

#Region "Analysis run"
    ''' <summary>
    ''' True when the last move onto the Reinforcing Layout page ran the analysis afresh, so that
    ''' the pages that follow (handled after TabControl1.Selecting) can build on new results.
    ''' </summary>
    Friend AnalysisJustRan As Boolean

    ''' <summary>
    ''' Moving on to the Reinforcing Layout page (index 7) runs the analysis when the project
    ''' changed since the last run. When it cannot run, the user is told and stays on the page.
    ''' </summary>
    Private Sub AnalysisRun_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If e.TabPageIndex <> 7 Then Exit Sub
        AnalysisJustRan = False
        If IsAnalysisCurrent Then Exit Sub
        If RunProjectAnalysis() Then AnalysisJustRan = True Else e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs the analysis with AnalysisBar showing its progress. Returns True when it ran, else
    ''' shows the reason and returns False.
    ''' </summary>
    Friend Function RunProjectAnalysis() As Boolean
        Dim msg As String
        Cursor = Cursors.WaitCursor
        msg = RunAnalysis(AnalysisBar)
        Cursor = Cursors.Default
        If msg <> "" Then
            AnalysisBar.Value = 0
            MessageBox.Show(msg, "Analysis Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function
#End Region

#Region "Reinforcing layout"
#End Region

#Region "Substructure design"
    Private ShowingSupport As Boolean

    ''' <summary>
    ''' The Substructure Design page (index 8) needs the analysis' reactions: when the project
    ''' changed since the last run, moving onto it runs the analysis first, and when that cannot
    ''' run the user stays where he was.
    ''' </summary>
    Private Sub SupportPage_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If e.TabPageIndex <> 8 Then Exit Sub
        If Not IsAnalysisCurrent AndAlso Not RunProjectAnalysis() Then
            e.Cancel = True
            Exit Sub
        End If
        ShowSupport()
    End Sub

    ''' <summary>
    ''' A new or opened project starts the page at support 1.
    ''' </summary>
    Private Sub ShowSupportPage()
        ' Mono draws no text in this bordered, padded label with the default text rendering.
        PileLayout.UseCompatibleTextRendering = True
        SupportDesign = 1
        ShowSupport()
    End Sub

    ''' <summary>
    ''' Shows support SupportDesign. With a current analysis its cap depths, pile layout and pile
    ''' loads are found afresh first.
    ''' </summary>
    Private Sub ShowSupport()
        If SupportDesign < 1 Or SupportDesign > Br.nspans + 1 Then SupportDesign = 1
        Dim s As Integer = SupportDesign
        If IsAnalysisCurrent Then
            FindCapDepths(s)
            GetPileSpa(s)
            getPileLoads(s)
        End If
        ShowingSupport = True
        TextBox27.Text = Str(Support(s).Bpos)
        TextBox30.Text = Str(Support(s).Bneg)
        TextBox28.Text = Str(Support(s).Tcentroid)
        TextBox29.Text = Str(Support(s).Bcentroid)
        TextBox31.Text = Str(Support(s).CapDrop)
        TextBox32.Text = Str(Support(s).PavementDL)
        TextBox33.Text = Str(Support(s).MinOH)
        ShearB.Text = Str(Support(s).Bv)
        Sheard.Text = Str(Support(s).dv)
        If Support(s).UseFb Then UseBMin.Checked = True Else EnterB.Checked = True
        If Support(s).UseFd Then UseDMin.Checked = True Else EnterD.Checked = True
        If Support(s).IsCap Then CapType.Checked = True Else WallType.Checked = True
        If Support(s).IsCap Then SBox1.Image = SBox2.Image Else SBox1.Image = SBox3.Image
        UseDynamic.Checked = Support(s).UseDynamic
        PileFt.SelectedIndex = PileFt.Items.IndexOf(CStr(Support(s).PileSpaFt))
        PileIn.SelectedIndex = PileIn.Items.IndexOf(CStr(Support(s).PileSpaIn))
        ShowingSupport = False
        Label53.Text = "d [+] = " & Format(Support(s).dpos, "0.00") & " Inches"
        Label54.Text = "d [-] = " & Format(Support(s).dneg, "0.00") & " Inches"
        PileLayout.Text = Support(s).nSpa & " Spaces @ " & Support(s).PileSpaFt & "'-" & Support(s).PileSpaIn & """,  Overhangs " & Format(Support(s).Overhang, "0.00") & "'"
        ExtPileLoad.Text = Format(Support(s).ExtPile, "0.00") & " Kips"
        IntPileLoad.Text = Format(Support(s).IntPile, "0.00") & " Kips"
        MinPileLoad.Text = Format(Support(s).Uplift, "0.00") & " Kips"
        If Support(s).IsDesigned Then
            SubDesigned.Text = "SUPPORT #" & s & " DESIGN ACCEPTED"
            SubDesigned.ForeColor = Color.Green
        Else
            SubDesigned.Text = "SUPPORT #" & s & " DESIGN NOT ACCEPTED"
            SubDesigned.ForeColor = Color.Red
        End If
        PrevSupport.Enabled = s > 1
        NextSupport.Enabled = s < Br.nspans + 1
    End Sub

    ''' <summary>
    ''' The cap is CapDrop deeper than the slab over the support (h as DesignCap takes it); d[+]
    ''' reaches the bottom steel and d[-] the top steel.
    ''' </summary>
    Private Sub FindCapDepths(ByVal s As Integer)
        Dim h As Single
        If s = 1 Then
            h = Support(s).CapDrop + Br.tslab(1)
        ElseIf s = Br.nspans + 1 Then
            h = Support(s).CapDrop + Br.tslab(Br.nspans)
        Else
            h = Support(s).CapDrop + SD(s, 0).h
        End If
        Support(s).dpos = h - Support(s).Bcentroid
        Support(s).dneg = h - Support(s).Tcentroid
    End Sub

    ''' <summary>
    ''' A change of the shown support: the project must be saved again and the support's design
    ''' accepted again. The superstructure analysis does not read the supports.
    ''' </summary>
    Private Sub SupportChanged()
        IsProjectChanged = True
        Support(SupportDesign).IsDesigned = False
        ShowSupport()
    End Sub

    Private Sub SupportBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox27.Validating, TextBox28.Validating, TextBox29.Validating, TextBox30.Validating, TextBox31.Validating, TextBox32.Validating, TextBox33.Validating, ShearB.Validating, Sheard.Validating
        Dim box As TextBox = CType(sender, TextBox)
        Dim v, old As Single
        Try
            v = Val(box.Text)
            With Support(SupportDesign)
                Select Case box.Name
                    Case "TextBox27" : old = .Bpos : .Bpos = v
                    Case "TextBox30" : old = .Bneg : .Bneg = v
                    Case "TextBox28" : old = .Tcentroid : .Tcentroid = v
                    Case "TextBox29" : old = .Bcentroid : .Bcentroid = v
                    Case "TextBox31" : old = .CapDrop : .CapDrop = v
                    Case "TextBox32" : old = .PavementDL : .PavementDL = v
                    Case "TextBox33" : old = .MinOH : .MinOH = v
                    Case "ShearB" : old = .Bv : .Bv = v
                    Case "Sheard" : old = .dv : .dv = v
                    Case Else : Exit Sub
                End Select
            End With
            box.Text = Str(v)
            If v <> old Then SupportChanged()
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            box.Select()
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar's buttons take no focus, so a click does not validate the box being typed in:
    ''' this lands its entry first.
    ''' </summary>
    Private Sub LandSupportEntry()
        If TypeOf ActiveControl Is TextBox Then SupportBox_Validating(ActiveControl, Nothing)
    End Sub

    ''' <summary>
    ''' The radios, the check box and the pile spacing lists are read together into the shown
    ''' support. Showing a support sets them without this.
    ''' </summary>
    Private Sub SupportChoice_Changed(sender As Object, e As EventArgs) Handles UseBMin.CheckedChanged, UseDMin.CheckedChanged, CapType.CheckedChanged, UseDynamic.CheckedChanged, PileFt.SelectedIndexChanged, PileIn.SelectedIndexChanged
        If ShowingSupport Or SupportDesign < 1 Then Exit Sub
        Try
            With Support(SupportDesign)
                .UseFb = UseBMin.Checked
                .UseFd = UseDMin.Checked
                .IsCap = CapType.Checked
                .UseDynamic = UseDynamic.Checked
                .PileSpaFt = CInt(Val(PileFt.Text))
                .PileSpaIn = CInt(Val(PileIn.Text))
            End With
            SupportChanged()
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub PrevSupport_Click(sender As Object, e As EventArgs) Handles PrevSupport.Click
        LandSupportEntry()
        If SupportDesign > 1 Then SupportDesign -= 1
        ShowSupport()
    End Sub

    Private Sub NextSupport_Click(sender As Object, e As EventArgs) Handles NextSupport.Click
        LandSupportEntry()
        If SupportDesign < Br.nspans + 1 Then SupportDesign += 1
        ShowSupport()
    End Sub

    ''' <summary>
    ''' A cap is designed (DesignCap) and accepted only when its steel is tension controlled; a
    ''' wall support is accepted with its pile loads.
    ''' </summary>
    Private Sub AcceptDesign_Click(sender As Object, e As EventArgs) Handles AcceptDesign.Click
        LandSupportEntry()
        Dim s As Integer = SupportDesign
        If Support(s).IsCap AndAlso Not DesignCap(s) Then
            MessageBox.Show("The Cap Steel Strain is Less Than 0.005 (Not Tension Controlled), Please Revise the Cap Dimensions or Pile Spacing", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Support(s).IsDesigned = True
        IsProjectChanged = True
        ShowSupport()
    End Sub

    Private Sub CopySupport_Click(sender As Object, e As EventArgs) Handles CopySupport.Click
        LandSupportEntry()
        Using frm As New Form10
            frm.FromHere.Maximum = Br.nspans + 1
            frm.ToHere.Maximum = Br.nspans + 1
            frm.ShowDialog()
            If frm.DialogReturnFlag <> 1 Then Exit Sub
            SupportDesign = CInt(frm.ToHere.Value)
            Support(SupportDesign) = Support(CInt(frm.FromHere.Value))
        End Using
        SupportChanged()
    End Sub

    Private Sub SetDefaultValues_Click(sender As Object, e As EventArgs) Handles SetDefaultValues.Click
        Using frm As New DVSubstr
            frm.ShowDialog()
        End Using
    End Sub
#End Region

#Region "Report"
    ''' <summary>
    ''' The report needs the analysis: opening the Report Page (index 9) runs it when the project
    ''' changed since the last run. When it cannot run, the user is told and stays on the page.
    ''' </summary>
    Private Sub Report_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If e.TabPageIndex <> 9 Then Exit Sub
        If Not IsAnalysisCurrent AndAlso Not RunProjectAnalysis() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Every visit of the Report Page shows the report of the project and print options as they
    ''' are now.
    ''' </summary>
    Private Sub Report_Selected(ByVal sender As Object, ByVal e As TabControlEventArgs) Handles TabControl1.Selected
        If e.TabPageIndex <> 9 Then Exit Sub
        Dim old As PdfiumViewer.PdfDocument = PdfViewer1.Document
        Cursor = Cursors.WaitCursor
        PdfViewer1.Document = PdfiumViewer.PdfDocument.Load(ReportPdf())
        Cursor = Cursors.Default
        If old IsNot Nothing Then old.Dispose()
    End Sub
#End Region

End Class

Public Class MainForm

#Region "Start, licence, toolbar and project files"

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CurrentVersion = "5.0"
        ' The longest stock reinforcing bar, 60 ft: longer main bars are spliced.
        MaxBarLength = 60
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
        ' Mono moves a label anchored neither top nor bottom up at every layout of its group box,
        ' and the texts of Label26 and Label191 follow the spans and the roadway.
        Label26.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label191.Anchor = AnchorStyles.Top Or AnchorStyles.Right

        ' The release-date check runs in the hidden, minimized HelpWindow; without a network it
        ' keeps its default date.
        Try
            HelpWindow.ShowInTaskbar = False
            HelpWindow.Show()
            HelpWindow.Hide()
        Catch
        End Try

        ' The designer's own settings raised the change handlers: nothing is edited yet.
        IsProjectChanged = False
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
        ShowDataPages()
        ShowLoadingPages()
        ShowReinforcingLayout()
        ShowSupportPage()
    End Sub

    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        SaveProject()
    End Sub

    Private Function SaveProject() As Integer
        ' The toolbar takes no focus: the entry being typed is landed first.
        ValidateChildren()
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
        ValidateChildren()
        If IsProjectChanged And Br.nspans <> 0 Then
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

    ''' <summary>
    ''' Set until a project is shown (the designer's settings raise the handlers too) and while the
    ''' pages are filled from Br, so that the radios, check boxes and Nspans do not count as edits.
    ''' </summary>
    Private FillingDataPages As Boolean = True
    ''' <summary>
    ''' The designer's picture in PBox0 is the constant depth slab's; PBox2 to PBox4 hold the
    ''' haunched types'.
    ''' </summary>
    Private FlatSlabPicture As Image

    ''' <summary>
    ''' Bridge, Slab, Material and Development pages show the project's values.
    ''' </summary>
    Private Sub ShowDataPages()
        FillingDataPages = True
        If FlatSlabPicture Is Nothing Then FlatSlabPicture = PBox0.BackgroundImage
        If Br.curspan < 1 Or Br.curspan > Br.nspans Then Br.curspan = 1
        If Br.curhaunch < 2 Or Br.curhaunch > Br.nspans Then Br.curhaunch = 2

        TextBox0.Text = Br.job
        Nspans.Value = Br.nspans
        For i = 1 To 9
            SpanBoxes(i - 1).Text = Str(Br.l(i))
        Next
        TextBox17.Text = Str(Br.Bwidth)
        TextBox18.Text = Str(Br.Rwidth)
        TextBox22.Text = Str(Br.NL)
        TextBox16.Text = Str(Br.skew)
        TextBox13.Text = Str(Br.ucc)
        TextBox12.Text = Str(Br.lcc)
        TextBox11.Text = Str(Br.twd)
        TextBox24.Text = Str(Br.TExposureFactor)
        TextBox25.Text = Str(Br.BExposureFactor)
        ShowSpans()

        Select Case Br.slabtype
            Case 2
                Dropslab.Checked = True
            Case 3
                Taperslab.Checked = True
            Case 4
                Parabolicslab.Checked = True
            Case Else
                Flatslab.Checked = True
        End Select
        AllSpans.Checked = False
        AllHaunches.Checked = False
        ShowSlab()

        TextBox10.Text = Str(Br.Fy)
        TextBox19.Text = Str(Br.Fc)
        TextBox38.Text = Str(Br.Cuwt)
        TextBox20.Text = Str(Br.Els)
        TextBox21.Text = Str(Br.Eds)
        TopEpoxy.Checked = Br.EpoxyTop
        BottomEpoxy.Checked = Br.EpoxyBottom
        If Br.ELO Then RadioButton2.Checked = True Else RadioButton1.Checked = True
        If Br.EDO Then RadioButton4.Checked = True Else RadioButton3.Checked = True
        TextBox20.Enabled = Br.ELO
        TextBox21.Enabled = Br.EDO
        LabelEc.Text = "Calculated Concrete Modulus of Elasticity" + (strs50(Br.Ec) + " (Ksi)")

        If Br.UserDevelopment Then UserLdSplice.Checked = True Else CalcLdSplice.Checked = True
        If Br.LdBarEnd Then CutBarLdfromEnd.Checked = True Else CutBarLdfromExt.Checked = True
        If Br.TopSpliceA Then TopSpliceClassA.Checked = True Else TopClassTypeB.Checked = True
        If Br.BotSpliceA Then BotSpliceClassA.Checked = True Else BotSpliceClassB.Checked = True
        CalculateLdSplice()
        FillingDataPages = False
    End Sub

    ''' <summary>
    ''' Takes what the user typed into a box into its field, in the DV forms' style: Val reads it
    ''' and Str writes the field back. A box the user did not type into (Modified) is left alone,
    ''' so neither passing through a box nor closing the window takes a stale value.
    ''' </summary>
    Private Sub TakeEntry(box As TextBox, ByRef field As Single, passes As Boolean, warning As String, caption As String)
        If Not box.Modified Then Exit Sub
        TakeValue(field, Val(box.Text), passes, warning, caption)
        box.Text = Str(field)
        box.Modified = False
    End Sub

    ''' <summary>
    ''' A changed value goes into its field when it passes the check of its twin on the DV form;
    ''' when it does not, the DV form's warning is shown and the field keeps its value.
    ''' </summary>
    Private Sub TakeValue(ByRef field As Single, value As Single, passes As Boolean, warning As String, caption As String)
        If value = field Then Exit Sub
        If passes Then
            field = value
            ProjectChanged()
        Else
            MessageBox.Show(warning, caption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub EntryError(box As TextBox)
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        box.Select()
    End Sub

    ' ---- Bridge Data Entry ----

    Private Function SpanBoxes() As TextBox()
        Return {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9}
    End Function

    ''' <summary>
    ''' Span lengths of spans 1 to nspans only can be entered. The Slab page recommends AASHTO
    ''' LRFD's minimum depth of a slab with main reinforcement parallel to traffic for the longest
    ''' span S: 1.2 (S + 10) / 30 ft for a simple span, (S + 10) / 30 ft but 0.54 ft at least when
    ''' continuous.
    ''' </summary>
    Private Sub ShowSpans()
        For i = 1 To 9
            SpanBoxes(i - 1).Enabled = i <= Br.nspans
        Next
        Label191.Text = "Design Lanes (Road/12=" & stri2(Int(Br.Rwidth / 12)) & "):"
        Dim s As Double = Br.l.Skip(1).Take(Br.nspans).DefaultIfEmpty(0).Max()
        Dim t As Double = If(Br.nspans = 1, 1.2 * (s + 10) / 30, Math.Max((s + 10) / 30, 0.54))
        Label26.Text = "Constant Depth Bridge = " & strs12(t * 12) & " (In.)"
    End Sub

    Private Sub TextBox0_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox0.Validating
        If TextBox0.Modified And TextBox0.Text <> Br.job Then
            Br.job = TextBox0.Text
            ProjectChanged()
        End If
        TextBox0.Modified = False
    End Sub

    Private Sub Nspans_ValueChanged(sender As Object, e As EventArgs) Handles Nspans.ValueChanged
        If FillingDataPages Then Exit Sub
        Br.nspans = Nspans.Value
        If Br.curspan > Br.nspans Then Br.curspan = Br.nspans
        If Br.curhaunch > Br.nspans Then Br.curhaunch = Math.Max(2, Br.nspans)
        ShowSpans()
        ShowSlab()
        ProjectChanged()
    End Sub

    Private Sub SpanBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox1.Validating, TextBox2.Validating, TextBox3.Validating, TextBox4.Validating, TextBox5.Validating, TextBox6.Validating, TextBox7.Validating, TextBox8.Validating, TextBox9.Validating
        Dim box As TextBox = sender
        Dim i As Integer = Array.IndexOf(SpanBoxes(), box) + 1
        If Not box.Modified Then Exit Sub
        Try
            Dim l As Double = Val(box.Text)
            If l <> Br.l(i) Then
                If l > 0 Then
                    Br.l(i) = l
                    ProjectChanged()
                    ShowSpans()
                Else
                    MessageBox.Show("Span Length Must be Greater than Zero", "Span Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
            box.Text = Str(Br.l(i))
            box.Modified = False
        Catch
            EntryError(box)
        End Try
    End Sub

    Private Sub TextBox17_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox17.Validating
        Try
            Dim v As Single = Val(TextBox17.Text)
            TakeEntry(TextBox17, Br.Bwidth, v >= 12 And v <= 120, "Bridge Width Must be Between 12 and 120 Feet", "Bridge Width Warning")
        Catch
            EntryError(TextBox17)
        End Try
    End Sub

    Private Sub TextBox18_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox18.Validating
        Try
            Dim v As Single = Val(TextBox18.Text)
            TakeEntry(TextBox18, Br.Rwidth, v >= 12 And v <= 120, "Roadway Width Must be Between 12 and 120 Feet", "Roadway Width Warning")
            ShowSpans()
        Catch
            EntryError(TextBox18)
        End Try
    End Sub

    Private Sub TextBox22_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox22.Validating
        Try
            Dim v As Single = Val(TextBox22.Text)
            TakeEntry(TextBox22, Br.NL, v >= 1 And v <= 10, "# of Lanes Must be Between 1 and 10", "# of Lanes Warning")
        Catch
            EntryError(TextBox22)
        End Try
    End Sub

    Private Sub TextBox16_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox16.Validating
        Try
            Dim v As Single = Val(TextBox16.Text)
            TakeEntry(TextBox16, Br.skew, v >= 0 And v <= 45, "Skew Must be Between 0 and 45 Degrees", "Skew Warning")
        Catch
            EntryError(TextBox16)
        End Try
    End Sub

    Private Sub TextBox13_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox13.Validating
        Try
            Dim v As Single = Val(TextBox13.Text)
            TakeEntry(TextBox13, Br.ucc, v >= 0.5 And v <= 5, "Upper Clear Cover Must be Between 0.5 and 5 Inches", "Cover Warning")
            CalculateLdSplice()
        Catch
            EntryError(TextBox13)
        End Try
    End Sub

    Private Sub TextBox12_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox12.Validating
        Try
            Dim v As Single = Val(TextBox12.Text)
            TakeEntry(TextBox12, Br.lcc, v >= 0.5 And v <= 5, "Lower Clear Cover Must be Between 0.5 and 5 Inches", "Cover Warning")
            CalculateLdSplice()
        Catch
            EntryError(TextBox12)
        End Try
    End Sub

    Private Sub TextBox11_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox11.Validating
        Try
            Dim v As Single = Val(TextBox11.Text)
            TakeEntry(TextBox11, Br.twd, v >= 0 And v <= Br.ucc, "Tire Wear Depth Must be Less than the Upper Clear Cover", "Warning")
        Catch
            EntryError(TextBox11)
        End Try
    End Sub

    Private Sub TextBox24_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox24.Validating
        Try
            Dim v As Single = Val(TextBox24.Text)
            TakeEntry(TextBox24, Br.TExposureFactor, v >= 0.5 And v <= 2, "Exposure Factor Must be Between 0.5 and 2.0", "Top Exposure Factor Warning")
        Catch
            EntryError(TextBox24)
        End Try
    End Sub

    Private Sub TextBox25_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox25.Validating
        Try
            Dim v As Single = Val(TextBox25.Text)
            TakeEntry(TextBox25, Br.BExposureFactor, v >= 0.5 And v <= 2, "Exposure Factor Must be Between 0.5 and 2.0", "Bottom Exposure Factor Warning")
        Catch
            EntryError(TextBox25)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Using d As New DVBridgeData
            d.ShowDialog(Me)
        End Using
    End Sub

    ' ---- Slab Data Entry ----

    ''' <summary>
    ''' Shows the slab type's picture, the current span's depth and the current support's haunch.
    ''' Haunches sit at the interior supports 2 to nspans of the haunched types 2 to 4.
    ''' </summary>
    Private Sub ShowSlab()
        Select Case Br.slabtype
            Case 2
                PBox0.BackgroundImage = PBox2.BackgroundImage
            Case 3
                PBox0.BackgroundImage = PBox3.BackgroundImage
            Case 4
                PBox0.BackgroundImage = PBox4.BackgroundImage
            Case Else
                PBox0.BackgroundImage = FlatSlabPicture
        End Select
        SlabDefn.Text = "Slab Definition - SPAN #" & Br.curspan
        TextBox23.Text = Str(Br.tslab(Br.curspan))
        PrevSpan.Enabled = Br.curspan > 1
        NextSpan.Enabled = Br.curspan < Br.nspans

        HaunchDefn.Enabled = Br.slabtype <> 1 And Br.nspans > 1
        HaunchDefn.Text = "Haunch Definition - SUPPORT #" & Br.curhaunch
        TextBox35.Text = Str(Br.transL(Br.curhaunch))
        TextBox36.Text = Str(Br.transR(Br.curhaunch))
        TextBox34.Text = Str(Br.offsetL(Br.curhaunch))
        TextBox26.Text = Str(Br.offsetR(Br.curhaunch))
        TextBox37.Text = Str(Br.sslab(Br.curhaunch))
        PrevHaunch.Enabled = Br.curhaunch > 2
        NextHaunch.Enabled = Br.curhaunch < Br.nspans
    End Sub

    Private Sub SetSlabType(slabtype As Integer)
        If FillingDataPages Then Exit Sub
        If Br.slabtype <> slabtype Then
            Br.slabtype = slabtype
            ProjectChanged()
        End If
        ShowSlab()
    End Sub

    Private Sub Flatslab_CheckedChanged(sender As Object, e As EventArgs) Handles Flatslab.CheckedChanged
        If Flatslab.Checked Then SetSlabType(1)
    End Sub

    Private Sub Dropslab_CheckedChanged(sender As Object, e As EventArgs) Handles Dropslab.CheckedChanged
        If Dropslab.Checked Then SetSlabType(2)
    End Sub

    Private Sub Taperslab_CheckedChanged(sender As Object, e As EventArgs) Handles Taperslab.CheckedChanged
        If Taperslab.Checked Then SetSlabType(3)
    End Sub

    Private Sub Parabolicslab_CheckedChanged(sender As Object, e As EventArgs) Handles Parabolicslab.CheckedChanged
        If Parabolicslab.Checked Then SetSlabType(4)
    End Sub

    Private Sub PrevSpan_Click(sender As Object, e As EventArgs) Handles PrevSpan.Click
        If Br.curspan > 1 Then Br.curspan -= 1
        ShowSlab()
    End Sub

    Private Sub NextSpan_Click(sender As Object, e As EventArgs) Handles NextSpan.Click
        If Br.curspan < Br.nspans Then Br.curspan += 1
        ShowSlab()
    End Sub

    Private Sub PrevHaunch_Click(sender As Object, e As EventArgs) Handles PrevHaunch.Click
        If Br.curhaunch > 2 Then Br.curhaunch -= 1
        ShowSlab()
    End Sub

    Private Sub NextHaunch_Click(sender As Object, e As EventArgs) Handles NextHaunch.Click
        If Br.curhaunch < Br.nspans Then Br.curhaunch += 1
        ShowSlab()
    End Sub

    ''' <summary>
    ''' While AllSpans is checked the shown depth is every span's.
    ''' </summary>
    Private Sub ApplyToAllSpans()
        If FillingDataPages Or Not AllSpans.Checked Then Exit Sub
        For i = 1 To Br.nspans
            If Br.tslab(i) <> Br.tslab(Br.curspan) Then
                Br.tslab(i) = Br.tslab(Br.curspan)
                ProjectChanged()
            End If
        Next
    End Sub

    ''' <summary>
    ''' While AllHaunches is checked the shown haunch is every interior support's.
    ''' </summary>
    Private Sub ApplyToAllHaunches()
        If FillingDataPages Or Not AllHaunches.Checked Then Exit Sub
        Dim c As Integer = Br.curhaunch
        For s = 2 To Br.nspans
            If Br.transL(s) <> Br.transL(c) Or Br.transR(s) <> Br.transR(c) Or Br.offsetL(s) <> Br.offsetL(c) Or Br.offsetR(s) <> Br.offsetR(c) Or Br.sslab(s) <> Br.sslab(c) Then
                Br.transL(s) = Br.transL(c)
                Br.transR(s) = Br.transR(c)
                Br.offsetL(s) = Br.offsetL(c)
                Br.offsetR(s) = Br.offsetR(c)
                Br.sslab(s) = Br.sslab(c)
                ProjectChanged()
            End If
        Next
    End Sub

    Private Sub AllSpans_CheckedChanged(sender As Object, e As EventArgs) Handles AllSpans.CheckedChanged
        ApplyToAllSpans()
    End Sub

    Private Sub AllHaunches_CheckedChanged(sender As Object, e As EventArgs) Handles AllHaunches.CheckedChanged
        ApplyToAllHaunches()
    End Sub

    Private Sub TextBox23_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox23.Validating
        Try
            Dim v As Single = Val(TextBox23.Text)
            TakeEntry(TextBox23, Br.tslab(Br.curspan), v > 0, "Slab Depth Must be Greater than Zero", "Slab Depth Warning")
            ApplyToAllSpans()
        Catch
            EntryError(TextBox23)
        End Try
    End Sub

    Private Sub TextBox35_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox35.Validating
        Try
            Dim v As Single = Val(TextBox35.Text)
            TakeEntry(TextBox35, Br.transL(Br.curhaunch), v > 0, "Transition Length Must be Greater than Zero", "Haunch Warning")
            ApplyToAllHaunches()
        Catch
            EntryError(TextBox35)
        End Try
    End Sub

    Private Sub TextBox36_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox36.Validating
        Try
            Dim v As Single = Val(TextBox36.Text)
            TakeEntry(TextBox36, Br.transR(Br.curhaunch), v > 0, "Transition Length Must be Greater than Zero", "Haunch Warning")
            ApplyToAllHaunches()
        Catch
            EntryError(TextBox36)
        End Try
    End Sub

    Private Sub TextBox34_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox34.Validating
        Try
            Dim v As Single = Val(TextBox34.Text)
            TakeEntry(TextBox34, Br.offsetL(Br.curhaunch), v >= 0, "Offset Length Must not be Negative", "Haunch Warning")
            ApplyToAllHaunches()
        Catch
            EntryError(TextBox34)
        End Try
    End Sub

    Private Sub TextBox26_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox26.Validating
        Try
            Dim v As Single = Val(TextBox26.Text)
            TakeEntry(TextBox26, Br.offsetR(Br.curhaunch), v >= 0, "Offset Length Must not be Negative", "Haunch Warning")
            ApplyToAllHaunches()
        Catch
            EntryError(TextBox26)
        End Try
    End Sub

    Private Sub TextBox37_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox37.Validating
        Try
            Dim v As Single = Val(TextBox37.Text)
            TakeEntry(TextBox37, Br.sslab(Br.curhaunch), v > 0, "Slab Depth Must be Greater than Zero", "Slab Depth Warning")
            ApplyToAllHaunches()
        Catch
            EntryError(TextBox37)
        End Try
    End Sub

    ' ---- Material Data Entry ----

    Private Sub TextBox10_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox10.Validating
        Try
            Dim v As Single = Val(TextBox10.Text)
            TakeEntry(TextBox10, Br.Fy, v >= 40 And v <= 100, "Fy Must be Between 40 and 100 ksi", "Steel Yield Strength Warning")
            CalculateLdSplice()
        Catch
            EntryError(TextBox10)
        End Try
    End Sub

    Private Sub TextBox19_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox19.Validating
        Try
            Dim v As Single = Val(TextBox19.Text)
            TakeEntry(TextBox19, Br.Fc, v >= 2.5 And v <= 10, "F'c Must be Between 2.5 and 10 ksi", "Concrete Strength Warning")
            LabelEc.Text = "Calculated Concrete Modulus of Elasticity" + (strs50(Br.Ec) + " (Ksi)")
            CalculateLdSplice()
        Catch
            EntryError(TextBox19)
        End Try
    End Sub

    Private Sub TextBox38_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox38.Validating
        Try
            Dim v As Single = Val(TextBox38.Text)
            TakeEntry(TextBox38, Br.Cuwt, v >= 0.135F And v <= 0.155F, "Reinforced Concrete Unit Weight Must be Between 0.135 and 0.155 kcf", "Reinforced Concrete Unit Weight Warning")
        Catch
            EntryError(TextBox38)
        End Try
    End Sub

    Private Sub TextBox20_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox20.Validating
        Try
            Dim v As Single = Val(TextBox20.Text)
            TakeEntry(TextBox20, Br.Els, v >= 1000 And v <= 8000, "E Must be Between 1000 and 8000 Ksi", "Concrete Modulus Warning")
        Catch
            EntryError(TextBox20)
        End Try
    End Sub

    Private Sub TextBox21_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox21.Validating
        Try
            Dim v As Single = Val(TextBox21.Text)
            TakeEntry(TextBox21, Br.Eds, v >= 1000 And v <= 8000, "E Must be Between 1000 and 8000 Ksi", "Concrete Modulus Warning")
        Catch
            EntryError(TextBox21)
        End Try
    End Sub

    Private Sub TopEpoxy_CheckedChanged(sender As Object, e As EventArgs) Handles TopEpoxy.CheckedChanged
        If FillingDataPages Then Exit Sub
        Br.EpoxyTop = TopEpoxy.Checked
        CalculateLdSplice()
        ProjectChanged()
    End Sub

    Private Sub BottomEpoxy_CheckedChanged(sender As Object, e As EventArgs) Handles BottomEpoxy.CheckedChanged
        If FillingDataPages Then Exit Sub
        Br.EpoxyBottom = BottomEpoxy.Checked
        CalculateLdSplice()
        ProjectChanged()
    End Sub

    ''' <summary>
    ''' Each pair fires on both buttons; only the newly checked one sets the option and its box.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If FillingDataPages Or Not RadioButton1.Checked Then Exit Sub
        Br.ELO = False
        TextBox20.Enabled = False
        ProjectChanged()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If FillingDataPages Or Not RadioButton2.Checked Then Exit Sub
        Br.ELO = True
        TextBox20.Enabled = True
        TextBox20.Select()
        ProjectChanged()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If FillingDataPages Or Not RadioButton3.Checked Then Exit Sub
        Br.EDO = False
        TextBox21.Enabled = False
        ProjectChanged()
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        If FillingDataPages Or Not RadioButton4.Checked Then Exit Sub
        Br.EDO = True
        TextBox21.Enabled = True
        TextBox21.Select()
        ProjectChanged()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Using d As New DVMaterials
            d.ShowDialog(Me)
        End Using
    End Sub

    ' ---- Reinforcing Development and Splices ----

    ''' <summary>
    ''' With calculated values the project's table is worked out by OLD___GetTB_Ld and
    ''' OLD___GetBB_Ld with the closer of the two strips' bar spacings (one table serves both), and
    ''' a splice is 1.0 Ld for class A and 1.3 Ld for class B. The table is then shown.
    ''' </summary>
    Friend Sub CalculateLdSplice()
        ' The designer defines the grids' columns only: one row per bar size 4 to 11, and one row
        ' of cover factors under each header strip of bar sizes.
        If LdSpliceTable.Rows.Count = 0 Then
            For i = 4 To 11
                LdSpliceTable.Rows.Add("#" & i)
            Next
            LamdarcTop.ColumnHeadersVisible = False
            LamdarcTop.Rows.Add(LamdarcTop.Columns(0).HeaderText)
            LamdarcBot.ColumnHeadersVisible = False
            LamdarcBot.Rows.Add(LamdarcBot.Columns(0).HeaderText)
        End If
        If Not Br.UserDevelopment Then
            For bar = 4 To 11
                Br.LdTop(bar) = OLD___GetTB_Ld(bar, Math.Min(Br.ISTSpa, Br.ESTSpa))
                Br.LdBottom(bar) = OLD___GetBB_Ld(bar, Math.Min(Br.ISBspa, Br.ESBspa))
                Br.SpliceTop(bar) = Br.LdTop(bar) * If(Br.TopSpliceA, 1.0F, 1.3F)
                Br.SpliceBottom(bar) = Br.LdBottom(bar) * If(Br.BotSpliceA, 1.0F, 1.3F)
            Next
        End If
        For bar = 4 To 11
            With LdSpliceTable.Rows(bar - 4)
                .Cells(1).Value = strs12(Br.LdTop(bar))
                .Cells(2).Value = strs12(Br.SpliceTop(bar))
                .Cells(3).Value = strs12(Br.LdBottom(bar))
                .Cells(4).Value = strs12(Br.SpliceBottom(bar))
            End With
            LamdarcTop.Rows(0).Cells(bar - 3).Value = strs12(CoverFactor(bar, Br.ucc, Math.Min(Br.ISTSpa, Br.ESTSpa)))
            LamdarcBot.Rows(0).Cells(bar - 3).Value = strs12(CoverFactor(bar, Br.lcc, Math.Min(Br.ISBspa, Br.ESBspa)))
        Next
        LdSpliceTable.ClearSelection()
        LamdarcTop.ClearSelection()
        LamdarcBot.ClearSelection()
        TopLd.ReadOnly = Not Br.UserDevelopment
        TopSplice.ReadOnly = Not Br.UserDevelopment
        BottomLd.ReadOnly = Not Br.UserDevelopment
        BottomSplice.ReadOnly = Not Br.UserDevelopment
        DeftoCurTable.Enabled = Br.UserDevelopment
    End Sub

    ''' <summary>
    ''' The cover factor λrc as OLD___GetTB_Ld and OLD___GetBB_Ld take it: bar diameter over the
    ''' smaller of cover to the bar's centre and half the bar spacing, within 0.4 to 1.0.
    ''' </summary>
    Private Function CoverFactor(bar As Integer, cover As Single, Bspa As Single) As Single
        Dim ccss As Single = cover + bardia(bar) / 2
        If ccss > Bspa / 2 Then ccss = Bspa / 2
        Return Math.Min(Math.Max(bardia(bar) / ccss, 0.4F), 1.0F)
    End Function

    Private Sub LdSplice_CheckedChanged(sender As Object, e As EventArgs) Handles CalcLdSplice.CheckedChanged, UserLdSplice.CheckedChanged
        If FillingDataPages Or Not CType(sender, RadioButton).Checked Then Exit Sub
        Br.UserDevelopment = UserLdSplice.Checked
        CalculateLdSplice()
        ProjectChanged()
    End Sub

    Private Sub CutBarLd_CheckedChanged(sender As Object, e As EventArgs) Handles CutBarLdfromEnd.CheckedChanged, CutBarLdfromExt.CheckedChanged
        If FillingDataPages Or Not CType(sender, RadioButton).Checked Then Exit Sub
        Br.LdBarEnd = CutBarLdfromEnd.Checked
        ProjectChanged()
    End Sub

    Private Sub TopSplice_CheckedChanged(sender As Object, e As EventArgs) Handles TopSpliceClassA.CheckedChanged, TopClassTypeB.CheckedChanged
        If FillingDataPages Or Not CType(sender, RadioButton).Checked Then Exit Sub
        Br.TopSpliceA = TopSpliceClassA.Checked
        CalculateLdSplice()
        ProjectChanged()
    End Sub

    Private Sub BotSplice_CheckedChanged(sender As Object, e As EventArgs) Handles BotSpliceClassA.CheckedChanged, BotSpliceClassB.CheckedChanged
        If FillingDataPages Or Not CType(sender, RadioButton).Checked Then Exit Sub
        Br.BotSpliceA = BotSpliceClassA.Checked
        CalculateLdSplice()
        ProjectChanged()
    End Sub

    ''' <summary>
    ''' A user defined table takes each edited cell into its field (columns Top Ld, Top Splice,
    ''' Bottom Ld, Bottom Splice; rows bar sizes 4 to 11).
    ''' </summary>
    Private Sub LdSpliceTable_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles LdSpliceTable.CellEndEdit
        Try
            Dim bar As Integer = e.RowIndex + 4
            Dim v As Single = Val(CStr(LdSpliceTable.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
            Dim passes As Boolean = v > 0
            Const warning As String = "Development and Splice Lengths Must be Greater than Zero"
            Select Case e.ColumnIndex
                Case 1
                    TakeValue(Br.LdTop(bar), v, passes, warning, "Development Length Warning")
                Case 2
                    TakeValue(Br.SpliceTop(bar), v, passes, warning, "Splice Length Warning")
                Case 3
                    TakeValue(Br.LdBottom(bar), v, passes, warning, "Development Length Warning")
                Case 4
                    TakeValue(Br.SpliceBottom(bar), v, passes, warning, "Splice Length Warning")
            End Select
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        CalculateLdSplice()
    End Sub

    Private Sub DeftoCurTable_Click(sender As Object, e As EventArgs) Handles DeftoCurTable.Click
        DefaultLdSpliceTable()
        CalculateLdSplice()
        ProjectChanged()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Using d As New DVDevelopment
            d.ShowDialog(Me)
        End Using
    End Sub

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
    ''' Only what the user typed is taken (TakeEntry).
    ''' </summary>
    Private Sub TakeLoading(box As TextBox, ByRef field As Single, low As Single, high As Single, warning As String, caption As String)
        Try
            Dim v As Single = Val(box.Text)
            TakeEntry(box, field, v >= low And v <= high, warning, caption)
        Catch
            EntryError(box)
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
    ''' <summary>
    ''' The largest bar the layouts use before they narrow the spacing (mb of ResetBottomBars_I).
    ''' </summary>
    Private Const LayoutMaxBar As Integer = 8
    Private LayoutZoom As Single = 1
    ''' <summary>
    ''' The spans (SpanKey) the bars were laid out for: bars laid out for other spans are laid out
    ''' again.
    ''' </summary>
    Private LayoutSpans As String
    ''' <summary>
    ''' True while the check points and rating factors are those of the current analysis.
    ''' </summary>
    Private BarsChecked As Boolean

    Private Sub ShowReinforcingLayout()
        BarsChecked = False
        InteriorStripLayout = True
        LayoutZoom = 1
        LayoutSpans = SpanKey()
    End Sub

    Private Function SpanKey() As String
        Return String.Join(",", Br.l.Take(Br.nspans + 1))
    End Function

    ''' <summary>
    ''' Leaving a page after a data change: the bars must be checked again with the next analysis.
    ''' </summary>
    Private Sub ReinforcingLayout_Deselecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl1.Deselecting
        If Not IsAnalysisCurrent Then BarsChecked = False
    End Sub

    ''' <summary>
    ''' On the Reinforcing Layout page, after AnalysisRun_Selecting (and on the Substructure and
    ''' Report pages, after the analysis they run, before the report is made): a new analysis lays
    ''' the bars out the first time (and when the spans changed), else keeps them, and checks them.
    ''' </summary>
    Private Sub ReinforcingLayout_Selected(ByVal sender As Object, ByVal e As TabControlEventArgs) Handles TabControl1.Selected
        If e.TabPageIndex < 7 Or Not IsAnalysisCurrent Then Exit Sub
        If Not BarsChecked Then
            If Br.IsFirstPass Or LayoutSpans <> SpanKey() Then
                Cursor = Cursors.WaitCursor
                ResetBottomBars_I(LayoutMaxBar)
                ResetBottomBars_E(LayoutMaxBar)
                ResetTopBars(True, LayoutMaxBar)
                ResetTopBars(False, LayoutMaxBar)
                CalculateLdSplice()
                For Each isIS In {True, False}
                    SpliceLongBars(isIS, True)
                    SpliceLongBars(isIS, False)
                Next
                Cursor = Cursors.Default
                Br.IsFirstPass = False
                LayoutSpans = SpanKey()
                IsProjectChanged = True
            End If
            CheckBars()
            BarsChecked = True
        End If
        If e.TabPageIndex <> 7 Then Exit Sub
        ShowSpacing()
        SetScroll()
        IStripPic.Invalidate()
    End Sub

    ''' <summary>
    ''' Section checks, then load rating, of both strips for the bars as they are, with the
    ''' development table of their spacings.
    ''' </summary>
    Private Sub CheckBars()
        CalculateLdSplice()
        For i = 1 To Br.nspans
            SpanSegmentData_I(i)
            SpanSegmentData_E(i)
        Next
        get_AsDist()
        BottomSectionCheck_I()
        TopSectionCheck_I()
        BottomSectionCheck_E()
        TopSectionCheck_E()
        BottomRatingCheck_I()
        TopRatingCheck_I()
        BottomRatingCheck_E()
        TopRatingCheck_E()
    End Sub

    ''' <summary>
    ''' After every change of the bars: the checks run again and the picture is drawn again. The
    ''' loads do not change with the bars, so the analysis stays current.
    ''' </summary>
    Private Sub BarsChanged()
        CheckBars()
        IsProjectChanged = True
        ShowSpacing()
        IStripPic.Invalidate()
    End Sub

    Private Function BarSpacing(ByVal top As Boolean) As Single
        If top Then Return If(InteriorStripLayout, Br.ISTSpa, Br.ESTSpa)
        Return If(InteriorStripLayout, Br.ISBspa, Br.ESBspa)
    End Function

    Private Sub ShowSpacing()
        InteriorStrip.Checked = InteriorStripLayout
        ExteriorStrip.Checked = Not InteriorStripLayout
        TBarSpaButton.Text = "Top Bar Spacing = " & strs13(BarSpacing(True)) & """"
        BBarSpaButton.Text = "Bottom Bar Spacing = " & strs13(BarSpacing(False)) & """"
    End Sub

    Private Sub Strip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InteriorStrip.Click, ExteriorStrip.Click
        InteriorStripLayout = sender Is InteriorStrip
        DesignDisplay.Visible = False
        ShowSpacing()
        IStripPic.Invalidate()
    End Sub

    Private Sub Zoom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomIn.Click, ZoomOut.Click
        Dim f As Single = If(sender Is ZoomIn, 2, 0.5)
        Dim v As Integer
        If LayoutZoom * f < 1 Or LayoutZoom * f > 16 Then Exit Sub
        ' The middle of the picture stays where it is.
        v = CInt((IScroll.Value + IScroll.LargeChange / 2) * f - IScroll.LargeChange / 2)
        LayoutZoom *= f
        SetScroll()
        IScroll.Value = Math.Max(0, Math.Min(v, IScroll.Maximum - IScroll.LargeChange + 1))
        IStripPic.Invalidate()
    End Sub

    ''' <summary>
    ''' IScroll pans the zoomed bridge across the picture, less its 40 pixel margins.
    ''' </summary>
    Private Sub SetScroll()
        Dim w As Integer = Math.Max(1, IStripPic.ClientSize.Width - 80)
        IScroll.LargeChange = w
        IScroll.Maximum = CInt(w * LayoutZoom) - 1
        IScroll.Value = Math.Min(IScroll.Value, IScroll.Maximum - w + 1)
    End Sub

    Private Sub IStripPic_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles IStripPic.Resize
        SetScroll()
        IStripPic.Invalidate()
    End Sub

    Private Sub IScroll_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles IScroll.ValueChanged
        IStripPic.Invalidate()
    End Sub

    ''' <summary>
    ''' Feet from the left end of the bridge of point x of span i.
    ''' </summary>
    Private Function BridgeX(ByVal i As Integer, ByVal x As Single) As Single
        For n = 1 To i - 1
            x += Br.l(n)
        Next
        Return x
    End Function

    ''' <summary>
    ''' The picture's x of a point bx feet from the left end of the bridge (Xsize pixels for the
    ''' whole bridge, scrolled XLeft pixels).
    ''' </summary>
    Private Function SX(ByVal bx As Single) As Single
        Return CSng(40 + bx * Xsize / bridgel - XLeft)
    End Function

    ''' <summary>
    ''' The check points of the shown strip where the picture marks them: the top ones just above
    ''' the slab (Ymin), the bottom ones just below it (Ymax); each with its span.
    ''' </summary>
    Private Function LayoutCheckPoints() As List(Of Tuple(Of PointF, Integer, SectionCheckPoint))
        Dim pts As New List(Of Tuple(Of PointF, Integer, SectionCheckPoint))
        Dim p(,) As SectionCheckPoint, n() As Integer
        For t = 0 To 1
            p = If(t = 0, If(InteriorStripLayout, ISTSCP, ESTSCP), If(InteriorStripLayout, ISBSCP, ESBSCP))
            n = If(t = 0, If(InteriorStripLayout, nISTSCP, nESTSCP), If(InteriorStripLayout, nISBSCP, nESBSCP))
            For i = 1 To Br.nspans
                For j = 1 To n(i)
                    pts.Add(Tuple.Create(New PointF(SX(BridgeX(i, p(i, j).X)), If(t = 0, Ymin - 8, Ymax + 8)), i, p(i, j)))
                Next
            Next
        Next
        Return pts
    End Function

    ''' <summary>
    ''' Draws the shown strip: the slab profile from the section depths on its supports, the top
    ''' bars above it and the bottom bars below it (main bars nearest, then splice bars, then cut
    ''' bars), each with its size and the stations of its ends, and the check points (green where
    ''' the provided steel and spacing suffice). Each bar keeps where it was drawn in AtX1, AtX2
    ''' and AtY for the clicks.
    ''' </summary>
    Private Sub IStripPic_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles IStripPic.Paint
        If Not IsAnalysisCurrent Or Br.nspans < 1 Or bridgel <= 0 Then Exit Sub
        Dim g As Graphics = e.Graphics, f As New Font("Arial", 8)
        Dim lane() As Integer = {20, 92, 68, 44, 68, 44}
        Dim barPen() As Pen = {New Pen(Color.Blue, 2), New Pen(Color.DarkGreen, 2), New Pen(Color.Purple, 2)}
        Dim b = StripBars(InteriorStripLayout)
        Dim slab As New List(Of PointF), hmax As Single, s As String, ok As Boolean

        Xsize = CInt((IStripPic.ClientSize.Width - 80) * LayoutZoom)
        XLeft = IScroll.Value
        For i = 1 To Br.nspans
            For j = 0 To 14
                hmax = Math.Max(hmax, SD(i, j).h)
            Next
        Next
        Vscale = IStripPic.ClientSize.Height / 5 / hmax
        Ymin = CInt((IStripPic.ClientSize.Height - hmax * Vscale) / 2)
        Ymax = CInt(Ymin + hmax * Vscale)
        g.DrawString(If(InteriorStripLayout, InteriorStrip.Text, ExteriorStrip.Text), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 8, 8)

        For i = 1 To Br.nspans
            For j = 0 To 14
                slab.Add(New PointF(SX(BridgeX(i, SD(i, j).x)), Ymin + SD(i, j).h * Vscale))
            Next
            g.DrawString("Span " & i & " = " & strs12(Br.l(i)) & " Ft.", f, Brushes.Black, SX(BridgeX(i, Br.l(i) / 2)) - 35, Ymax + 114)
        Next
        g.FillPolygon(Brushes.Gainsboro, slab.Concat({New PointF(SX(bridgel), Ymin), New PointF(SX(0), Ymin)}).ToArray)
        g.DrawPolygon(Pens.Black, slab.Concat({New PointF(SX(bridgel), Ymin), New PointF(SX(0), Ymin)}).ToArray)
        For j = 0 To Br.nspans
            Dim p = slab(Math.Min(15 * j, slab.Count - 1))
            g.FillPolygon(Brushes.Black, {p, New PointF(p.X - 7, p.Y + 12), New PointF(p.X + 7, p.Y + 12)})
        Next

        For k = 0 To 11
            For i = If(k < 6, 2, 1) To If(k < 6, Math.Max(2, Br.nspans), Br.nspans)
                With b(k)(i)
                    If .Bar > 0 Then
                        ' A top bar's X1 lies on span i-1, and so does a left splice's X2.
                        .AtX1 = SX(BridgeX(If(k < 4, i - 1, i), .X1))
                        .AtX2 = SX(BridgeX(If(k = 2 Or k = 3, i - 1, i), .X2))
                        .AtY = If(k < 6, Ymin - lane(k), Ymax + lane(k - 6))
                        g.DrawLine(barPen(Math.Min(k Mod 6, 2)), .AtX1, .AtY, .AtX2, .AtY)
                        g.DrawLine(barPen(Math.Min(k Mod 6, 2)), .AtX1, .AtY - 4, .AtX1, .AtY + 4)
                        g.DrawLine(barPen(Math.Min(k Mod 6, 2)), .AtX2, .AtY - 4, .AtX2, .AtY + 4)
                        g.DrawString("#" & .Bar, f, Brushes.Black, (.AtX1 + .AtX2) / 2 - 8, .AtY - 15)
                        g.DrawString(strs12(.X1), f, Brushes.Black, .AtX1 + 2, .AtY + 1)
                        s = strs12(.X2)
                        g.DrawString(s, f, Brushes.Black, .AtX2 - g.MeasureString(s, f).Width - 2, .AtY + 1)
                    End If
                End With
            Next
        Next

        ' A cut bar can end where the bars left just give the required area; 0.0001 sq. in. is
        ' below the round-off of that equality.
        For Each c In LayoutCheckPoints()
            ok = c.Item3.AsP >= c.Item3.AsR - 0.0001 And (c.Item3.Smax <= 0 Or c.Item3.Sprov <= c.Item3.Smax)
            g.FillEllipse(If(ok, Brushes.Green, Brushes.Red), c.Item1.X - 3, c.Item1.Y - 3, 6, 6)
        Next
    End Sub

    ''' <summary>
    ''' DesignDisplay shows the required and provided steel of the check point under the mouse.
    ''' </summary>
    Private Sub IStripPic_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles IStripPic.MouseMove
        For Each c In LayoutCheckPoints()
            If Math.Abs(e.X - c.Item1.X) <= 4 And Math.Abs(e.Y - c.Item1.Y) <= 6 Then
                With c.Item3
                    DesignDisplay.Text = "Span " & c.Item2 & " at " & strs12(.X) & " Ft." & vbCrLf &
                        "As Required = " & strs12(.AsR) & " Sq. In." & vbCrLf & "As Provided = " & strs12(.AsP) & " Sq. In." &
                        If(.Smax > 0, vbCrLf & "Bar Spacing = " & strs12(.Sprov) & " In., Max. = " & strs12(.Smax) & " In.", "")
                End With
                DesignDisplay.Location = New Point(Math.Max(0, Math.Min(e.X + 12, ISPanel.Width - DesignDisplay.Width)), e.Y + 12)
                DesignDisplay.Visible = True
                Exit Sub
            End If
        Next
        DesignDisplay.Visible = False
    End Sub

    Private Sub IStripPic_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles IStripPic.MouseLeave
        DesignDisplay.Visible = False
    End Sub

    ''' <summary>
    ''' A click on a bar of the shown strip edits it: a main bar in Form9, a cut bar in Form1, a
    ''' splice bar in Form5.
    ''' </summary>
    Friend Sub IStripPic_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles IStripPic.MouseClick
        Dim b = StripBars(InteriorStripLayout)
        For k = 0 To 11
            For i = If(k < 6, 2, 1) To If(k < 6, Math.Max(2, Br.nspans), Br.nspans)
                If b(k)(i).Bar > 0 AndAlso Math.Abs(e.Y - b(k)(i).AtY) <= 4 AndAlso e.X >= b(k)(i).AtX1 - 2 AndAlso e.X <= b(k)(i).AtX2 + 2 Then
                    Select Case k Mod 6
                        Case 0
                            EditMainBar(b(k), i, k < 6)
                        Case 1
                            EditCutBar(b(k), i, k < 6)
                        Case Else
                            EditSpliceBar(b, k, i)
                    End Select
                    Exit Sub
                End If
            Next
        Next
    End Sub

    Private Sub EditMainBar(ByVal bars() As V_Slab_5_Data.Reinforcing_5, ByVal i As Integer, ByVal top As Boolean)
        Using f As New Form9
            f.Text = If(top, "Edit Top Bar", "Edit Bottom Bar")
            f.BarSize.SelectedIndex = bars(i).Bar - 4
            f.ShowDialog(Me)
            If f.DialogReturnFlag <> 1 Or f.BarSize.SelectedIndex < 0 Or f.BarSize.SelectedIndex > 7 Then Exit Sub
            bars(i).Bar = f.BarSize.SelectedIndex + 4
        End Using
        BarsChanged()
    End Sub

    ''' <summary>
    ''' Form1 edits a cut bar over support i (top: X1 on span i-1, X2 on span i) or in span i; a
    ''' new size gets its own extensions, as the layout gives them.
    ''' </summary>
    Private Sub EditCutBar(ByVal bars() As V_Slab_5_Data.Reinforcing_5, ByVal i As Integer, ByVal top As Boolean)
        Dim DE(,,) As design_summary = If(InteriorStripLayout, DE_I, DE_E)
        Dim bar As Integer = bars(i).Bar
        Using f As New Form1
            f.isTop = If(top, -1, 0)
            f.isIS = If(InteriorStripLayout, -1, 0)
            f.i = i
            f.Text = "Edit Cut Bar - " & If(top, "SUPPORT #", "SPAN #") & i
            f.SLabel.Text = "from Left Support of Span #" & If(top, i - 1, i)
            f.ELabel.Text = "from Left Support of Span #" & i
            f.BarSize.SelectedIndex = bar - 4
            f.StartCut.Text = strs13(bars(i).X1)
            f.EndCut.Text = strs13(bars(i).X2)
            f.RebarEff.Value = bars(i).Reff
            f.BarL.Text = "Bar Length =" & strs33(bars(i).L) & " Ft."
            f.ShowDialog(Me)
            If f.DialogReturnFlag <> 1 Then Exit Sub
            If f.BarSize.SelectedIndex >= 0 And f.BarSize.SelectedIndex < 8 Then bars(i).Bar = f.BarSize.SelectedIndex + 4
            bars(i).X1 = Val(f.StartCut.Text)
            bars(i).X2 = Val(f.EndCut.Text)
            bars(i).Reff = f.RebarEff.Value
        End Using
        bars(i).L = BarLength(bars(i), top, i)
        If bars(i).Bar <> bar And top Then
            bars(i).ext1 = get_negext(i - 1, DE(bars(i).Bar - 4, i - 1, 7).dneg, bardia(bars(i).Bar))
            bars(i).ext2 = get_negext(i, DE(bars(i).Bar - 4, i, 7).dneg, bardia(bars(i).Bar))
        ElseIf bars(i).Bar <> bar Then
            bars(i).ext1 = get_posext(i, DE(bars(i).Bar - 4, i, 7).dpos, bardia(bars(i).Bar))
            bars(i).ext2 = bars(i).ext1
        End If
        BarsChanged()
    End Sub

    ''' <summary>
    ''' Form5 edits splice bar k (StripBars order) of support or span i, or deletes it (an outer
    ''' splice L1 or R1 then takes the inner one's place); ChainBars places the chain again. Its
    ''' laps must fit: an outer bar's lap within what the inner bar has left past its own lap
    ''' (DialogReturnFlag 1 on entry), an inner bar's own lap within its length past the outer
    ''' bar's lap.
    ''' </summary>
    Private Sub EditSpliceBar(ByVal b As V_Slab_5_Data.Reinforcing_5()(), ByVal k As Integer, ByVal i As Integer)
        Dim top As Boolean = k < 6
        Dim outer As Boolean = k Mod 2 = 0
        Dim mate() As V_Slab_5_Data.Reinforcing_5 = b(If(outer, k + 1, k - 1))
        Using f As New Form5
            f.IsTopBar = If(top, -1, 0)
            f.DialogReturnFlag = If(outer And mate(i).Bar > 0, 1, 0)
            SpliceL = If(outer, If(mate(i).Bar > 0, mate(i).L - mate(i).Splice, 0), mate(i).Splice)
            f.Text = "Edit Splice Bar - " & If(top, "SUPPORT #", "SPAN #") & i
            For n = 4 To 11
                f.LdSpliceTable.Rows.Add("#" & n, Br.SpliceTop(n), Br.SpliceBottom(n))
            Next
            f.BarSize.SelectedIndex = b(k)(i).Bar - 4
            f.RebarEff.Value = b(k)(i).Reff
            f.BarLength.Text = strs13(b(k)(i).L)
            f.SpliceLength.Text = strs13(b(k)(i).Splice)
            f.ShowDialog(Me)
            Select Case f.DialogReturnFlag
                Case 1
                    If f.BarSize.SelectedIndex >= 0 And f.BarSize.SelectedIndex < 8 Then b(k)(i).Bar = f.BarSize.SelectedIndex + 4
                    b(k)(i).Reff = f.RebarEff.Value
                    b(k)(i).L = Val(f.BarLength.Text)
                    b(k)(i).Splice = Val(f.SpliceLength.Text)
                Case 2
                    If outer And mate(i).Bar > 0 Then
                        b(k)(i) = mate(i)
                        mate(i).Bar = 0
                    Else
                        b(k)(i).Bar = 0
                    End If
                Case Else
                    Exit Sub
            End Select
        End Using
        ChainBars(b, top, i)
        BarsChanged()
    End Sub

    Private Sub BarSpaButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TBarSpaButton.Click, BBarSpaButton.Click
        Dim top As Boolean = sender Is TBarSpaButton
        Dim spa As Single
        Using f As New Form7
            f.Text = CType(sender, ToolStripButton).ToolTipText
            f.BarSpa.Text = strs13(BarSpacing(top))
            f.ShowDialog(Me)
            If f.DialogReturnFlag <> 1 Then Exit Sub
            spa = Val(f.BarSpa.Text)
        End Using
        If top And InteriorStripLayout Then
            Br.ISTSpa = spa
        ElseIf top Then
            Br.ESTSpa = spa
        ElseIf InteriorStripLayout Then
            Br.ISBspa = spa
        Else
            Br.ESBspa = spa
        End If
        BarsChanged()
    End Sub

    Private Sub CopyBars_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyBars.Click, MirrorBars.Click
        Dim top As Boolean, fr, t As Integer
        Using f As New Form8
            f.IsCopy = If(sender Is CopyBars, -1, 0)
            f.ShowDialog(Me)
            If f.DialogReturnFlag <> 1 Then Exit Sub
            top = f.TopBars.Checked
            fr = CInt(f.FromHere.Value)
            t = CInt(f.ToHere.Value)
        End Using
        CopyStripBars(StripBars(InteriorStripLayout), top, fr, t, sender Is CopyBars)
        BarsChanged()
    End Sub

    ''' <summary>
    ''' Copies, or mirrors left for right, the top bars of support fr onto support t, or the bottom
    ''' bars of span fr onto span t: the sizes, lengths and laps of the main and splice bars, which
    ''' ChainBars places, and the cut bar at the same distances from the support (top) or from the
    ''' ends of the span.
    ''' </summary>
    Private Sub CopyStripBars(ByVal b As V_Slab_5_Data.Reinforcing_5()(), ByVal top As Boolean, ByVal fr As Integer, ByVal t As Integer, ByVal copy As Boolean)
        Dim m As Integer = If(top, 0, 6)
        Dim dest() As Integer = If(copy, {0, 1, 2, 3, 4, 5}, {0, 1, 4, 5, 2, 3})
        Dim c As V_Slab_5_Data.Reinforcing_5 = b(m + 1)(fr)
        Dim x1 As Single = c.X1
        For k = 0 To 5
            If k <> 1 Then b(m + dest(k))(t) = b(m + k)(fr)
        Next
        ChainBars(b, top, t)
        If top Then
            c.X1 = Br.l(t - 1) - If(copy, Br.l(fr - 1) - x1, c.X2)
            If Not copy Then c.X2 = Br.l(fr - 1) - x1
        ElseIf Not copy Then
            c.X1 = Br.l(t) - c.X2
            c.X2 = Br.l(t) - x1
        End If
        If Not copy Then
            x1 = c.ext1
            c.ext1 = c.ext2
            c.ext2 = x1
        End If
        c.L = BarLength(c, top, t)
        b(m + 1)(t) = c
    End Sub

    Private Sub InteriorToExterior_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InteriorToExterior.Click, ExteriorToInterior.Click
        Dim toES As Boolean = sender Is InteriorToExterior
        Dim src = StripBars(toES), dst = StripBars(Not toES)
        If MessageBox.Show("This will Overwrite the " & If(toES, "Exterior", "Interior") & " Strip Reinforcing Layout. Do you Want to Continue?", "Overwrite Reinforcing Layout Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        For k = 0 To 11
            Array.Copy(src(k), dst(k), src(k).Length)
        Next
        If toES Then
            Br.ESTSpa = Br.ISTSpa
            Br.ESBspa = Br.ISBspa
        Else
            Br.ISTSpa = Br.ESTSpa
            Br.ISBspa = Br.ESBspa
        End If
        BarsChanged()
    End Sub

    Private Sub ResetBars_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetTop.Click, ResetBottom.Click
        Cursor = Cursors.WaitCursor
        If sender Is ResetTop Then
            ResetTopBars(InteriorStripLayout, LayoutMaxBar)
        ElseIf InteriorStripLayout Then
            ResetBottomBars_I(LayoutMaxBar)
        Else
            ResetBottomBars_E(LayoutMaxBar)
        End If
        CalculateLdSplice()
        SpliceLongBars(InteriorStripLayout, sender Is ResetTop)
        Cursor = Cursors.Default
        BarsChanged()
    End Sub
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

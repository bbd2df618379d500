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
        ShowDataPages()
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
    ''' Span lengths of spans 1 to nspans only can be entered.
    ''' </summary>
    Private Sub ShowSpans()
        For i = 1 To 9
            SpanBoxes(i - 1).Enabled = i <= Br.nspans
        Next
        Label191.Text = "Design Lanes (Road/12=" & stri2(Int(Br.Rwidth / 12)) & "):"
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
        SlabDefn.Text = "Slab Definition - SPAN #" & CStr(Br.curspan)
        TextBox23.Text = Str(Br.tslab(Br.curspan))
        PrevSpan.Enabled = Br.curspan > 1
        NextSpan.Enabled = Br.curspan < Br.nspans

        HaunchDefn.Enabled = Br.slabtype <> 1 And Br.nspans > 1
        HaunchDefn.Text = "Haunch Definition - SUPPORT #" & CStr(Br.curhaunch)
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
            TakeEntry(TextBox38, Br.Cuwt, v >= 0.135 And v <= 0.155, "Reinforced Concrete Unit Weight Must be Between 0.135 and 0.155 kcf", "Reinforced Concrete Unit Weight Warning")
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
        ReadLdSpliceTable()
        For i = 4 To 11
            Br.LdTop(i) = LdSplice(i, 0)
            Br.SpliceTop(i) = LdSplice(i, 1)
            Br.LdBottom(i) = LdSplice(i, 2)
            Br.SpliceBottom(i) = LdSplice(i, 3)
        Next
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

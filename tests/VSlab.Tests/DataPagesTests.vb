''' <summary>
''' Bridge, Slab, Material and Development pages of the main window.
''' </summary>
Public Class DataPagesTests

    ''' <summary>Types into a box (which marks it Modified) and leaves it for another control.</summary>
    Private Shared Sub Enter(box As TextBox, text As String, nextControl As Control)
        ' Focus is taken first so that the move to nextControl below is a real focus change.
        ' WinForms raises Leave and Validating on the box only when focus leaves it, and a control
        ' on a hidden form cannot take focus, which is why NewProject shows the form.
        box.Focus()
        box.Text = text
        ' Assigning Text from code leaves Modified false in WinForms, so it is set by hand for the
        ' handlers that check it.
        box.Modified = True
        nextControl.Focus()
    End Sub

    ''' <summary>
    ''' Every test starts from this: the shown form with the project reset by the New button. Each
    ''' test closes the form in Finally, so the My.Forms default instance it reads is a fresh form
    ''' next time.
    ''' </summary>
    Private Shared Function NewProject() As MainForm
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        f.NewToolStripButton.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub BridgePageWritesTheProject()
        Dim f = NewProject()
        Try
            ' Span length boxes are enabled only up to the span count: at 3 spans span 3's box is
            ' on and span 4's is off. A new project leaves span 2's box off.
            Assert.False(f.TextBox2.Enabled)
            ' The span count reaches Br.nspans as soon as the value changes, without leaving the
            ' control.
            f.Nspans.Value = 3
            Assert.Equal(3, Br.nspans)
            Assert.True(f.TextBox3.Enabled)
            Assert.False(f.TextBox4.Enabled)
            Enter(f.TextBox0, "Bridge Page", f.TextBox2)
            ' TextBox2 is span 2's length (Br.l, a Double) and TextBox18 the road width
            ' (Br.Rwidth, a Single).
            Enter(f.TextBox2, "52.5", f.TextBox18)
            Enter(f.TextBox18, "38", f.TextBox17)
            Assert.Equal("Bridge Page", Br.job)
            Assert.Equal(52.5, Br.l(2))
            Assert.Equal(38.0F, Br.Rwidth)
            ' The label is worked from the road width: 38/12 = 3.17, whose leading 3 the check
            ' matches.
            Assert.Contains("Road/12= 3", f.Label191.Text)
            Assert.True(IsProjectChanged)

            Dim width As Single = Br.Bwidth
            ' Answering returns the texts of the message boxes shown while the action runs. A bad
            ' width is refused and the old value kept.
            Dim seen = Answering(Sub() Enter(f.TextBox17, "abc", f.TextBox16))
            Assert.Equal("Bridge Width Must be Between 12 and 120 Feet", seen.Single())
            Assert.Equal(width, Br.Bwidth)
            ' VB's Str puts a space before a non-negative number, so the box is compared with Str
            ' of the kept width, not its plain text.
            Assert.Equal(Str(width), f.TextBox17.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SlabPageRecommendsTheMinimumDepthOfTheLongestSpan()
        Dim f = NewProject()
        Try
            f.Nspans.Value = 1
            ' The expected depths agree with 1.2(S+10)/30 ft for one span, 1.2 x 40/30 = 1.6 ft =
            ' 19.20 in. For continuous spans they agree with (S+10)/30 ft on the longest span,
            ' 50/30 ft = 20.00 in.
            Enter(f.TextBox1, "30", f.TextBox0)
            Assert.Equal("Constant Depth Bridge = 19.20 (In.)", f.Label26.Text)
            f.Nspans.Value = 3
            ' Span 1 keeps 30 ft, so 40 ft in span 2 is the longest span.
            Enter(f.TextBox2, "40", f.TextBox3)
            Enter(f.TextBox3, "30", f.TextBox0)
            Assert.Equal("Constant Depth Bridge = 20.00 (In.)", f.Label26.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SlabPageStepsSpansAndHaunches()
        Dim f = NewProject()
        Try
            f.TabControl1.SelectedTab = f.TabPage2
            f.Nspans.Value = 3
            ' Haunch controls are enabled only for the tapered slab (slabtype 3), and the flat
            ' slab at the end turns them off again.
            Assert.False(f.HaunchDefn.Enabled)
            f.Taperslab.Checked = True
            Assert.Equal(3, Br.slabtype)
            Assert.True(f.HaunchDefn.Enabled)
            Assert.Same(f.PBox3.BackgroundImage, f.PBox0.BackgroundImage)

            ' TextBox23 is the current span's depth: 18 goes to span 1 before NextSpan moves to
            ' span 2.
            Enter(f.TextBox23, "18", f.TextBox35)
            f.NextSpan.PerformClick()
            Assert.Equal(2, Br.curspan)
            Assert.Equal("Slab Definition - SPAN #2", f.SlabDefn.Text)
            Enter(f.TextBox23, "20", f.AllSpans)
            f.AllSpans.Checked = True
            ' Element 0 is unused by these 1-based arrays and stays 0. AllSpans copies the current
            ' span's 20 over every span, span 1's 18 included.
            Assert.Equal({0.0F, 20.0F, 20.0F, 20.0F}, Br.tslab.Take(4).ToArray())

            ' A single click reaches support 3.
            f.NextHaunch.PerformClick()
            Assert.Equal(3, Br.curhaunch)
            Assert.Equal("Haunch Definition - SUPPORT #3", f.HaunchDefn.Text)
            ' TextBox35 is the haunch length (Br.transL) and TextBox37 the haunch depth (Br.sslab)
            ' of the current support.
            Enter(f.TextBox35, "8", f.TextBox37)
            Enter(f.TextBox37, "30", f.TextBox26)
            Dim seen = Answering(Sub() Enter(f.TextBox37, "abc", f.TextBox26))
            Assert.Equal("Slab Depth Must be Greater than Zero", seen.Single())
            Assert.Equal(8.0F, Br.transL(3))
            Assert.Equal(30.0F, Br.sslab(3))
            ' AllHaunches copies support 3's values to the other supports, checked here on support
            ' 2.
            f.AllHaunches.Checked = True
            Assert.Equal(8.0F, Br.transL(2))
            Assert.Equal(30.0F, Br.sslab(2))
            f.PrevHaunch.PerformClick()
            ' PrevHaunch loads support 2 into the boxes, written in Str's format with a leading
            ' space.
            Assert.Equal(" 8", f.TextBox35.Text)

            f.Flatslab.Checked = True
            Assert.Equal(1, Br.slabtype)
            Assert.False(f.HaunchDefn.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MaterialPageWritesTheProject()
        Dim f = NewProject()
        Try
            f.TabControl1.SelectedTab = f.TabPage3
            ' TextBox19 is f'c in ksi.
            Enter(f.TextBox19, "5", f.TextBox38)
            Assert.Equal(5.0F, Br.Fc)
            ' The upper limit itself is taken.
            Assert.Empty(Answering(Sub() Enter(f.TextBox38, "0.155", f.TextBox19)))
            Assert.Equal(0.155F, Br.Cuwt)
            ' The label follows Ec = 1820 sqrt(f'c): for 5 ksi about 4070, as strs50 formats it.
            Assert.Contains(strs50(1820 * Math.Sqrt(5)), f.LabelEc.Text)
            Dim fy As Single = Br.Fy
            ' TextBox10 is Fy. Bad text brings the message and leaves Br.Fy as it was.
            Dim seen = Answering(Sub() Enter(f.TextBox10, "abc", f.TextBox38))
            Assert.Equal("Fy Must be Between 40 and 100 ksi", seen.Single())
            Assert.Equal(fy, Br.Fy)

            ' RadioButton2 turns ELO on and opens TextBox20 for Els, and RadioButton1 turns both
            ' off.
            f.RadioButton2.Checked = True
            Assert.True(Br.ELO)
            Assert.True(f.TextBox20.Enabled)
            Enter(f.TextBox20, "4000", f.TextBox38)
            Assert.Equal(4000.0F, Br.Els)
            f.RadioButton1.Checked = True
            Assert.False(Br.ELO)
            Assert.False(f.TextBox20.Enabled)
            ' Toggling from the current value makes the check hold whatever the stored default is.
            f.TopEpoxy.Checked = Not Br.EpoxyTop
            Assert.Equal(f.TopEpoxy.Checked, Br.EpoxyTop)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DevelopmentPageTakesUserTableAndDefaults()
        ' The stored table is kept because the dialog's Save below overwrites it, and Finally puts
        ' it back.
        Dim table As String = V_Slab.My.Settings.LdSpliceTable
        Dim f = NewProject()
        Try
            f.TabControl1.SelectedTab = f.TabPage4
            ' Grid row r holds bar #r+4, so the 8 rows are bars #4 to #11. Column 1 is the top Ld
            ' and column 3 the bottom Ld.
            Assert.Equal(8, f.LdSpliceTable.Rows.Count)
            Assert.False(f.DeftoCurTable.Enabled)
            f.UserLdSplice.Checked = True
            Assert.True(Br.UserDevelopment)
            Assert.True(f.DeftoCurTable.Enabled)

            ' Row 1, column 3 is bar #5's bottom Ld.
            f.LdSpliceTable.CurrentCell = f.LdSpliceTable.Rows(1).Cells(3)
            f.LdSpliceTable.BeginEdit(True)
            f.LdSpliceTable.EditingControl.Text = "4.5"
            f.LdSpliceTable.EndEdit()
            Assert.Equal(4.5F, Br.LdBottom(5))
            ' Bad text in the same cell brings a message and keeps 4.5.
            f.LdSpliceTable.BeginEdit(True)
            f.LdSpliceTable.EditingControl.Text = "abc"
            Dim seen = Answering(Sub() f.LdSpliceTable.EndEdit())
            Assert.Contains("Greater than Zero", seen.Single())
            Assert.Equal(4.5F, Br.LdBottom(5))

            f.CutBarLdfromExt.Checked = True
            Assert.False(Br.LdBarEnd)

            ' Set Default Values: its Button3 copies the project's table (after a Yes), and Save
            ' stores it.
            Answering(Sub() f.Button8.PerformClick(),
                      Sub(d As Form)
                          Dim dv As DVDevelopment = d
                          dv.Button3.PerformClick()
                          dv.Button1.PerformClick()
                      End Sub,
                      Sub(m As Form) Press(m, "Yes"))
            ' The setting is read back into LdSplice, where bar #5's saved 4.5 appears at (5, 2).
            ReadLdSpliceTable()
            Assert.Equal(4.5F, LdSplice(5, 2))

            ' Overwriting the project's value shows that DeftoCurTable copies the saved 4.5 back,
            ' and the grid shows it to two decimals.
            Br.LdBottom(5) = 1
            f.DeftoCurTable.PerformClick()
            Assert.Equal(4.5F, Br.LdBottom(5))
            Assert.Equal("4.50", f.LdSpliceTable.Rows(1).Cells(3).Value)
        Finally
            f.Close()
            ' Restoring and rereading the setting keeps the saved defaults from reaching other
            ' tests.
            V_Slab.My.Settings.LdSpliceTable = table
            ReadLdSpliceTable()
        End Try
    End Sub

    ''' <summary>
    ''' AASHTO development length 2.4 db fy / sqrt(f'c) times the cover factor (0.4 to 1.0), top
    ''' bars 1.3, epoxy 1.2 or 1.5 (top product at most 1.7), at least 1 ft; class A splice 1.0 Ld,
    ''' class B 1.3 Ld. Fy 60, f'c 4, covers 2.5 and 1 in., bars at 6 in.
    ''' </summary>
    <Fact>
    Public Sub CalculatedTableFollowsCoverEpoxyAndSpliceClass()
        Dim f = NewProject()
        Try
            f.TabControl1.SelectedTab = f.TabPage4
            f.UserLdSplice.Checked = True
            f.CalcLdSplice.Checked = True
            Br.Fy = 60 : Br.Fc = 4 : Br.ucc = 2.5 : Br.lcc = 1
            f.TopEpoxy.Checked = False
            f.BottomEpoxy.Checked = False
            f.TopClassTypeB.Checked = True
            f.BotSpliceClassA.Checked = True
            ' The Br fields above are written directly, not through the page's boxes, so the table
            ' is computed by calling CalculateLdSplice directly.
            f.CalculateLdSplice()
            ' #8 top: cover factor 1/3 -> 0.4, 2.4*1*30*0.4*1.3/12 = 3.12 ft, class B 4.056 ft.
            Assert.Equal(3.12F, Br.LdTop(8), 3)
            Assert.Equal(4.056F, Br.SpliceTop(8), 3)
            ' #8 bottom: cover factor 1/1.5, 2.4*1*30*(2/3)/12 = 4.0 ft, class A 4.0 ft.
            Assert.Equal(4.0F, Br.LdBottom(8), 3)
            Assert.Equal(4.0F, Br.SpliceBottom(8), 3)
            ' Row 4 is bar #8, column 1 its top Ld, to two decimals.
            Assert.Equal("3.12", f.LdSpliceTable.Rows(4).Cells(1).Value)
            ' The bottom cover factor 2/3 shows as 0.67.
            Assert.Equal("0.67", f.LamdarcBot.Rows(0).Cells(5).Value)
            ' #4 top: 2.4*0.5*30*0.4*1.3/12 = 1.56 ft; epoxy with good cover and spacing 1.2*1.3.
            Assert.Equal(1.56F, Br.LdTop(4), 3)
            ' Checking the box recomputes at once: 1.56 x 1.2 = 1.872 ft.
            f.TopEpoxy.Checked = True
            Assert.Equal(1.872F, Br.LdTop(4), 3)
            ' #11 top epoxy: cover factor 1.41/3 = 0.47; cover 2.5 < 3*1.41, so 1.3*1.5 capped at 1.7.
            Assert.Equal(2.4F * 1.41F * 30 * 0.47F * 1.7F / 12, Br.LdTop(11), 3)
        Finally
            f.Close()
        End Try
    End Sub

End Class

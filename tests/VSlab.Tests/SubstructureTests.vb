''' <summary>
''' The Substructure Design page: each support's inputs, pile loads, cap design and copy.
''' </summary>
Public Class SubstructureTests

    ' A new project (the New button) of two spans of a 15 in. flat slab, the first 30 ft long.
    Private Shared Sub NewTwoSpanProject(ByVal f As MainForm, ByVal l2 As Single)
        ' These values are set after the New click, so they are what the next page change finds in
        ' the shared Br record. Spans are numbered from 1; span 1 is always 30 ft, and l2 sets
        ' span 2.
        f.NewToolStripButton.PerformClick()
        Br.nspans = 2
        Br.l(1) = 30 : Br.l(2) = l2
        Br.tslab(1) = 15 : Br.tslab(2) = 15
        Br.skew = 0
    End Sub

    ' The two-span project with 30 ft spans, on the Substructure Design page at support s.
    Private Shared Sub OnSupport(ByVal f As MainForm, ByVal s As Integer)
        NewTwoSpanProject(f, 30)
        ' Index 8 is the Substructure Design page (TabPage8), which opens on support 1. One
        ' NextSupport click moves it to support 2; any s other than 2 stays on support 1.
        f.TabControl1.SelectedIndex = 8
        If s = 2 Then f.NextSupport.PerformClick()
    End Sub

    ' Types into a box and leaves it, as the user does.
    Private Shared Sub Enter(ByVal f As MainForm, ByVal box As TextBox, ByVal text As String)
        ' Focus goes into the box and then out to PileFt, a list used here only as a focus target,
        ' so the box is left as a user's tab would leave it. The tests rely on this to have the
        ' typed text stored in the support.
        box.Select()
        box.Text = text
        f.PileFt.Select()
    End Sub

    <Fact>
    Public Sub PageRunsTheAnalysisAndCloserPilesCarryLess()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            ' A span 2 of 0 ft makes the page refuse the change with one message and show TabPage1
            ' instead.
            NewTwoSpanProject(f, 0)
            Dim seen = Answering(Sub() f.TabControl1.SelectedIndex = 8)
            Assert.Equal("Span 2 Length Must be Greater Than 0 Feet, Please Revise the Bridge Data", seen.Single())
            Assert.Same(f.TabPage1, f.TabControl1.SelectedTab)

            ' With span 2 given a length, the same selection succeeds, and the analysis is current
            ' as soon as the page is shown.
            Br.l(2) = 30
            f.TabControl1.SelectedIndex = 8
            Assert.Same(f.TabPage8, f.TabControl1.SelectedTab)
            Assert.True(IsAnalysisCurrent)
            f.NextSupport.PerformClick()
            Assert.Equal(2, SupportDesign)
            ' Piles at 8 ft give the base loads kept in ext and int. The labels show each load
            ' with two decimals and " Kips".
            f.PileFt.SelectedIndex = f.PileFt.Items.IndexOf("8")
            Dim ext = Support(2).ExtPile, int = Support(2).IntPile
            Assert.Equal(Format(int, "0.00") & " Kips", f.IntPileLoad.Text)
            ' Changing the spacing recomputes at once: at 4 ft each pile carries less, the
            ' exterior pile still carries some load, and the layout text starts with the count of
            ' 4'-0" spaces.
            f.PileFt.SelectedIndex = f.PileFt.Items.IndexOf("4")
            Assert.Equal(4, Support(2).PileSpaFt)
            Assert.True(Support(2).ExtPile < ext And Support(2).IntPile < int And Support(2).ExtPile > 0)
            Assert.Equal(Format(Support(2).ExtPile, "0.00") & " Kips", f.ExtPileLoad.Text)
            Assert.StartsWith(Support(2).nSpa & " Spaces @ 4'-0""", f.PileLayout.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InputsReachTheShownSupport()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            OnSupport(f, 2)
            ' TextBox27, 30, 28, 29, 32 and 33 feed Bpos, Bneg, Tcentroid, Bcentroid, PavementDL
            ' and MinOH in that order, and ShearB and Sheard feed Bv and dv.
            Enter(f, f.TextBox27, "36") : Enter(f, f.TextBox30, "40")
            Enter(f, f.TextBox28, "5") : Enter(f, f.TextBox29, "3")
            Enter(f, f.TextBox32, "1.5") : Enter(f, f.TextBox33, "2")
            ' Checking EnterB, EnterD and WallType is asserted below to leave UseFb, UseFd and
            ' IsCap all false.
            f.EnterB.Checked = True : f.EnterD.Checked = True
            Enter(f, f.ShearB, "20") : Enter(f, f.Sheard, "22")
            f.WallType.Checked = True
            f.UseDynamic.Checked = True
            ' The test expects the selected index itself, 6, to be stored as PileSpaIn.
            f.PileIn.SelectedIndex = 6
            ' Typed, then a toolbar click: the entry still lands on support 2.
            f.TextBox31.Select()
            ' TextBox31 is not left through Enter. The PrevSupport click alone must commit 24 to
            ' support 2 before the page switches to support 1.
            f.TextBox31.Text = "24"
            f.PrevSupport.PerformClick()
            With Support(2)
                ' The 36.0F literal makes the array Single, so the integer literals widen and the
                ' array compares element by element with the fields.
                Assert.Equal({36.0F, 40, 5, 3, 24, 1.5F, 2, 20, 22}, {.Bpos, .Bneg, .Tcentroid, .Bcentroid, .CapDrop, .PavementDL, .MinOH, .Bv, .dv})
                Assert.False(.UseFb Or .UseFd Or .IsCap)
                Assert.True(.UseDynamic)
                Assert.Equal(6, .PileSpaIn)
                ' h = 24 + 15 over the pier.
                Assert.Equal(36.0F, .dpos)
                ' With h = 39, subtracting Bcentroid 3 gives d[+] = 36, and subtracting Tcentroid
                ' 5 gives d[-] = 34.
                Assert.Equal(34.0F, .dneg)
            End With
            Assert.Equal(1, SupportDesign)
            ' Support 1's unedited cap drop is shown with a leading space in place of a sign.
            Assert.Equal(" 18", f.TextBox31.Text)
            f.NextSupport.PerformClick()
            Assert.Equal("d [+] = 36.00 Inches", f.Label53.Text)
            Assert.Same(f.SBox3.Image, f.SBox1.Image)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CapThatDesignCapRejectsIsNotAccepted()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            OnSupport(f, 2)
            ' Piles 12 ft apart under a 12 in. wide cap 3 in. deep: the steel needed has no
            ' solution (NaN), which must not pass as a design.
            f.PileFt.SelectedIndex = f.PileFt.Items.IndexOf("12")
            ' TextBox31, TextBox27 and TextBox30 are the cap drop and the two widths.
            Enter(f, f.TextBox31, "3") : Enter(f, f.TextBox27, "12") : Enter(f, f.TextBox30, "12")
            ' The failed design shows one message naming strain, leaves IsDesigned false and sets
            ' the status label.
            Dim seen = Answering(Sub() f.AcceptDesign.PerformClick())
            Assert.Contains("Strain", seen.Single())
            Assert.False(Support(2).IsDesigned)
            Assert.Equal("SUPPORT #2 DESIGN NOT ACCEPTED", f.SubDesigned.Text)

            Enter(f, f.TextBox31, "36")
            seen = Answering(Sub() f.AcceptDesign.PerformClick())
            Assert.Empty(seen)
            Assert.True(Support(2).IsDesigned)
            ' Had NaN got through, both the Aspos and Av checks would fail, since every comparison
            ' with NaN is false.
            Assert.True(Support(2).Aspos > 0 And Support(2).Av >= 0 And Support(2).Av < 10)
            Assert.Equal("SUPPORT #2 DESIGN ACCEPTED", f.SubDesigned.Text)
            ' Changing PavementDL after acceptance drops the accepted state.
            Enter(f, f.TextBox32, "0.5")
            Assert.False(Support(2).IsDesigned)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CopySupportCopiesOneSupportOntoAnother()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        ' most is filled inside the Form10 answer while that dialog is open.
        Dim most As Decimal
        f.Show()
        Try
            OnSupport(f, 1)
            ' Support 1 is given a 30 in. drop and accepted, so the copy has a designed source;
            ' any message from that accept is not checked.
            Enter(f, f.TextBox31, "30")
            Answering(Sub() f.AcceptDesign.PerformClick())
            ' Answers are used in turn: the first fills and confirms Form10, and the second
            ' presses Yes on the overwrite question, whose text is seen(1).
            Dim seen = Answering(Sub() f.CopySupport.PerformClick(),
                                 Sub(d As Form)
                                     Dim frm = CType(d, Form10)
                                     most = frm.ToHere.Maximum
                                     frm.FromHere.Value = 1 : frm.ToHere.Value = 3
                                     ' Ok asks again with a message box: answered by the next turn.
                                     frm.Ok.PerformClick()
                                 End Sub,
                                 Sub(d As Form) Press(d, "Yes"))
            ' For two spans, the ToHere limit of 3 equals the number of the last support.
            Assert.Equal(3D, most)
            Assert.Contains("Overwrite", seen(1))
            ' The copy brings the 30 in. drop to support 3 but not the accepted state, and the
            ' page then shows support 3.
            Assert.Equal(30.0F, Support(3).CapDrop)
            Assert.True(Support(1).IsDesigned)
            Assert.False(Support(3).IsDesigned)
            Assert.Equal(3, SupportDesign)
            Assert.Equal(" 30", f.TextBox31.Text)
        Finally
            f.Close()
        End Try
    End Sub

End Class

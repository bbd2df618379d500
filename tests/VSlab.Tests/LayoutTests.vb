''' <summary>
''' The Reinforcing Layout page: first layout, bar edits, bar spacing, copies between strips and
''' the load rating of the strips.
''' </summary>
Public Class LayoutTests

    ' A new two-span project of 30 ft spans and 15 in. flat slabs (with special vehicles SV(1) to
    ' SV(svnum)), shown on the Reinforcing Layout page (or another page) after its analysis.
    Private Shared Function LayoutPage(Optional svnum As Integer = 0, Optional page As Integer = 7) As MainForm
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        NewVSlab()
        Br.SVnum = svnum
        Br.nspans = 2
        For i = 1 To 2
            Br.l(i) = 30 : Br.tslab(i) = 15
        Next
        Br.skew = 0
        IsAnalysisCurrent = False
        f.TabControl1.SelectedIndex = 6
        f.TabControl1.SelectedIndex = page
        f.InteriorStrip.PerformClick()
        f.IStripPic.Refresh()
        Return f
    End Function

    ' Within round-off, as the picture marks the check points.
    Private Shared Sub AssertProvidedMeetsRequired(p(,) As SectionCheckPoint, n() As Integer)
        For i = 1 To Br.nspans
            Assert.True(n(i) > 0)
            For j = 1 To n(i)
                Assert.True(p(i, j).AsP >= p(i, j).AsR - 0.0001, $"span {i} at {p(i, j).X}: {p(i, j).AsP} < {p(i, j).AsR}")
            Next
        Next
    End Sub

    <Fact>
    Public Sub FirstLayoutProvidesTheRequiredSteelAtEveryCheckPoint()
        Dim f = LayoutPage()
        Try
            Assert.False(Br.IsFirstPass)
            For Each b In {StripBars(True), StripBars(False)}
                Assert.InRange(b(0)(2).Bar, 4, 11)
                Assert.InRange(b(6)(1).Bar, 4, 11)
                ' Top cut bars stop within the spans next to the support, bottom ones within the span.
                Assert.InRange(b(1)(2).X1, 0.01, 29.99)
                Assert.InRange(b(1)(2).X2, 0.01, 29.99)
                Assert.InRange(b(7)(2).X1, 0.01, b(7)(2).X2 - 0.01)
            Next
            AssertProvidedMeetsRequired(ISTSCP, nISTSCP)
            AssertProvidedMeetsRequired(ISBSCP, nISBSCP)
            AssertProvidedMeetsRequired(ESTSCP, nESTSCP)
            AssertProvidedMeetsRequired(ESBSCP, nESBSCP)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReportOpenedBeforeTheLayoutPageShowsTheLaidOutBars()
        Dim f = LayoutPage(page:=9)
        Try
            Assert.False(Br.IsFirstPass)
            Dim d = f.PdfViewer1.Document
            ' The report lists the top cut bar as laid out: size, X1, X2.
            Dim c = Br.ISTBcut(2)
            Assert.Contains("#" & c.Bar & " " & strs12(c.X1) & " " & strs12(c.X2), String.Join(vbLf, Enumerable.Range(0, d.PageCount).Select(Function(p) d.GetPdfText(p))))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClickedCutBarIsEditedAndCheckedWhereItWasMoved()
        Dim f = LayoutPage()
        Try
            Dim c = Br.ISTBcut(2)
            Dim click As New MouseEventArgs(MouseButtons.Left, 1, CInt((c.AtX1 + c.AtX2) / 2), CInt(c.AtY), 0)
            Answering(Sub() f.IStripPic_MouseClick(f.IStripPic, click),
                      Sub(d)
                          Dim cut = CType(d, Form1)
                          Assert.Equal("Edit Cut Bar - SUPPORT #2", cut.Text)
                          cut.StartCut.Text = "28"
                          cut.EndCut.Text = "8"
                          Press(cut, "Ok")
                      End Sub)
            Assert.Equal(28, Br.ISTBcut(2).X1)
            Assert.Equal(8, Br.ISTBcut(2).X2)
            Assert.Equal(10, Br.ISTBcut(2).L)
            Assert.True(IsProjectChanged)
            ' Cut short over span 1 the main bars alone no longer carry the moment past the cut.
            Dim atCut = Enumerable.Range(1, nISTSCP(1)).Select(Function(j) ISTSCP(1, j)).Single(Function(p) Math.Abs(p.X - 28 - c.ext1) < 0.001)
            Assert.True(atCut.AsP < atCut.AsR)
            Assert.Contains(Enumerable.Range(1, nISTSCP(2)).Select(Function(j) ISTSCP(2, j).X), Function(x) Math.Abs(x - 8 + c.ext2) < 0.001)

            ' A later analysis keeps the edited bar and checks it again.
            f.TabControl1.SelectedIndex = 6
            Br.tslab(1) = 16
            f.ProjectChanged()
            f.TabControl1.SelectedIndex = 7
            Assert.True(f.AnalysisJustRan)
            Assert.Equal(28, Br.ISTBcut(2).X1)
            Assert.NotEqual(atCut.AsR, Enumerable.Range(1, nISTSCP(1)).Select(Function(j) ISTSCP(1, j)).Single(Function(p) Math.Abs(p.X - atCut.X) < 0.001).AsR)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClickedSpliceBarIsLengthenedThenDeleted()
        Dim f = LayoutPage()
        Try
            ' A 10 ft splice bar at the right end of span 1, lapped 2 ft on the main bar.
            Br.ISBBspliceR1(1) = New V_Slab_5_Data.Reinforcing_5 With {.Bar = 8, .Reff = 100, .L = 10, .Splice = 2}
            ChainBars(StripBars(True), False, 1)
            Assert.Equal(22, Br.ISBBMain(1).X2)
            f.IStripPic.Refresh()
            Dim r = Br.ISBBspliceR1(1)
            Dim click As New MouseEventArgs(MouseButtons.Left, 1, CInt((r.AtX1 + r.AtX2) / 2), CInt(r.AtY), 0)
            ' The 2 ft lap is shorter than the table's splice: its warning is answered Yes.
            Answering(Sub() f.IStripPic_MouseClick(f.IStripPic, click), Sub(d)
                                                                           CType(d, Form5).BarLength.Text = "12"
                                                                           Press(d, "Ok")
                                                                       End Sub, Sub(m) Press(m, "Yes"))
            Assert.Equal(18, Br.ISBBspliceR1(1).X1)
            Assert.Equal(20, Br.ISBBMain(1).X2)
            Assert.Contains(Enumerable.Range(1, nISBSCP(1)).Select(Function(j) ISBSCP(1, j).X), Function(x) x = 20)

            f.IStripPic.Refresh()
            Answering(Sub() f.IStripPic_MouseClick(f.IStripPic, click), Sub(d) Press(d, "Delete Bar"))
            Assert.Equal(0, Br.ISBBspliceR1(1).Bar)
            Assert.Equal(30, Br.ISBBMain(1).X2)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MainBarsLongerThanTheLongestBarAreSplicedAtTheirEnds()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        NewVSlab()
        Br.nspans = 2
        For i = 1 To 2
            Br.l(i) = 85 : Br.tslab(i) = 38
        Next
        IsAnalysisCurrent = False
        Try
            f.TabControl1.SelectedIndex = 6
            f.TabControl1.SelectedIndex = 7
            For Each b In {StripBars(True), StripBars(False)}
                ' 170 ft over support 2 takes L1 to R2, 85 ft in a span L1 and R1, all of one length.
                Assert.Equal({True, True, True, True}, {2, 3, 4, 5}.Select(Function(k) b(k)(2).Bar = b(0)(2).Bar).ToArray())
                Assert.Equal({True, False, True, False}, {8, 9, 10, 11}.Select(Function(k) b(k)(1).Bar > 0).ToArray())
                Assert.Equal(b(8)(1).L, b(6)(1).L, 3)
                Assert.Equal(Br.SpliceBottom(b(6)(1).Bar), b(8)(1).Splice)
                For Each k In {0, 2, 3, 4, 5, 6, 8, 10}
                    Assert.InRange(b(k)(2 - k \ 6).L, 1, MaxBarLength)
                Next
            Next
            AssertProvidedMeetsRequired(ISBSCP, nISBSCP)
            ' Reset Bottom lays the spliced bars out again.
            Br.ISBBspliceR1(1).Bar = 0 : ChainBars(StripBars(True), False, 1)
            f.InteriorStrip.PerformClick()
            f.ResetBottom.PerformClick()
            Assert.True(Br.ISBBspliceR1(1).Bar > 0 And Br.ISBBMain(1).L <= MaxBarLength)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BarSpacingOutsideOneToEighteenInchesIsRefused()
        Dim f = LayoutPage()
        Try
            Dim spa = Br.ISTSpa
            Dim seen = Answering(Sub() f.TBarSpaButton.PerformClick(),
                                 Sub(d)
                                     ' Ok, its warning answered, then Cancel.
                                     CType(d, Form7).BarSpa.Text = "20"
                                     Press(d, "Ok")
                                     Press(d, "Cancel")
                                 End Sub)
            Assert.Equal("Bar Spacing must be Between 1 Inch and 18 Inches", seen(1))
            Assert.Equal(spa, Br.ISTSpa)

            Answering(Sub() f.TBarSpaButton.PerformClick(), Sub(d)
                                                                 CType(d, Form7).BarSpa.Text = "4.5"
                                                                 Press(d, "Ok")
                                                             End Sub)
            Assert.Equal(4.5, Br.ISTSpa)
            Assert.Equal("Top Bar Spacing = 4.500""", f.TBarSpaButton.Text)
            Assert.Equal(4.5 * 2, ISTSCP(1, 1).Sprov)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InteriorBarsCopiedToTheExteriorStripAreCheckedThere()
        Dim f = LayoutPage()
        Try
            Br.ISBBMain(1).Bar = 11
            Dim seen = Answering(Sub() f.InteriorToExterior.PerformClick(), Sub(d) Press(d, "Yes"))
            Assert.Contains("Overwrite the Exterior Strip", seen.Single())
            Assert.Equal(11, Br.ESBBMain(1).Bar)
            Assert.Equal(Br.ISTBcut(2).X1, Br.ESTBcut(2).X1)
            Assert.Equal(Br.ISBspa, Br.ESBspa)
            For j = 1 To nESBSCP(1)
                Assert.True(ESBSCP(1, j).AsP >= AsBar(11) * 6 / Br.ESBspa)
            Next
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub StripsAreRatedForHL93AndTheSpecialVehicle()
        SV(1) = New SpecialVehicle With {.desc = "Three Axles", .nwhls = 3}
        SV(1).pwhl(1) = 10 : SV(1).pwhl(2) = 20 : SV(1).pwhl(3) = 20
        SV(1).wdist(2) = 14 : SV(1).wdist(3) = 28
        V_Slab.My.Settings.LR_Fatigue = 1
        Dim f = LayoutPage(1)
        Try
            ' Rows 1 and 2 are HL-93 (inventory and operating), row 3 the special vehicle.
            For Each row In {1, 3}
                Assert.InRange(Enumerable.Range(1, nISLR_B(row, 1)).Min(Function(j) ISLR_B(row, 1, j).RF), 0.5, 5)
                Assert.InRange(Enumerable.Range(1, nESLR_T(row, 2)).Min(Function(j) ESLR_T(row, 2, j).RF), 0.5, 5)
            Next
            ' No live moment at the end support.
            Assert.Equal(0, ISLR_B(3, 1, 1).X)
            Assert.Equal(99, ISLR_B(3, 1, 1).RF)
            ' Under a reversed fatigue moment the bottom bars lie in the compression zone of the
            ' top steel's section: their stress follows the moment, whatever their own area.
            Dim reversed = Enumerable.Range(1, nISBR_Fatigue(1)).Select(Function(j) ISBR_Fatigue(1, j)).Where(Function(p) p.Mfneg < 0 AndAlso p.Fsmax > 0).ToList()
            Assert.True(reversed.Select(Function(p) p.AsEff).Distinct().Count() > 1)
            For Each p In reversed
                Assert.Equal(reversed(0).Fsmin / reversed(0).Mfneg, p.Fsmin / p.Mfneg, 6)
            Next
        Finally
            V_Slab.My.Settings.LR_Fatigue = 0
            f.Close()
            SV(1) = Nothing
            Br.SVnum = 0
        End Try
    End Sub

End Class

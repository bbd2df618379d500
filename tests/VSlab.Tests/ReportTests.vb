''' <summary>
''' The Report Page: the report of the project as a PDF in PdfViewer1.
''' </summary>
Public Class ReportTests

    ' A two-span project of a 15 in. flat slab, analysed, its bars laid out, checked and rated by
    ' the routines the Reinforcing Layout page runs (bottom bars by ResetBottomBars, #8 top main
    ' and cut bars over support 2 with the cut placed by FindTBCut), and supports 1 and 2
    ' designed, support 1 accepted.
    Private Shared Sub RatedProject()
        ' The Reinforcing Layout routines are called directly instead of visiting that page, so
        ' the test fixes the bar sizes and the cut bars over support 2.
        NewVSlab()
        Br.nspans = 2
        For i = 1 To 2
            Br.l(i) = 30 : Br.tslab(i) = 15
        Next
        Br.skew = 0
        ' An empty string from RunAnalysis means no data error was reported; every step below uses
        ' its results.
        Assert.Equal("", RunAnalysis())
        ResetBottomBars_I(8)
        ResetBottomBars_E(8)
        For Each b In {Br.ISTBMain, Br.ISTBcut, Br.ESTBMain, Br.ESTBcut}
            ' Top main and cut bars over support 2 both start as full-span #8 bars from 0 to 30.
            b(2).Bar = 8 : b(2).Reff = 100 : b(2).X1 = 0 : b(2).X2 = 30
        Next
        For Each b In {Br.ISTBcut, Br.ESTBcut}
            ' Cut bars then run from 30 - Ld in span 1 to Ld in span 2 before FindTBCut places the
            ' cut; were GetTB_Ld(8) 6, X1 = 24 and X2 = 6.
            b(2).X1 = 30 - GetTB_Ld(8) : b(2).X2 = GetTB_Ld(8)
        Next
        setTopBarSections_I()
        setTopBarSections_E()
        FindTBCut_I(2)
        FindTBCut_E(2)
        For i = 1 To 2
            SpanSegmentData_I(i)
            SpanSegmentData_E(i)
        Next
        ' The section and rating checks read the span segment data and steel distribution, so
        ' these run first.
        get_AsDist()
        BottomSectionCheck_I() : TopSectionCheck_I() : BottomSectionCheck_E() : TopSectionCheck_E()
        BottomRatingCheck_I() : TopRatingCheck_I() : BottomRatingCheck_E() : TopRatingCheck_E()
        For s = 1 To 2
            ' The depths to the steel, as the Substructure page sets them.
            Support(s).dpos = 15 + Support(s).CapDrop - Support(s).Bcentroid
            Support(s).dneg = 15 + Support(s).CapDrop - Support(s).Tcentroid
            Support(s).UseFb = True : Support(s).UseFd = True
            ' Pile spacing, then pile loads, then the cap design, which must succeed for each
            ' support.
            GetPileSpa(s)
            getPileLoads(s)
            Assert.True(DesignCap(s))
        Next
        ' Only support 1 is accepted; support 2 is designed but not accepted.
        Support(1).IsDesigned = True
    End Sub

    Private Shared Function ReportText(ByVal f As MainForm) As String
        Dim d = f.PdfViewer1.Document
        ' All pages joined by line feeds, so a phrase on any page can be found.
        Return String.Join(vbLf, Enumerable.Range(0, d.PageCount).Select(Function(p) d.GetPdfText(p)))
    End Function

    <Fact>
    Public Sub ReportPageShowsTheRatingFactorsAndOnlyAcceptedSupports()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            RatedProject()
            f.TabControl1.SelectedIndex = 9
            Dim text = ReportText(f)
            Dim rf = Enumerable.Range(1, nISLR_B(1, 1)).Min(Function(k) ISLR_B(1, 1, k).RF)
            Assert.InRange(rf, 0.1, 20)
            ' The summary row under Inventory shows span 1 and the lowest factor to two decimals.
            Assert.Contains("Inventory" & vbCrLf & "1 " & Format(rf, "0.00") & " ", text)
            Assert.Contains("Accepted Design of Support #1", text)
            Assert.Contains(Format(Support(1).ExtPile, "0.00"), text)
            Assert.DoesNotContain("Accepted Design of Support #2", text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AcceptedSupportsFollowTheProjectAndAWallPrintsNoCapDesign()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            RatedProject()
            ' Support 2 becomes an accepted wall, so it is listed but prints no cap design.
            Support(2).IsCap = False : Support(2).IsDesigned = True
            Dim ext As Single = Support(1).ExtPile, mu As Single = Support(1).Mupos
            ' A heavier wearing surface, the Substructure page not visited again.
            Br.fws += 25 : f.ProjectChanged()
            f.TabControl1.SelectedIndex = 9
            Dim text = ReportText(f)
            ' The accepted cap of support 1 is designed again for the heavier load without a visit
            ' to the Substructure page.
            Assert.True(Support(1).ExtPile > ext And Support(1).Mupos > mu And Support(1).IsDesigned)
            Assert.Contains(Format(Support(1).ExtPile, "0.00"), text)
            Assert.Contains("Accepted Design of Support #2", text)
            ' Two pieces means Mu+ (K-Ft) appears once, from support 1's cap alone.
            Assert.Equal(2, text.Split({"Mu+ (K-Ft)"}, StringSplitOptions.None).Length)

            ' A cap the changed project fails is no longer accepted.
            Support(1).PileSpaFt = 12 : Support(1).CapDrop = 3 : Support(1).Bpos = 12 : Support(1).Bneg = 12
            ' The next analysis designs the cap again with these values, and since it fails,
            ' support 1 is no longer accepted.
            Assert.Equal("", RunAnalysis())
            Assert.False(Support(1).IsDesigned)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SuppressingDetailedHL93LeavesItOutOnTheNextVisit()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        Dim keep As Boolean = V_Slab.My.Settings.Suppress_HL
        f.Show()
        Try
            RatedProject()
            ' The setting is global; its former value is put back in Finally.
            V_Slab.My.Settings.Suppress_HL = False
            f.TabControl1.SelectedIndex = 9
            Assert.Contains("HL-93 Inventory Rating Check Points, Interior Strip, Bottom - Span #1", ReportText(f))
            f.TabControl1.SelectedIndex = 5
            ' The check box on page 5 stores the setting as soon as it is ticked.
            f.Suppress_HL.Checked = True
            Assert.True(V_Slab.My.Settings.Suppress_HL)
            f.TabControl1.SelectedIndex = 9
            Dim text = ReportText(f)
            Assert.DoesNotContain("HL-93 Inventory Rating Check Points", text)
            Assert.DoesNotContain("HL-93 Live Load", text)
            Assert.Contains("Rating Factor Summary, Interior Strip", text)
        Finally
            V_Slab.My.Settings.Suppress_HL = keep
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReportPageWaitsForAnAnalysisThatCanRun()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            NewVSlab()
            Br.nspans = 2
            ' A zero second span makes the analysis refuse, so the report tab is not shown and the
            ' Bridge Data page stays selected.
            Br.l(1) = 30 : Br.l(2) = 0
            Br.tslab(1) = 15 : Br.tslab(2) = 15
            IsAnalysisCurrent = False
            f.TabControl1.SelectedIndex = 1
            Dim seen = Answering(Sub() f.TabControl1.SelectedIndex = 9)
            Assert.Equal("Span 2 Length Must be Greater Than 0 Feet, Please Revise the Bridge Data", seen.Single())
            Assert.Same(f.TabPage1, f.TabControl1.SelectedTab)

            ' With the span fixed, the same tab change runs the analysis and shows the report.
            Br.l(2) = 30
            f.TabControl1.SelectedIndex = 9
            Assert.True(IsAnalysisCurrent)
            Assert.Contains("Span #2", ReportText(f))
        Finally
            f.Close()
        End Try
    End Sub

End Class

Public Class AnalysisTests

    ' A project as the New button makes it from the stored defaults, with flat slabs of depth h
    ' (in) over the given spans (ft), no skew and no special vehicles.
    Private Shared Sub NewProject(ByVal h As Single, ParamArray spans() As Double)
        NewVSlab()
        Br.nspans = spans.Length
        For i = 1 To spans.Length
            Br.l(i) = spans(i - 1) : Br.tslab(i) = h
        Next
        Br.skew = 0
        IsAnalysisCurrent = False
    End Sub

    <Fact>
    Public Sub TwoSpanProjectIsAnalysedOnTheWayToReinforcingLayoutAndFollowsSpanLength()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            NewProject(15, 30, 30)
            f.TabControl1.SelectedIndex = 6
            f.TabControl1.SelectedIndex = 7
            Assert.Same(f.TabPage7, f.TabControl1.SelectedTab)
            Assert.True(f.AnalysisJustRan)
            Assert.True(IsAnalysisCurrent)
            Assert.Equal(100, f.AnalysisBar.Value)
            Dim mu = DE_I_LS(1, 6).Mupos, mneg = DE_I_LS(1, 14).Muneg, asp = DE_I(4, 1, 6).asp
            Dim edgeShear = DE_E_LS(1, 0).Vumax
            Assert.True(mu > 0 And mneg < 0 And asp > AsTS(1) And DE_E(4, 2, 0).asn > AsTS(2))

            ' Nothing changed: no second run.
            f.TabControl1.SelectedIndex = 6
            f.TabControl1.SelectedIndex = 7
            Assert.False(f.AnalysisJustRan)

            ' A longer first span, as a data edit leaves it.
            f.TabControl1.SelectedIndex = 1
            Br.l(1) = 40 : IsProjectChanged = True : IsAnalysisCurrent = False
            f.TabControl1.SelectedIndex = 7
            Assert.True(f.AnalysisJustRan)
            Assert.True(DE_I_LS(1, 6).Mupos > 1.3 * mu And DE_I_LS(1, 14).Muneg < 1.3 * mneg)
            Assert.True(DE_I(4, 1, 6).asp > asp)

            ' Back to 30 ft: the edge strip's shear is that of the first run again.
            Br.l(1) = 30 : IsProjectChanged = True : IsAnalysisCurrent = False
            f.TabControl1.SelectedIndex = 6
            f.TabControl1.SelectedIndex = 7
            Assert.Equal(edgeShear, DE_E_LS(1, 0).Vumax, 0.01)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SimpleSpanGivesWL2Over8HalfReactionsAndPL4()
        NewProject(12, 28)
        Assert.Equal("", RunAnalysis())
        ' 1 k/ft over 28 ft: 98 k-ft at midspan, 14 k at each end, 5wL^4/384EI down (I = 12^3/144).
        Assert.Equal(98, Dist(1, 7).mfull, 0.01)
        Assert.Equal(98, Dist(1, 7).mpos, 0.01)
        Assert.Equal(14, RDfull(1), 0.001)
        Assert.Equal(14, RDfull(2), 0.001)
        Assert.Equal(-5 * 28 ^ 4 / (384 * 12), Dist(1, 7).dflneg, 0.1)
        ' Slab weight Cuwt x 1 ft: Cuwt x 98 k-ft per foot of width; 1 kip at midspan: PL/4.
        Assert.Equal(Br.Cuwt * 98, DeadM(1, 7), 0.001)
        Assert.Equal(Br.Cuwt * 14, RDead(1), 0.001)
        Assert.Equal(7, IL(1, 7, 1, 7).m, 0.001)
        Assert.Equal(0.5, IL(1, 7, 1, 7).vl, 0.0001)
        Assert.Equal(-0.5, IL(1, 7, 1, 7).vr, 0.0001)
        Assert.Equal(0.5, IR(2, 1, 7), 0.0001)
    End Sub

    <Fact>
    Public Sub TwoEqualSpansGiveMinusWL2Over8AtThePier()
        NewProject(15, 30, 30)
        Assert.Equal("", RunAnalysis())
        ' Full 1 k/ft: -wL^2/8 = -112.5 over the pier, reactions 3wL/8 and 10wL/8.
        Assert.Equal(-112.5, Dist(1, 14).mfull, 0.01)
        Assert.Equal(-112.5, Dist(2, 0).mneg, 0.01)
        Assert.Equal(11.25, RDfull(1), 0.001)
        Assert.Equal(37.5, RDfull(2), 0.001)
        ' One span loaded: 3wL^2/32 at its midspan, -wL^2/32 from the other span.
        Assert.Equal(84.375, Dist(1, 7).mpos, 0.01)
        Assert.Equal(-28.125, Dist(1, 7).mneg, 0.01)
        ' 1 kip at the middle of span 1: -3PL/32 over the pier.
        Assert.Equal(-2.8125, IL(1, 14, 1, 7).m, 0.001)
        Assert.Equal(-2.8125, IL(2, 0, 1, 7).m, 0.001)
    End Sub

    <Fact>
    Public Sub EachSpecialVehicleReactionTakesItsOwnLoadFactor()
        NewProject(15, 30, 30)
        ' A heavy vehicle at factor 1.0 (index 15) and a light one at 1.75 (index 0).
        SV(1) = New SpecialVehicle With {.desc = "Heavy", .nwhls = 2, .strength = 15}
        SV(1).pwhl(1) = 150 : SV(1).pwhl(2) = 150 : SV(1).wdist(2) = 14
        SV(2) = New SpecialVehicle With {.desc = "Light", .nwhls = 1, .strength = 0}
        SV(2).pwhl(1) = 10
        Br.SVnum = 2 : Br.DE_SV = True
        Try
            Assert.Equal("", RunAnalysis())
            Assert.True(SVRmax(1, 2) > 1.75 * SVRmax(2, 2))
            Assert.Equal(SVRmax(1, 2), Rumax(2), 0.01)
        Finally
            SV(1) = Nothing : SV(2) = Nothing
            Br.SVnum = 0
        End Try
    End Sub

    <Fact>
    Public Sub SkewCorrectionReducesTheDesignMoment()
        NewProject(15, 30, 30)
        Br.skew = 30
        Br.DE_rFactor = 0 : Br.LR_rFactor = 0
        Assert.Equal("", RunAnalysis())
        Dim m0 = DE_I_LS(1, 6).Mupos
        Br.DE_rFactor = -1
        Assert.Equal("", RunAnalysis())
        ' 1.05 - 0.25 tan 30 = 0.9057
        Assert.Equal(0.9057, DE_I_LS(1, 6).Mupos / m0, 0.001)
        Assert.Equal(1, LRrFactor)
        Br.skew = 0
        Assert.Equal("", RunAnalysis())
        Assert.Equal(m0, DE_I_LS(1, 6).Mupos, 1.0)
    End Sub

    <Fact>
    Public Sub InputTheAnalysisCannotTakeIsToldInsteadOfRun()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            NewProject(15, 30, 0)
            Dim msg As String = "Span 2 Length Must be Greater Than 0 Feet, Please Revise the Bridge Data"
            Assert.Equal(msg, RunAnalysis())
            f.TabControl1.SelectedIndex = 1
            Dim seen = Answering(Sub() f.TabControl1.SelectedIndex = 7)
            Assert.Equal(msg, seen.Single())
            Assert.Same(f.TabPage1, f.TabControl1.SelectedTab)
            Assert.False(IsAnalysisCurrent)
            ' A slab of no depth, as a new project has until the Slab page is filled in.
            NewProject(0, 30, 30)
            Assert.Equal("Span 1 Slab Depth Must be Greater Than 0 Inches, Please Revise the Slab Data", RunAnalysis())
            ' A user-defined strip width of 0, the stored width's default.
            NewProject(15, 30, 30)
            Br.ISUseCalcW = False : Br.ISUserWidth = 0
            Assert.Equal("Distribution Width Must be Between 1 and 20 Feet", RunAnalysis())
        Finally
            f.Close()
        End Try
    End Sub

End Class

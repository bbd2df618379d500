Partial Module Module1

    Public IsProjectChanged, IsSetSupport, InteriorStripLayout As Boolean
    Public heading As String, t1 As String, t2 As String, t3 As String, t4 As String
    Public userline As String, Ustr As String
    Public CmdLineFile As String
    Public IS_Width As Single, ES_Width As Single, edgetrib As Single, fatiguewidth As Single, DErFactor As Single, LRrFactor As Single, WheelMax As Single
    Public ISBBS(10, 20) As BarSection, nISBBS(10) As Integer, ISTBS(10, 20) As BarSection, nISTBS(10) As Integer
    Public ESBBS(10, 20) As BarSection, nESBBS(10) As Integer, ESTBS(10, 20) As BarSection, nESTBS(10) As Integer
    Public ISTSCP(10, 20) As SectionCheckPoint, nISTSCP(10) As Integer, ISBSCP(10, 20) As SectionCheckPoint, nISBSCP(10) As Integer
    Public ESTSCP(10, 20) As SectionCheckPoint, nESTSCP(10) As Integer, ESBSCP(10, 20) As SectionCheckPoint, nESBSCP(10) As Integer
    Public nISLR_T(13, 10) As Integer, ISLR_T(13, 10, 30) As RatingCheckPoint, nISLR_B(13, 10) As Integer, ISLR_B(13, 10, 30) As RatingCheckPoint, nISTR_Fatigue(10) As Integer, ISTR_Fatigue(10, 30) As RatingCheckPoint, nISBR_Fatigue(10) As Integer, ISBR_Fatigue(10, 30) As RatingCheckPoint
    Public nESLR_T(13, 10) As Integer, ESLR_T(13, 10, 30) As RatingCheckPoint, nESLR_B(13, 10) As Integer, ESLR_B(13, 10, 30) As RatingCheckPoint, nESTR_Fatigue(10) As Integer, ESTR_Fatigue(10, 30) As RatingCheckPoint, nESBR_Fatigue(10) As Integer, ESBR_Fatigue(10, 30) As RatingCheckPoint
    Public SRB, DBnum, cSV, SVadd, IsDB As Integer
    Public Br As New V_Slab_5_Data, SV(11) As SpecialVehicle, DB(11) As SpecialVehicle, TSV As New SpecialVehicle

    Public Support(11) As CapData, nclines, nblines As Integer
    Public npara, XLeft, Xsize, Ysize, Xmax, Ymax, Xmin, Ymin As Integer
    Public bl, Vpen, Vscale, Yspa, Yvert, ts, MaxBarLength, SpliceL As Single
    Public elast, bridgel, aspmax, asnmax As Double
    Public LdSplice(12, 4) As Single, R_Header1, R_Header2, R_Header3 As String
    Public SD(10, 15) As segment_data, DE_I_LS(10, 15) As design_load_summary, DE_E_LS(10, 15) As design_load_summary, LR_I(13, 10, 15) As rating_load_summary, LR_E(13, 10, 15) As rating_load_summary
    Public LR_I_Fatigue(10, 15) As rating_load_summary, LR_E_Fatigue(10, 15) As rating_load_summary
    Public DE_I(8, 10, 15) As design_summary, DE_E(8, 10, 15) As design_summary
    Public mem(151) As member_data, IL(10, 15, 10, 15) As Influence, ILD(10, 15, 150) As Influence_dist
    Public IR(11, 10, 15) As Single, IRD(11, 150) As Single
    Public Trk1(10, 15) As Load_Summary, Tdm1(10, 15) As Load_Summary, Dist(10, 15) As Load_Summary, TKL(10, 15) As Load_Summary, TNL(10, 15) As Load_Summary, DTL(10, 15) As Load_Summary, FTK(10, 15) As Load_Summary, TDual(10, 15) As Load_Summary, HL93(10, 15) As Load_Summary
    Public SVLoading(21, 10, 15) As Load_Summary, SVSummary(10, 15) As Load_Summary, EdgeSTD(10, 15) As Load_Summary, EdgeSV(21, 10, 15) As Load_Summary, EdgeFTK(10, 15) As Load_Summary
    Public nc(150, 5), ILCV(10, 15) As Integer, DK As Integer = 11
    ''' <summary>
    ''' strgk limits the model to 300 DOFs, dof to 160 nodes, and nc to 150 members.
    ''' </summary>
    Public gaussS(6), gaussW(6) As Double, nn As Integer, memgk(5, 5), strgk(300, 300) As Double, dof(160, 3) As Integer, nm, nd As Integer, r(5) As Double, band As Integer
    Public rmod(300), q(300, 3) As Double, Blines(100) As BridgeLines, tk(300, 300) As Double
    Public wdist(13), pwhl(13) As Single, nwhls As Integer, RTdmax(11), RTdmin(11), RTmax(11), RTmin(11), RDmax(11), RDmin(11), RDfull(11), RDead(11), SVRmax(21, 11), SVRmin(21, 11) As Single, Rumax(11), Rumin(11), RHL93max(11), RHL93min(11), Rfmin(11), Rfmax(11), RDualmin(11), RDualmax(11) As Single
    Public RumaxNoDynamic(11), RuminNoDynamic(11), SVRmaxSum(11), SVRminSum(11) As Single
    Public LiveDfl(10, 15), DeadDfl(10, 15), DeadM(10, 15), DeadV(10, 15) As Single
    Public LastSysTime As DateTime, SupportDesign As Integer
    Public AsTS(11), AsDist(11) As Single
    Public BParaPNT(50) As PointSingle
    Public ReportPages As Integer
    Public PrintFlag As Integer
    Public page As Integer
    Public tableon As Integer
    Public pg As Integer
    Public VSLAB_Website_Date As DateTime, Is_Website_Done As Boolean

    Function paradepth(ByVal xloc As Single, ByVal s As Integer, ByVal isleft As Integer) As Double
        Dim k, depth As Single

        ' Left haunch: depth rises from tslab(s-1) at xloc 0 to sslab(s) at transL(s). With tslab
        ' 12, sslab 18 and transL 6, k = 6 and xloc 3 gives 13.5.
        If isleft = 1 Then
            k = Br.transL(s) ^ 2 / (Br.sslab(s) - Br.tslab(s - 1))
            depth = Br.tslab(s - 1) + xloc ^ 2 / k
        Else
            k = Br.transR(s) ^ 2 / (Br.sslab(s) - Br.tslab(s))
            depth = Br.tslab(s) + (Br.transR(s) - xloc) ^ 2 / k
        End If
        paradepth = depth
    End Function
    ''' <summary>
    ''' mem(m).l must be set before this call because h2 is taken at xloc + l. Member type 3 or 4
    ''' tells find_inertia which side's parabola to use.
    ''' </summary>
    Sub vset(ByVal m As Integer, ByVal xloc As Single, ByVal s As Integer, ByVal isleft As Integer)
        mem(m).support = s
        Select Case Br.slabtype
            Case 2
                mem(m).type = 1
                mem(m).h1 = Br.sslab(s)
                mem(m).h2 = Br.sslab(s)
            Case 3
                mem(m).type = 2
                If isleft = 1 Then
                    mem(m).h1 = Br.tslab(s - 1) + xloc * (Br.sslab(s) - Br.tslab(s - 1)) / Br.transL(s)
                    mem(m).h2 = Br.tslab(s - 1) + (xloc + mem(m).l) * (Br.sslab(s) - Br.tslab(s - 1)) / Br.transL(s)
                Else
                    mem(m).h1 = Br.sslab(s) + xloc * (Br.tslab(s) - Br.sslab(s)) / Br.transR(s)
                    mem(m).h2 = Br.sslab(s) + (xloc + mem(m).l) * (Br.tslab(s) - Br.sslab(s)) / Br.transR(s)
                End If
            Case 4
                mem(m).h1 = paradepth(xloc, s, isleft)
                mem(m).h2 = paradepth((xloc + mem(m).l), s, isleft)
                If isleft = 1 Then
                    mem(m).type = 3
                Else
                    mem(m).type = 4
                End If
        End Select
        mem(m).support = s
    End Sub
    Sub structuremodel()

        Dim a, b As Single, n, s, k, na, ntr As Integer
        ' Five-point Gauss-Legendre points and weights on -1..1, exact for polynomials up to
        ' degree 9; findmgk uses them.
        gaussS(0) = -0.906179845938664 : gaussW(0) = 0.236926885056189
        gaussS(1) = -0.538469310105683 : gaussW(1) = 0.478628670499366
        gaussS(2) = 0 : gaussW(2) = 0.568888888888889
        gaussS(3) = 0.538469310105683 : gaussW(3) = 0.478628670499366
        gaussS(4) = 0.906179845938664 : gaussW(4) = 0.236926885056189
        nn = 0 : nm = 0 : nd = 0 : bridgel = 0
        For n = 1 To Br.nspans
            bridgel = bridgel + Br.l(n)
        Next
        For n = 1 To Br.nspans
            For s = 0 To 14
                SD(n, s).h = 0 : SD(n, s).x = 0
            Next
        Next
        ' Clears every member so a stale x1, type or support from an earlier model cannot reach
        ' vset or find_inertia.
        For s = 1 To 150
            mem(s).h1 = 0 : mem(s).h2 = 0 : mem(s).l = 0
            mem(s).ni = 0 : mem(s).nj = 0 : mem(s).support = 0 : mem(s).type = 0 : mem(s).x1 = 0
        Next
        If Br.slabtype = 1 Then

            ' this is for full depth constant thickness deck ********************************        
            For n = 1 To Br.nspans
                ' Later lookups index members as (n-1)*14+s, so each span must yield 14 members.
                ' dof(node,1) is vertical and dof(node,2) rotation; 0 marks a restrained DOF. The
                ' first node of every span is restrained vertically. Here nd comes to 27 per span
                ' plus 1, so ten spans give 271.
                For s = 1 To 14
                    nn = nn + 1 : nm = nm + 1
                    mem(nm).l = Br.l(n) / 14
                    mem(nm).ni = nn : mem(nm).nj = nn + 1 : mem(nm).type = 1
                    mem(nm).h1 = Br.tslab(n) : mem(nm).h2 = Br.tslab(n)
                    If s = 1 Then
                        dof(nn, 1) = 0
                    Else
                        nd = nd + 1 : dof(nn, 1) = nd : ILCV(n, s - 1) = nd
                    End If
                    nd = nd + 1 : dof(nn, 2) = nd
                    If s = 14 And n = Br.nspans Then
                        nn = nn + 1 : dof(nn, 1) = 0
                        nd = nd + 1 : dof(nn, 2) = nd
                    End If
                Next s
            Next n
        Else
            ' this is for Haunched Slabs with Girder Options ***************************

            For n = 1 To Br.nspans
                ' this is for erecting left cantelever.
                If n = 1 Then
                    ' a covers the haunch plus the solid offset at the next support. ntr is the
                    ' number of fourteenths it spans, at least 2. The span gets na = 14-ntr
                    ' constant members, ntr-1 haunch members and one offset member.
                    a = Br.transL(n + 1) + Br.offsetL(n + 1)
                    ntr = Math.Ceiling(14 * a / Br.l(n))
                    If ntr < 2 Then ntr = 2
                    na = 14 - ntr
                    For s = 1 To na
                        nn = nn + 1 : nm = nm + 1
                        ' First-half members are L/14, and the rest share L/2 - a, so lengths
                        ' total L. Example: L 42, transL 4, offsetL 2 gives a 6, ntr 2, na 12.
                        ' That yields twelve members of 3, one haunch of 4 and an offset of 2.
                        If s < 8 Then
                            mem(nm).l = Br.l(n) / 14
                        Else
                            mem(nm).l = (Br.l(n) / 2 - a) / (7 - ntr)
                        End If
                        mem(nm).ni = nn : mem(nm).nj = nn + 1 : mem(nm).type = 1
                        mem(nm).h1 = Br.tslab(n) : mem(nm).h2 = Br.tslab(n)
                        If s = 1 Then
                            dof(nn, 1) = 0
                        Else
                            nd = nd + 1 : dof(nn, 1) = nd
                            ILCV(n, s - 1) = nd
                        End If
                        nd = nd + 1 : dof(nn, 2) = nd
                    Next s

                    b = 0
                    For s = na + 1 To 13
                        nn = nn + 1 : nm = nm + 1
                        mem(nm).x1 = b
                        mem(nm).l = Br.transL(n + 1) / (ntr - 1)
                        mem(nm).ni = nn : mem(nm).nj = nn + 1 : vset(nm, b, n + 1, 1)
                        If s = 1 Then
                            dof(nn, 1) = 0
                        Else
                            nd = nd + 1 : dof(nn, 1) = nd
                            ILCV(n, s - 1) = nd
                        End If
                        nd = nd + 1 : dof(nn, 2) = nd
                        b = b + mem(nm).l
                    Next s

                    ' This member's end node becomes the next span's first node, which that span
                    ' restrains vertically.
                    nn = nn + 1 : nm = nm + 1
                    mem(nm).l = Br.offsetL(n + 1)
                    mem(nm).ni = nn : mem(nm).nj = nn + 1 : mem(nm).type = 1
                    mem(nm).h1 = Br.sslab(n + 1) : mem(nm).h2 = Br.sslab(n + 1)
                    nd = nd + 1 : dof(nn, 1) = nd
                    ILCV(n, 13) = nd
                    nd = nd + 1 : dof(nn, 2) = nd
                ElseIf n = Br.nspans Then
                    nn = nn + 1 : nm = nm + 1
                    mem(nm).l = Br.offsetR(n)
                    mem(nm).ni = nn : mem(nm).nj = nn + 1
                    mem(nm).type = 1
                    mem(nm).h1 = Br.sslab(n) : mem(nm).h2 = Br.sslab(n)
                    dof(nn, 1) = 0
                    nd = nd + 1 : dof(nn, 2) = nd
                    a = Br.transR(n) + Br.offsetR(n)
                    ntr = Math.Ceiling(14 * a / Br.l(n))
                    If ntr < 2 Then ntr = 2
                    b = 0
                    For s = 2 To ntr
                        nn = nn + 1 : nm = nm + 1
                        mem(nm).x1 = b
                        mem(nm).l = Br.transR(n) / (ntr - 1)
                        mem(nm).ni = nn : mem(nm).nj = nn + 1 : vset(nm, b, n, 0)
                        nd = nd + 1 : dof(nn, 1) = nd
                        ILCV(n, s - 1) = nd
                        nd = nd + 1 : dof(nn, 2) = nd
                        b = b + mem(nm).l
                    Next s
                    na = ntr + 1
                    For s = na To 14
                        nn = nn + 1 : nm = nm + 1
                        If s > 7 Then
                            mem(nm).l = Br.l(n) / 14
                        Else
                            mem(nm).l = (Br.l(n) / 2 - a) / (7 - ntr)
                        End If
                        mem(nm).ni = nn : mem(nm).nj = nn + 1
                        mem(nm).type = 1
                        mem(nm).h1 = Br.tslab(n) : mem(nm).h2 = Br.tslab(n)
                        nd = nd + 1 : dof(nn, 1) = nd
                        ILCV(n, s - 1) = nd
                        nd = nd + 1 : dof(nn, 2) = nd
                    Next s
                    nn = nn + 1
                    dof(nn, 1) = 0
                    nd = nd + 1 : dof(nn, 2) = nd
                Else ' not the first and the last span
                    ' Interior span: the right haunch of support n comes first and the left haunch
                    ' of support n+1 last, each with its own ntr.
                    nn = nn + 1 : nm = nm + 1
                    mem(nm).l = Br.offsetR(n)
                    mem(nm).ni = nn : mem(nm).nj = nn + 1
                    mem(nm).type = 1
                    mem(nm).h1 = Br.sslab(n) : mem(nm).h2 = Br.sslab(n)
                    dof(nn, 1) = 0
                    nd = nd + 1 : dof(nn, 2) = nd
                    a = Br.transR(n) + Br.offsetR(n)
                    ntr = Math.Ceiling(14 * a / Br.l(n))
                    If ntr < 2 Then ntr = 2
                    b = 0
                    For s = 2 To ntr
                        nn = nn + 1 : nm = nm + 1
                        mem(nm).x1 = b
                        mem(nm).l = Br.transR(n) / (ntr - 1)
                        mem(nm).ni = nn : mem(nm).nj = nn + 1 : vset(nm, b, n, 0)
                        nd = nd + 1 : dof(nn, 1) = nd : ILCV(n, s - 1) = nd
                        nd = nd + 1 : dof(nn, 2) = nd
                        b = b + mem(nm).l
                    Next s
                    ' Skips the (L/2 - a)/(7 - ntr) division when the haunch fills the whole half.
                    If ntr <> 7 Then
                        na = ntr + 1
                        For s = na To 7
                            nn = nn + 1 : nm = nm + 1
                            mem(nm).l = (Br.l(n) / 2 - a) / (7 - ntr)
                            mem(nm).ni = nn : mem(nm).nj = nn + 1
                            mem(nm).type = 1
                            mem(nm).h1 = Br.tslab(n) : mem(nm).h2 = Br.tslab(n)
                            nd = nd + 1 : dof(nn, 1) = nd : ILCV(n, s - 1) = nd
                            nd = nd + 1 : dof(nn, 2) = nd
                        Next s
                    End If
                    a = Br.transL(n + 1) + Br.offsetL(n + 1)
                    ntr = Math.Ceiling(14 * a / Br.l(n))
                    If ntr < 2 Then ntr = 2
                    na = 14 - ntr
                    If ntr <> 7 Then
                        For s = 8 To na
                            nn = nn + 1 : nm = nm + 1
                            mem(nm).l = (Br.l(n) / 2 - a) / (7 - ntr)
                            mem(nm).ni = nn : mem(nm).nj = nn + 1
                            mem(nm).type = 1
                            mem(nm).h1 = Br.tslab(n) : mem(nm).h2 = Br.tslab(n)
                            nd = nd + 1 : dof(nn, 1) = nd : ILCV(n, s - 1) = nd
                            nd = nd + 1 : dof(nn, 2) = nd
                        Next s
                    End If
                    b = 0
                    For s = na + 1 To 13
                        nn = nn + 1 : nm = nm + 1
                        mem(nm).x1 = b
                        mem(nm).l = Br.transL(n + 1) / (ntr - 1)
                        mem(nm).ni = nn : mem(nm).nj = nn + 1 : vset(nm, b, n + 1, 1)
                        nd = nd + 1 : dof(nn, 1) = nd : ILCV(n, s - 1) = nd
                        nd = nd + 1 : dof(nn, 2) = nd
                        b = b + mem(nm).l
                    Next s
                    nn = nn + 1 : nm = nm + 1
                    mem(nm).l = Br.offsetL(n + 1)
                    mem(nm).ni = nn : mem(nm).nj = nn + 1 : mem(nm).type = 1
                    mem(nm).h1 = Br.sslab(n + 1) : mem(nm).h2 = Br.sslab(n + 1)
                    nd = nd + 1 : dof(nn, 1) = nd : ILCV(n, 13) = nd
                    nd = nd + 1 : dof(nn, 2) = nd
                End If
            Next n
        End If

        For n = 1 To Br.nspans
            SD(n, 0).h = mem((n - 1) * 14 + 1).h1
            For s = 1 To 13
                SD(n, s).h = mem((n - 1) * 14 + s).h2
                ' Where the depth steps at a node, the thinner adjoining depth is kept.
                If SD(n, s).h > mem((n - 1) * 14 + s + 1).h1 Then SD(n, s).h = mem((n - 1) * 14 + s + 1).h1
            Next s
            SD(n, 14).h = mem(n * 14).h2
        Next n
        For n = 1 To Br.nspans
            For s = 1 To 13
                SD(n, s).x = SD(n, s - 1).x + mem((n - 1) * 14 + s).l
            Next s
            ' Set to L so round-off in the summed lengths cannot move the span end.
            SD(n, 14).x = Br.l(n)
        Next n
        ' Each nc row holds the DOFs for vertical and rotation at end i, then at end j, in memgk
        ' order; 0 means restrained.
        For n = 1 To nm
            For s = 1 To 2
                nc(n, s) = dof(mem(n).ni, s)
                k = s + 2
                nc(n, k) = dof(mem(n).nj, s)
            Next s
        Next n
    End Sub

    Sub findstgk()
        Dim a, b, c, d, e, m, f, k, j, i As Integer

        band = 0
        For a = 1 To nm
            For b = 1 To 3
                For c = b + 1 To 4
                    k = nc(a, b)
                    j = nc(a, c)
                    If j <> 0 And k <> 0 Then
                        e = Math.Abs(k - j)
                        If e > band Then band = e
                    End If
                Next c
            Next b
        Next a
        ' band counts the diagonal. A member with DOFs 5, 6, 7, 8 has a largest difference of 3,
        ' giving band 4.
        band = band + 1
        For b = 1 To nd
            For c = 1 To band
                strgk(b, c) = 0
            Next c
        Next b
        For f = 1 To nm
            ' findmgk fills the shared memgk, so it must run for member f before that member's
            ' entries are added.
            findmgk(f)
            For a = 1 To 4
                b = a
                Do Until b > 4
                    c = nc(f, a)
                    d = nc(f, b)
                    If Not (c = 0 Or d = 0) Then
                        If c > d Then
                            m = c
                            c = d
                            d = m
                        End If
                        ' Band storage: strgk(c, d-c+1) holds full-matrix entry (c, d) with c <=
                        ' d. Column 1 is the diagonal, and only the upper half is assembled.
                        i = d - c + 1
                        strgk(c, i) = strgk(c, i) + memgk(a, b)
                    End If
                    b = b + 1
                Loop
            Next a
        Next f
    End Sub

    Sub bandsol()
        ' newk keeps row e's entries from before scaling, so band must not exceed 100.
        Dim newk(100) As Double, a, b, c, d, e As Integer

        e = 0
        Do
            e = e + 1
            ' Forward elimination without pivoting on the upper band. Row e is scaled by its
            ' diagonal and subtracted from the rows below it within the band. A zero diagonal,
            ' left by an unrestrained mechanism, gives Infinity or NaN rather than an exception.
            ' Both strgk and rmod are overwritten, so findstgk must rebuild strgk before another
            ' load vector is solved.
            rmod(e) = rmod(e) / strgk(e, 1)
            If e - nd = 0 Then Exit Do
            For c = 2 To band
                newk(c) = strgk(e, c)
                strgk(e, c) = strgk(e, c) / strgk(e, 1)
            Next c
            For d = 2 To band
                ' Row a lies d-1 rows below e, so entry c of row e lands in column c-d+1 of row a,
                ' which keeps the shifted band storage aligned.
                a = e + d - 1
                If nd - a >= 0 Then
                    b = 0
                    For c = d To band
                        b = b + 1
                        strgk(a, b) = strgk(a, b) - newk(d) * strgk(e, c)
                    Next c
                    rmod(a) = rmod(a) - (newk(d) * rmod(e))
                End If
            Next d
        Loop

        ' Back substitution runs from nd-1 upward; afterwards rmod holds displacements in DOF
        ' order.
        Do
            e = e - 1
            If e = 0 Then Exit Do
            For c = 2 To band
                d = e + c - 1
                If nd - d >= 0 Then
                    rmod(e) = rmod(e) - strgk(e, c) * rmod(d)
                End If
            Next c
        Loop
    End Sub

    Function find_inertia(ByVal n As Integer, ByVal x As Double) As Double
        Dim d As Double
        Select Case mem(n).type
            Case 2
                d = mem(n).h1 + (mem(n).h2 - mem(n).h1) * (x / mem(n).l)
            Case 3
                ' x1 is where the member starts, measured from the haunch start, so the parabola
                ' is evaluated in haunch coordinates.
                d = paradepth(x + mem(n).x1, mem(n).support, 1)
            Case 4
                d = paradepth(x + mem(n).x1, mem(n).support, 0)
        End Select
        ' Uses the same d^3/144 scale as the constant-depth branch of findmgk, so both paths give
        ' matching stiffnesses.
        find_inertia = d ^ 3 / 144
    End Function

    Sub findmgk(ByVal n As Integer)
        Dim m, c32, c42, c43, s32, s42, s43, alfa, p As Double, i As Integer, a, b, h As Single
        Dim i1, xi, ei As Double

        p = mem(n).l
        h = 1
        ' Unit modulus (h = 1). Constant depth uses the closed-form stiffnesses 4I/L and 2I/L.
        If mem(n).type = 1 Then
            m = mem(n).h1 ^ 3
            m = m / 144
            c42 = 4 * h * m / p
            c32 = 2 * h * m / p
            c43 = c42
        Else
            ' Variable depth: five-point Gauss over 0..L integrates the end-rotation flexibilities
            ' (1-x/L)^2/I, -(x/L)(1-x/L)/I and (x/L)^2/I. alfa = L/2 maps -1..1 onto the member.
            a = 0
            b = p
            s42 = 0.0#
            s32 = 0.0#
            s43 = 0.0#
            alfa = (b - a) / 2
            For i = 0 To 4
                xi = 0.5 * (a * (1.0# - gaussS(i)) + b * (1.0# + gaussS(i)))
                ei = xi / p
                i1 = find_inertia(n, xi)
                m = gaussW(i) * (ei ^ 2 - 2 * ei + 1) / (h * i1)
                s42 = s42 + m
                m = gaussW(i) * (ei ^ 2 - ei) / (h * i1)
                s32 = s32 + m
                m = gaussW(i) * ei ^ 2 / (h * i1)
                s43 = s43 + m
            Next i
            s42 = s42 * alfa
            s32 = s32 * alfa
            s43 = s43 * alfa
            ' Inverting the 2x2 flexibility gives the near, carry-over and far stiffnesses. For
            ' constant I, s42 = s43 = L/(3I) and s32 = -L/(6I), so c42 = 4I/L and c32 = 2I/L,
            ' which matches the closed form above.
            m = s32 * s32 - s42 * s43
            c42 = -s43 / m
            c32 = s32 / m
            c43 = -s42 / m
        End If
        ' DOF order is vertical then rotation at end i, then the same at end j. For constant depth
        ' memgk(1,1) = 12I/L^3 and memgk(2,1) = 6I/L^2.
        memgk(1, 1) = (c42 + (2.0# * c32) + c43) / (p ^ 2)
        memgk(2, 1) = (c42 + c32) / p
        memgk(4, 1) = (c32 + c43) / p
        memgk(2, 2) = c42
        memgk(2, 4) = c32
        memgk(4, 4) = c43
        memgk(1, 3) = -memgk(1, 1)
        memgk(3, 1) = -memgk(1, 1)
        memgk(3, 3) = memgk(1, 1)
        memgk(1, 2) = memgk(2, 1)
        memgk(2, 3) = -memgk(2, 1)
        memgk(3, 2) = -memgk(2, 1)
        memgk(4, 2) = memgk(2, 4)
        memgk(1, 4) = memgk(4, 1)
        memgk(3, 4) = -memgk(4, 1)
        memgk(4, 3) = -memgk(4, 1)
    End Sub

    ''' <summary>
    ''' End forces r(1..4) are memgk times the solved displacements in rmod, so bandsol must run
    ''' first. Restrained DOFs contribute nothing, and no loads between nodes are added. d returns
    ''' the end-i vertical displacement, or 0 at a support.
    ''' </summary>
    Sub localf(ByVal n As Integer, ByRef d As Single)

        Dim a, c, b As Integer
        ' memgk holds whichever member was computed last, so it is refreshed for member n.
        findmgk(n)
        d = 0
        If nc(n, 1) > 0 Then d = rmod(nc(n, 1))
        For a = 1 To 4
            r(a) = 0
            For b = 1 To 4
                c = nc(n, b)
                If c > 0 Then
                    r(a) = r(a) + memgk(a, b) * rmod(c)
                End If
            Next b
        Next a
    End Sub

    ''' <summary>
    ''' True while the analysis results match the project. RunAnalysis sets it; every data edit
    ''' that sets IsProjectChanged = True must also set it False, and so must New and Open.
    ''' </summary>
    Public IsAnalysisCurrent As Boolean
    Private ef(150, 4) As Double, dv(161) As Double

    ''' <summary>
    ''' Solves the model of structuremodel for a unit downward load: 1 kip at node k (0 for none)
    ''' or 1 k/ft on member lm (0 for none). ef(m, 1..4) then holds member m's end forces in the
    ''' order of memgk (up and counterclockwise positive, fixed-end forces of lm included) and
    ''' dv(node) the node's upward displacement (E = 1, I = d^3/144).
    ''' </summary>
    Private Sub loadsolve(ByVal k As Integer, ByVal lm As Integer)
        Dim e, m As Integer, d As Single, fe As New FEF

        ' bandsol destroys strgk, so it is built again for every load.
        findstgk()
        For e = 1 To nd
            rmod(e) = 0
        Next e
        If k > 0 Then
            If dof(k, 1) > 0 Then rmod(dof(k, 1)) = -1
        End If
        If lm > 0 Then
            ' The fixed-end forces of the load, reversed onto the nodes. find_FEF gives their
            ' sizes; both end moments hog.
            fe = find_FEF(lm)
            If nc(lm, 1) > 0 Then rmod(nc(lm, 1)) = rmod(nc(lm, 1)) - fe.v1
            If nc(lm, 2) > 0 Then rmod(nc(lm, 2)) = rmod(nc(lm, 2)) - fe.m1
            If nc(lm, 3) > 0 Then rmod(nc(lm, 3)) = rmod(nc(lm, 3)) - fe.v2
            If nc(lm, 4) > 0 Then rmod(nc(lm, 4)) = rmod(nc(lm, 4)) + fe.m2
        End If
        bandsol()
        For m = 1 To nm
            localf(m, d)
            For e = 1 To 4
                ef(m, e) = r(e)
            Next e
            dv(mem(m).ni) = d
        Next m
        ' The last node is the end support.
        dv(mem(nm).nj) = 0
        If lm > 0 Then
            ef(lm, 1) = ef(lm, 1) + fe.v1 : ef(lm, 2) = ef(lm, 2) + fe.m1
            ef(lm, 3) = ef(lm, 3) + fe.v2 : ef(lm, 4) = ef(lm, 4) - fe.m2
        End If
    End Sub

    ''' <summary>
    ''' Moment at point c of span A from ef, positive for tension at the bottom face. Point c is
    ''' node (A-1)*14+c+1, the start of member (A-1)*14+c+1 and the end of member (A-1)*14+c.
    ''' </summary>
    Private Function secm(ByVal A As Integer, ByVal c As Integer) As Single
        If c < 14 Then Return -ef((A - 1) * 14 + c + 1, 2) Else Return ef(A * 14, 4)
    End Function

    ''' <summary>
    ''' Shear just left (secvl) or right (secvr) of point c of span A, positive when the part left
    ''' of the section is pushed up. There is none left of point 0 or right of point 14.
    ''' </summary>
    Private Function secvl(ByVal A As Integer, ByVal c As Integer) As Single
        If c > 0 Then Return -ef((A - 1) * 14 + c, 3) Else Return 0
    End Function

    Private Function secvr(ByVal A As Integer, ByVal c As Integer) As Single
        If c < 14 Then Return ef((A - 1) * 14 + c + 1, 1) Else Return 0
    End Function

    ''' <summary>
    ''' Upward reaction of support s (node (s-1)*14+1) from the member end forces in ef.
    ''' </summary>
    Private Function secr(ByVal s As Integer) As Single
        Dim rs As Single
        rs = 0
        If s <= Br.nspans Then rs = ef((s - 1) * 14 + 1, 1)
        If s > 1 Then rs = rs + ef((s - 1) * 14, 3)
        Return rs
    End Function

    ''' <summary>
    ''' Influence lines of the model of structuremodel. A 1 kip load at point b of span f gives
    ''' IL(A, c, f, b) at point c of span A and IR(support, f, b); 1 k/ft on member m gives ILD(A,
    ''' c, m) and IRD(support, m). Moments are k-ft, positive for tension at the bottom; shears
    ''' kips, positive when the part left of the section is pushed up (ILD.v is the shear inside
    ''' span A: right of point c, left of point 14); reactions kips, positive up; dfl and d the
    ''' upward displacement for E = 1, which FindDeflection turns into inches by 12 / (E * width).
    ''' </summary>
    Sub findinfluence()
        Dim f, b, A, c, s, m, k As Integer

        For f = 1 To Br.nspans
            For b = 0 To 14
                k = (f - 1) * 14 + b + 1
                loadsolve(k, 0)
                For A = 1 To Br.nspans
                    For c = 0 To 14
                        IL(A, c, f, b).m = secm(A, c)
                        IL(A, c, f, b).vl = secvl(A, c)
                        IL(A, c, f, b).vr = secvr(A, c)
                        IL(A, c, f, b).dfl = dv((A - 1) * 14 + c + 1)
                    Next c
                Next A
                For s = 1 To Br.nspans + 1
                    IR(s, f, b) = secr(s)
                    ' A load standing on a support goes into it directly.
                    If k = (s - 1) * 14 + 1 Then IR(s, f, b) = IR(s, f, b) + 1
                Next s
            Next b
        Next f
        For m = 1 To nm
            loadsolve(0, m)
            For A = 1 To Br.nspans
                For c = 0 To 14
                    ILD(A, c, m).m = secm(A, c)
                    If c < 14 Then ILD(A, c, m).v = secvr(A, c) Else ILD(A, c, m).v = secvl(A, c)
                    ILD(A, c, m).d = dv((A - 1) * 14 + c + 1)
                Next c
            Next A
            For s = 1 To Br.nspans + 1
                IRD(s, m) = secr(s)
            Next s
        Next m
    End Sub

    ''' <summary>
    ''' Mean depth (in) of member m by Simpson's rule, exact for straight and parabolic haunches.
    ''' </summary>
    Function memberdepth(ByVal m As Integer) As Single
        Dim hm As Single
        hm = (mem(m).h1 + mem(m).h2) / 2
        If mem(m).type = 3 Then hm = paradepth(mem(m).x1 + mem(m).l / 2, mem(m).support, 1)
        If mem(m).type = 4 Then hm = paradepth(mem(m).x1 + mem(m).l / 2, mem(m).support, 0)
        Return (mem(m).h1 + 4 * hm + mem(m).h2) / 6
    End Function

    ''' <summary>
    ''' Lane and dead loads from ILD and IRD, per foot of lane or of slab width. Dist holds the
    ''' effects of 1 k/ft along the bridge: mfull and vfull on every member, mpos and vmax on the
    ''' members that raise the effect, mneg, vmin and dflneg on those that lower it; RDfull, RDmax
    ''' and RDmin the same for the reactions. DeadM (k-ft/ft), DeadV and RDead (k/ft) are the
    ''' slab's own weight, Cuwt (kcf) times depth; their readers add the rails and wearing surface
    ''' through Dist.mfull, vfull and RDfull. DeadDfl is for the interior strip's whole service
    ''' dead load (slab, rails and wearing surface as in FindDesignLoading), for FindDeflection.
    ''' </summary>
    Sub finddeadload()
        Dim A, c, m, s As Integer
        Dim t, wd As Single
        Dim wm(150) As Single

        For m = 1 To nm
            wm(m) = Br.Cuwt * memberdepth(m) / 12
        Next m
        wd = (1 - Br.RailBar / 100) * (2 * Br.rail / 1000) / Br.Bwidth + Br.fws / 1000
        For A = 1 To Br.nspans
            For c = 0 To 14
                Dist(A, c).mpos = 0 : Dist(A, c).mneg = 0 : Dist(A, c).mfull = 0
                Dist(A, c).vmax = 0 : Dist(A, c).vmin = 0 : Dist(A, c).vfull = 0
                Dist(A, c).dflneg = 0
                DeadM(A, c) = 0 : DeadV(A, c) = 0 : DeadDfl(A, c) = 0
                For m = 1 To nm
                    t = ILD(A, c, m).m
                    Dist(A, c).mfull = Dist(A, c).mfull + t
                    If t > 0 Then Dist(A, c).mpos = Dist(A, c).mpos + t Else Dist(A, c).mneg = Dist(A, c).mneg + t
                    DeadM(A, c) = DeadM(A, c) + wm(m) * t
                    t = ILD(A, c, m).v
                    Dist(A, c).vfull = Dist(A, c).vfull + t
                    If t > 0 Then Dist(A, c).vmax = Dist(A, c).vmax + t Else Dist(A, c).vmin = Dist(A, c).vmin + t
                    DeadV(A, c) = DeadV(A, c) + wm(m) * t
                    t = ILD(A, c, m).d
                    If t < 0 Then Dist(A, c).dflneg = Dist(A, c).dflneg + t
                    DeadDfl(A, c) = DeadDfl(A, c) + (wm(m) + wd) * t
                Next m
            Next c
        Next A
        For s = 1 To Br.nspans + 1
            RDfull(s) = 0 : RDmax(s) = 0 : RDmin(s) = 0 : RDead(s) = 0
            For m = 1 To nm
                t = IRD(s, m)
                RDfull(s) = RDfull(s) + t
                If t > 0 Then RDmax(s) = RDmax(s) + t Else RDmin(s) = RDmin(s) + t
                RDead(s) = RDead(s) + wm(m) * t
            Next m
        Next s
    End Sub

    ''' <summary>
    ''' The factor of DE_rfactor and LR_Rfactor, "Use Skew Correction Factor (Reduces Loading)":
    ''' 1 unchecked, else the AASHTO LRFD skew reduction for moments in slab bridges, 1.05 - 0.25
    ''' tan(skew), at most 1. A skew of 30 degrees gives 0.906.
    ''' </summary>
    Function skewfactor(ByVal UseFactor As Integer) As Single
        Dim rf As Single
        rf = 1
        If UseFactor <> 0 Then
            rf = 1.05 - 0.25 * Math.Tan(Br.skew * 3.14159 / 180)
            If rf > 1 Then rf = 1
        End If
        Return rf
    End Function

    Private Sub ShowProgress(ByVal bar As ToolStripProgressBar, ByVal v As Integer)
        If bar Is Nothing Then Exit Sub
        bar.Value = v
        bar.Owner.Refresh()
    End Sub

    ''' <summary>
    ''' The analysis run: model, influence lines, lane and dead loads, HL-93 and special-vehicle
    ''' envelopes, deflections, design and rating loads and the required steel of both strips.
    ''' Returns "" when it ran (IsAnalysisCurrent is then True), else the message for the user.
    ''' bar, when given, shows the progress.
    ''' </summary>
    Public Function RunAnalysis(Optional ByVal bar As ToolStripProgressBar = Nothing) As String
        Dim n As Integer

        IsAnalysisCurrent = False
        If Br.nspans < 1 Then Return "The Bridge Must Have at Least One Span, Please Revise the Bridge Data"
        For n = 1 To Br.nspans
            If Br.l(n) <= 0 Then Return "Span " & n & " Length Must be Greater Than 0 Feet, Please Revise the Bridge Data"
            If Br.tslab(n) <= 0 Then Return "Span " & n & " Slab Depth Must be Greater Than 0 Inches, Please Revise the Slab Data"
        Next n
        ' The haunches of supports 2 to nspans need a depth and transition lengths.
        If Br.slabtype > 1 Then
            For n = 2 To Br.nspans
                If Br.sslab(n) <= 0 Or Br.transL(n) <= 0 Or Br.transR(n) <= 0 Then Return "Support " & n & " Haunch Depth and Transition Lengths Must be Greater Than 0, Please Revise the Slab Data"
            Next n
        End If
        ' A user-defined strip width is DVLoadSpec's 1 to 20 ft.
        If Not Br.ISUseCalcW And (Br.ISUserWidth < 1 Or Br.ISUserWidth > 20) Then Return "Distribution Width Must be Between 1 and 20 Feet"
        If Not Br.ESUseCalcW And (Br.ESUserWidth < 1 Or Br.ESUserWidth > 20) Then Return "Distribution Width Must be Between 1 and 20 Feet"
        ShowProgress(bar, 5)
        structuremodel()
        findinfluence()
        finddeadload()
        ShowProgress(bar, 20)
        findHL93Loading()
        ShowProgress(bar, 60)
        FindSpecialVehicleLoading()
        ShowProgress(bar, 80)
        FindDeflection()
        DErFactor = skewfactor(Br.DE_rFactor)
        FindDesignLoading()
        LRrFactor = skewfactor(Br.LR_rFactor)
        FindRatingLoading()
        ShowProgress(bar, 90)
        If CalculateSteel() = 0 Then Return "The Interior Strip Steel Could Not Meet the Fatigue Limit, Please Revise the Slab Data"
        If CalculateEdgeSteel() = 0 Then Return "The Exterior Strip Steel Could Not Meet the Fatigue Limit, Please Revise the Slab Data"
        ' The supports follow the analysis: pile layouts and loads, and the accepted caps designed
        ' again; a cap that no longer passes is no longer accepted.
        For n = 1 To Br.nspans + 1
            FindCapDepths(n)
            GetPileSpa(n)
            getPileLoads(n)
            If Support(n).IsDesigned And Support(n).IsCap Then Support(n).IsDesigned = DesignCap(n)
        Next n
        ShowProgress(bar, 100)
        IsAnalysisCurrent = True
        Return ""
    End Function

End Module

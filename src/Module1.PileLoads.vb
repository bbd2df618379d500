Option Explicit On
Imports System.Security.AccessControl
Imports PdfiumViewer
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing.Printing

Partial Module Module1

    'Given a particular LR, loop through cross sections and find max design moment


    '-----------------------------------------------------------------------------
    'Finds moments at top pt where cutoff bar is fully developed (ie. not same x as end of cutoff bar)
    Public Sub getTopRatingPoint_E(i As Integer, AtX As Single, cbari As Integer)
        Dim j As Integer, k As Integer, ratio As Single, Pt_dneg As Single
        Dim CutoffBarDia As Single
        Dim temp_calc As RatingCalc
        Dim Mn As MomentCalc
        Dim fat As FatigueCalc

        CutoffBarDia = 12   'Assume No.6 bottom bars when finding Md,pos for methods other than Grade C
        'Make sure not to take design moment at point right at start or end of cutoff; instead find Asbar using rating reinf and model Md with Grade C rules
        For j = 0 To 13
            ' SD holds 15 points (0..14), so j + 1 never passes 14. If AtX lies outside them, k
            ' and ratio stay 0 and values at SD(i, 0) are used.
            If AtX >= SD(i, j).x And AtX <= SD(i, j + 1).x Then
                k = j
                ratio = (AtX - SD(i, j).x) / (SD(i, j + 1).x - SD(i, j).x)
                Exit For
            End If
        Next
        'Get top bar effective area
        Dim Asbar, Barmax, dpos, h As Single
        temp_calc = getTopAs_E(i, AtX, cbari)
        Asbar = temp_calc.Ast : Barmax = temp_calc.Barmax
        'Get dneg
        Pt_dneg = DE_E(Barmax - 4, i, k).dneg + ratio * (DE_E(Barmax - 4, i, k + 1).dneg - DE_E(Barmax - 4, i, k).dneg)

        For j = 1 To Br.SVnum + 2
            ' The count is raised before writing, so entries start at index 1. TopRatingCheck_E
            ' resets the counts for each span.
            nESLR_T(j, i) += 1
            ESLR_T(j, i, nESLR_T(j, i)).X = AtX
            ESLR_T(j, i, nESLR_T(j, i)).AsEff = Asbar
            ESLR_T(j, i, nESLR_T(j, i)).Md = LR_E(j, i, k).Mdneg + ratio * (LR_E(j, i, k + 1).Mdneg - LR_E(j, i, k).Mdneg)
            ESLR_T(j, i, nESLR_T(j, i)).Ml = LR_E(j, i, k).Mlneg + ratio * (LR_E(j, i, k + 1).Mlneg - LR_E(j, i, k).Mlneg)
            ESLR_T(j, i, nESLR_T(j, i)).Mspl = LR_E(j, i, k).Msplneg + ratio * (LR_E(j, i, k + 1).Msplneg - LR_E(j, i, k).Msplneg)
            Mn = FindMn(Asbar, CutoffBarDia, Pt_dneg)
            ESLR_T(j, i, nESLR_T(j, i)).Mn = Br.LR_PhiCPhis * Mn.PhiMn
            ESLR_T(j, i, nESLR_T(j, i)).Phi = Mn.Phi
            ' Live moments at or above -1 put no meaningful tension in the top bars. rf is set to
            ' 99 so the division below never runs on a near-zero or positive Ml.
            If ESLR_T(j, i, nESLR_T(j, i)).Ml >= -1 Then
                ESLR_T(j, i, nESLR_T(j, i)).rf = 99
            Else
                ' Example: Mn = 50, Md = -20, Mspl = 0, Ml = -10 gives rf = 30/10 = 3.
                ESLR_T(j, i, nESLR_T(j, i)).rf = (ESLR_T(j, i, nESLR_T(j, i)).Mn + ESLR_T(j, i, nESLR_T(j, i)).Md + ESLR_T(j, i, nESLR_T(j, i)).Mspl) / -ESLR_T(j, i, nESLR_T(j, i)).Ml
            End If
        Next
        If Br.LR_Fatigue Then       'Calc top bar tensile fatigue stress
            nESTR_Fatigue(i) += 1
            ESTR_Fatigue(i, nESTR_Fatigue(i)).X = AtX
            ESTR_Fatigue(i, nESTR_Fatigue(i)).AsEff = Asbar
            ESTR_Fatigue(i, nESTR_Fatigue(i)).Mfpos = LR_E_Fatigue(i, k).Mfpos + ratio * (LR_E_Fatigue(i, k + 1).Mfpos - LR_E_Fatigue(i, k).Mfpos)
            ESTR_Fatigue(i, nESTR_Fatigue(i)).Mfneg = LR_E_Fatigue(i, k).Mfneg + ratio * (LR_E_Fatigue(i, k + 1).Mfneg - LR_E_Fatigue(i, k).Mfneg)
            dpos = DE_E(Barmax - 4, i, k).dpos + ratio * (DE_E(Barmax - 4, i, k + 1).dpos - DE_E(Barmax - 4, i, k).dpos)
            temp_calc = getBottomAs_E(i, AtX)
            h = SD(i, k).h + ratio * (SD(i, k + 1).h - SD(i, k).h)

            ' Fatigue moments are passed with their sign reversed.
            fat = get_fatigue(i, AtX, Pt_dneg, dpos, temp_calc.Ast, CutoffBarDia, h, Asbar, cbari, -ESTR_Fatigue(i, nESTR_Fatigue(i)).Mfneg, -ESTR_Fatigue(i, nESTR_Fatigue(i)).Mfpos)
            ESTR_Fatigue(i, nESTR_Fatigue(i)).fsmax = fat.fsmax
            ESTR_Fatigue(i, nESTR_Fatigue(i)).fsmin = fat.fsmin
        End If
    End Sub

    Public Sub BottomRatingCheck_E()
        Dim i As Integer, j As Integer, p As Integer
        For i = 1 To Br.nspans
            For j = 1 To Br.SVnum + 2
                nESLR_B(j, i) = 0
            Next
            nESBR_Fatigue(i) = 0
            If Br.ESBBspliceL1(i).Bar > 0 Then 'Bottom left splice
                ' Span 1 always uses support 2. Other spans use support i for left-half points and
                ' i + 1 for right-half points, except the last span, which uses i.
                If i = 1 Then p = 2 Else If i = Br.nspans Then p = i Else p = i
                getBottomRatingPoint_E(i, Br.ESBBspliceL1(i).X2, p)
                If Br.ESBBspliceL2(i).Bar > 0 Then
                    getBottomRatingPoint_E(i, Br.ESBBspliceL2(i).X1, p)
                    getBottomRatingPoint_E(i, Br.ESBBspliceL2(i).X2, p)
                    getBottomRatingPoint_E(i, Br.ESBBMain(i).X1, p)
                Else
                    getBottomRatingPoint_E(i, Br.ESBBMain(i).X1, p)
                End If
            End If
            If Br.ESBBspliceR1(i).Bar > 0 Then 'Bottom right splice
                If i = 1 Then p = 2 Else If i = Br.nspans Then p = i Else p = i + 1
                getBottomRatingPoint_E(i, Br.ESBBspliceR1(i).X1, p)
                If Br.ESBBspliceR2(i).Bar > 0 Then
                    getBottomRatingPoint_E(i, Br.ESBBspliceR2(i).X1, p)
                    getBottomRatingPoint_E(i, Br.ESBBspliceR2(i).X2, p)
                    getBottomRatingPoint_E(i, Br.ESBBMain(i).X2, p)
                Else
                    getBottomRatingPoint_E(i, Br.ESBBMain(i).X2, p)
                End If
            End If
            If Br.ESBBcut(i).X1 > 0 Then 'Bottom bar cut at left end
                If i = 1 Then p = 2 Else If i = Br.nspans Then p = i Else p = i
                ' The point is moved in by ext1 so it sits where the cut bar is fully developed,
                ' not at its end.
                getBottomRatingPoint_E(i, Br.ESBBcut(i).X1 + Br.ESBBcut(i).ext1, p)
            End If
            If Br.ESBBcut(i).X2 < Br.l(i) Then 'Bottom bar cut at right end
                If i = 1 Then
                    p = 2
                Else
                    If i = Br.nspans Then p = i Else p = i + 1
                End If
                getBottomRatingPoint_E(i, Br.ESBBcut(i).X2 - Br.ESBBcut(i).ext2, p)
            End If
            For j = 0 To 7
                If i = 1 Then p = 2 Else If i = Br.nspans Then p = i Else p = i
                getBottomRatingPoint_E(i, SD(i, j).x, p)
            Next
            For j = 8 To 14
                If i = 1 Then p = 2 Else If i = Br.nspans Then p = i Else p = i + 1
                getBottomRatingPoint_E(i, SD(i, j).x, p)
            Next
            For j = 1 To Br.SVnum + 2
                Sort_LR_B_E(j, i)
            Next
            Sort_B_Fatigue_E(i)
        Next
    End Sub

    'Rating calc at all design check points
    Public Sub TopRatingCheck_E()
        ' A single span has no interior support and so no top bar checks. The counts are left as
        ' they were.
        If Br.nspans = 1 Then Exit Sub
        Dim i As Integer, j As Integer
        For i = 1 To Br.nspans
            For j = 1 To Br.SVnum + 2
                nESLR_T(j, i) = 0
            Next
            nESTR_Fatigue(i) = 0
            ' Top bar data is indexed by support. Span i sees the right splice of group i and the
            ' left splice of group i + 1. Support 1 and the last support have no group on the
            ' outer side.
            If i <> 1 Then
                If Br.ESTBspliceR1(i).Bar > 0 Then ' Top right splice
                    If Br.ESTBspliceR2(i).Bar > 0 Then
                        getTopRatingPoint_E(i, Br.ESTBspliceR1(i).X1, i)
                        getTopRatingPoint_E(i, Br.ESTBMain(i).X2, i)
                        getTopRatingPoint_E(i, Br.ESTBspliceR2(i).X1, i)
                        getTopRatingPoint_E(i, Br.ESTBspliceR2(i).X2, i)
                    Else
                        getTopRatingPoint_E(i, Br.ESTBspliceR1(i).X1, i)
                        getTopRatingPoint_E(i, Br.ESTBMain(i).X2, i)
                    End If
                End If
            End If
            If i <> Br.nspans Then
                If Br.ESTBspliceL1(i + 1).Bar > 0 Then ' Top left splice
                    If Br.ESTBspliceL2(i + 1).Bar > 0 Then
                        getTopRatingPoint_E(i, Br.ESTBspliceL1(i + 1).X2, i + 1)
                        getTopRatingPoint_E(i, Br.ESTBMain(i + 1).X1, i + 1)
                        getTopRatingPoint_E(i, Br.ESTBspliceL2(i + 1).X1, i + 1)
                        getTopRatingPoint_E(i, Br.ESTBspliceL2(i + 1).X2, i + 1)
                    Else
                        getTopRatingPoint_E(i, Br.ESTBspliceL1(i + 1).X2, i + 1)
                        getTopRatingPoint_E(i, Br.ESTBMain(i + 1).X1, i + 1)
                    End If
                End If
            End If
            ' End spans use the one interior support for all 15 points.
            If i = 1 Then 'End span
                For j = 0 To 14
                    getTopRatingPoint_E(i, SD(i, j).x, i + 1)
                Next
                If Br.ESTBcut(i + 1).X1 > 0 Then ' Top bar cut at left end
                    getTopRatingPoint_E(i, Br.ESTBcut(i + 1).X1 + Br.ESTBcut(i + 1).ext1, i + 1)
                End If
            ElseIf i = Br.nspans Then ' End span
                For j = 0 To 14
                    getTopRatingPoint_E(i, SD(i, j).x, i)
                Next
                If Br.ESTBcut(i).X2 < Br.l(i) Then ' Top bar cut at right end
                    getTopRatingPoint_E(i, Br.ESTBcut(i).X2 - Br.ESTBcut(i).ext2, i)
                End If
            Else ' Interior span
                For j = 0 To 7
                    getTopRatingPoint_E(i, SD(i, j).x, i)
                Next
                For j = 8 To 14
                    getTopRatingPoint_E(i, SD(i, j).x, i + 1)
                Next
                ' In interior spans, a cut end is added only when it lies in the half of the span
                ' nearer its own bar group.
                If Br.ESTBcut(i + 1).X1 > Br.l(i) / 2 Then ' Top bar cut at left end
                    getTopRatingPoint_E(i, Br.ESTBcut(i + 1).X1 + Br.ESTBcut(i + 1).ext1, i + 1)
                End If
                If Br.ESTBcut(i).X2 < Br.l(i) / 2 Then ' Top bar cut at right end
                    getTopRatingPoint_E(i, Br.ESTBcut(i).X2 - Br.ESTBcut(i).ext2, i)
                End If
            End If

            For j = 1 To Br.SVnum + 2
                Sort_LR_T_E(j, i)
            Next
            Sort_T_Fatigue_E(i)
        Next
    End Sub

    ''' <summary>
    ''' This is a lever-rule fraction rather than a percent, and it exceeds 1 when x &lt; OH. For
    ''' spa = 5, OH = 2, x = 3: (7 - 3)/5 = 0.8. Loads at or beyond spa + OH give 0.
    ''' </summary>
    Public Function ExtPileRatio(x As Single, spa As Single, OH As Single) As Single     'returns % of interior pile
        Dim wx As Single, ratio As Single
        wx = spa + OH - x
        If x < spa + OH Then
            ratio = wx / spa
        Else
            ratio = 0
        End If
        Return ratio
    End Function

    ''' <summary>
    ''' Fraction x/spa, so x = 2, spa = 5 gives 0.4. Any x at or beyond spa gives 0.
    ''' </summary>
    Public Function IntPileRatio(x As Single, spa As Single) As Single
        Dim ratio As Single
        If x < spa Then
            ratio = x / spa
        Else
            ratio = 0
        End If
        Return ratio
    End Function

    Public Sub getPileLoads(i As Integer)
        Dim w As Single, a As Single, b As Single, c As Single, d As Single, e As Single, f As Single, g As Single, h As Single, j As Single, k As Single, l As Single, m As Single, n As Single, o As Single, p As Single, s As Single, t As Single, u As Single, v As Single
        Dim R2(7) As Single, NWheels As Integer, q As Single, r As Single, easement As Single, jj As Integer, kk As Integer, nn As Integer, sumSq As Single, E_Est As Single, ESL_Est As Single

        'get uplift due to DC and DW, plus eccentric live load and dynamic load allowance
        'Assume Rumax prod. by NL (if exists) is non-eccentric
        c = CSng((1 - Br.RailBar / 100) * (2 * Br.rail / 1000) / Br.Bwidth * Math.Cos(Br.skew * 3.14159 / 180))  'DC per rail per unit width(ksf/ft/ft)

        k = CSng(ES_Width / Math.Cos(Br.skew * 3.14159 / 180))
        ' With full loading, both the max (r, q) and min (n, o) sidelap loads use RDfull.
        ' Otherwise they use RDmax and RDmin. The max values feed compression and the min values
        ' feed uplift.
        If Br.ISFullLoad Then
            r = CSng(get_LoadFactor(Br.ISLF) * (Br.ISLineLoad * RDfull(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))  'Interior sidelap LL: Use Cs = 1.0
            n = CSng(get_LoadFactor(Br.ISLF) * (Br.ISLineLoad * RDfull(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))  'Interior sidelap LL: Use Cs = 1.0
        Else
            r = CSng(get_LoadFactor(Br.ISLF) * (Br.ISLineLoad * RDmax(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))  'Interior sidelap LL: Use Cs = 1.0
            n = CSng(get_LoadFactor(Br.ISLF) * (Br.ISLineLoad * RDmin(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))  'Interior sidelap LL: Use Cs = 1.0
        End If
        If Br.ESFullLoad Then
            q = CSng(get_LoadFactor(Br.ESLF) * (Br.ESLineLoad * RDfull(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))  'Exterior sidelap LL: Use Cs = 1.0
            o = CSng(get_LoadFactor(Br.ESLF) * (Br.ESLineLoad * RDfull(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))  'Exterior sidelap LL: Use Cs = 1.0
        Else
            q = CSng(get_LoadFactor(Br.ESLF) * (Br.ESLineLoad * RDmax(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))  'Exterior sidelap LL: Use Cs = 1.0
            o = CSng(get_LoadFactor(Br.ESLF) * (Br.ESLineLoad * RDmin(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))  'Exterior sidelap LL: Use Cs = 1.0
        End If
        s = CSng(1.25 * (Br.ESDL * RDfull(i) / 1000) * Math.Cos(Br.skew * 3.14159 / 180))     'Edge stop DL over 3' effective width (ksf)

        a = CSng((Br.RailBar / 100) * (Br.rail / 1000) / k)   'DC per 3" rail per unit width (ksf/ft/ft)
        b = CSng((Br.fws / 1000) * Br.Rwidth / Br.Bwidth * Math.Cos(Br.skew * 3.14159 / 180))    'DW
        g = CSng(((Br.Bwidth - Br.Rwidth) / 2 + 1) / Math.Cos(Br.skew * 3.14159 / 180))      'Sidewalk edge to 1st wheel (preliminary value; get rail dist.later)
        h = CSng(6 / Math.Cos(Br.skew * 3.14159 / 180))    'Spacing of interior girders (preliminary value; get rail dist. later)
        m = CSng(4 / Math.Cos(Br.skew * 3.14159 / 180))
        'get max dynamic load allowance  RDfull already multiplied by dyn. allw., so divide by 1.33
        If Support(i).UseDynamic Then
            ' 2.3275 = 1.75 x 1.33, the live load factor times the dynamic allowance. WheelMax =
            ' 16 gives 37.24 with dynamic allowance and 28 without.
            e = CSng(2.3275 * WheelMax)
        Else
            e = CSng(1.75 * WheelMax)
        End If
        ' A spacing of 5 ft 6 in gives 5.5.
        d = CSng(Support(i).PileSpaFt + Support(i).PileSpaIn / 12) ' Pile spacing
        If Support(i).IsCap Then
            l = Support(i).Overhang
            w = d + l    'define projection of external pile from centerline of support

            If i = 1 Then 'Add cap DL over a 1' strip for end spans
                ' Dividing by 144 turns an in² section into ft², giving cap weight per foot.
                p = CSng(Support(i).PavementDL + Br.Cuwt * (Support(i).Bneg / 2 * Br.tslab(i) + Support(i).Bneg * Support(i).CapDrop) / 144)
            ElseIf i = Br.nspans + 1 Then
                p = CSng(Support(i).PavementDL + Br.Cuwt * (Support(i).Bneg / 2 * Br.tslab(Br.nspans) + Support(i).Bneg * Support(i).CapDrop) / 144)
            Else
                p = CSng(Br.Cuwt * (Support(i).Bneg * Support(i).CapDrop) / 144)
            End If
            f = CSng(1.25 * (RDead(i) * Math.Cos(Br.skew * 3.14159 / 180) + p + c * RDfull(i)) + 1.5 * b * RDfull(i))  'Hypothetical pile load per foot of girder at end pile
            'Get uplift(Maximize Pmin for uplift so compression is minimized ahead)
            If Support(i).UseDynamic Then
                Support(i).Uplift = CSng(Br.NL * Rumin(i) + 0.9 * (p * SkewWidth() + RDead(i) * Br.Bwidth + 2 * Br.rail * (RDfull(i)) / 1000))
            Else
                Support(i).Uplift = CSng(Br.NL * RuminNoDynamic(i) + 0.9 * (p * SkewWidth() + RDead(i) * Br.Bwidth + 2 * Br.rail * (RDfull(i)) / 1000))
            End If
            ' Both edge strips of width k carry edge DL at 0.9 plus the min exterior sidelap load.
            ' The remaining deck width carries the min interior sidelap load.
            Support(i).Uplift += (0.9 * s + o) * 2 * k + n * (Br.Bwidth - 2 * k)
            'Get interior pile reactions(Max load maximizes compression)
            If Support(i).UseDynamic Then
                ' Two wheel loads are taken out of the lane reaction because the first two wheels
                ' are placed separately through ExtPileRatio below. Removing this subtraction
                ' would count them twice.
                j = CSng(Br.NL * (Rumax(i) - 2 * e) / SkewWidth()) 'Add back only inner loads [ASSUME THE FIRST 2 ARE ECCENTRIC]
            Else
                j = CSng(Br.NL * (RumaxNoDynamic(i) - 2 * e) / SkewWidth()) 'Add back only inner loads [ASSUME THE FIRST 2 ARE ECCENTRIC]
            End If

            v = CSng(RDfull(i) * 1.25 * a)
            'Get external pile load from all loads
            If Br.DE_NoESVehicle Then 'For deck joists 
                ' With more than one space, moments are taken about the first interior pile: load
                ' over w with its centroid at w/2, divided by d. With d = 5, l = 2 and f = 2 this
                ' gives 2*7*3.5/5 = 9.8. With one space, the pile takes the tributary width l +
                ' d/2.
                If Support(i).nSpa > 1 Then Support(i).ExtPile = CSng(f * w * (w / 2) / d) Else Support(i).ExtPile = CSng(f * (l + d / 2)) 'DC and pavement loads
                'Truck loads
                Support(i).ExtPile += e * ExtPileRatio(k + 1, d, l)
                Support(i).ExtPile += e * ExtPileRatio(k + h + 1, d, l)
            Else
                If Support(i).nSpa > 1 Then Support(i).ExtPile = CSng((j + f) * w * (w / 2) / d) Else Support(i).ExtPile = CSng((j + f) * (l + d / 2)) 'DC and pavement loads
                'Truck loads
                Support(i).ExtPile += e * ExtPileRatio(g, d, l)
                Support(i).ExtPile += e * ExtPileRatio(g + h, d, l)
                If Br.NL > 1 Then Support(i).ExtPile += e * ExtPileRatio(g + h + m, d, l)
            End If

            'ES LL
            If k > w Then
                Support(i).ExtPile += (q + s + v) * w * (w / 2) / d
            Else
                Support(i).ExtPile += (q + s + v) * k * (w - k / 2) / d
                Support(i).ExtPile += r * (w - k) * (w - k) / 2 / d
            End If
            If Support(i).nSpa > 1 Then
                ' Wheel line offsets alternate h and m. easement is 2, 4 or 6 wheels for 1, 2 or 3
                ' and more lanes, so R2(1..6) covers every case and R2(7) stays 0.
                R2(1) = 0 : R2(2) = h : R2(3) = R2(2) + m : R2(4) = R2(3) + h : R2(5) = R2(4) + m : R2(6) = R2(5) + h
                If Br.NL = 1 Then easement = 2 Else If Br.NL = 2 Then easement = 4 Else easement = 6
                'Check if any critical reaction placement exists within one pile spacing
                Support(i).IntPile = 0
                ' Trial positions run from 0.1d to 1.9d in steps of 0.1d. Each wheel kk is tried
                ' as the reference, and only the largest summed reaction is kept.
                For jj = 1 To 19
                    ESL_Est = d * jj / 10
                    For kk = 1 To CInt(easement)
                        E_Est = 0
                        For nn = 1 To CInt(easement)
                            E_Est += getR(e, ESL_Est + (R2(kk) - R2(nn)), d)
                        Next
                        If E_Est > Support(i).IntPile Then Support(i).IntPile = E_Est     'Add wheel reaction to max. reaction
                    Next
                Next
                ' Uniform lane, dead and sidelap loads over one pile spacing are added after the
                ' peak wheel placement.
                Support(i).IntPile += (j + f + r) * d
            Else
                ' A single space has no interior pile.
                Support(i).IntPile = 0
            End If
        Else 'Not a cap
            If i = 1 Then 'Get cap weight (based on deck width, 1' strip for end spans)
                p = CSng(Br.Cuwt * (Support(i).Bneg / 2 * Br.tslab(i) + Support(i).Bneg * Support(i).CapDrop) / 144 + Support(i).PavementDL)
            ElseIf i = Br.nspans + 1 Then
                p = CSng(Br.Cuwt * (Support(i).Bneg / 2 * Br.tslab(Br.nspans) + Support(i).Bneg * Support(i).CapDrop) / 144 + Support(i).PavementDL)
            Else
                p = CSng(Br.Cuwt * (Support(i).Bneg * Support(i).CapDrop) / 144)
            End If
            'Get uplift(Maximize Pmin for uplift so compression is minimized ahead)
            If Support(i).UseDynamic Then
                Support(i).Uplift = CSng(Br.NL * Rumin(i) + 0.9 * (p * SkewWidth() + RDead(i) * Br.Bwidth + 2 * Br.rail * (RDfull(i)) / 1000))
            Else
                Support(i).Uplift = CSng(Br.NL * RuminNoDynamic(i) + 0.9 * (p * SkewWidth() + RDead(i) * Br.Bwidth + 2 * Br.rail * (RDfull(i)) / 1000))
            End If
            Support(i).Uplift += (0.9 * s + o) * 2 * k + n * (Br.Bwidth - 2 * k)

            'Use same truck reactions for int and ext piles, as they will be the same for deck joists
            If Support(i).UseDynamic Then u = Rumax(i) Else u = RumaxNoDynamic(i)

            Support(i).ExtPile = CSng(1.25 * (p * SkewWidth() + RDead(i) * (Br.Bwidth)) + RDfull(i) * (1.25 * (2 * Br.rail / 1000) + 1.5 * Br.fws * Br.Rwidth / 1000)) ' Pile 1 (= Pile 4)
            Support(i).ExtPile += (s + q) * 2 * k + r * (Br.Bwidth - 2 * k)
            ' Dead and sidelap loads are shared equally by the nSpa + 1 piles. IntPile is copied
            ' from this before any truck loads are added.
            Support(i).ExtPile = Support(i).ExtPile / (Support(i).nSpa + 1)
            'Get min spurious reaction from uplift due to ES (Determine this after distributing truck loads)
            Support(i).IntPile = Support(i).ExtPile
            'Distribute ES LL uniformly based on distance diff between girders and exterior piles
            t = Support(i).nSpa * d / 2
            sumSq = 0
            For jj = 0 To Support(i).nSpa
                sumSq += (t - d * jj) ^ 2
            Next
            t = sumSq / t
            g = CSng((Br.Bwidth - Br.Rwidth) / 2 / Math.Cos(Br.skew * 3.14159 / 180))   'Sidewalk edge to 1st wheel
            h = CSng(10 / Math.Cos(Br.skew * 3.14159 / 180))         'Wheel spacing
            ' With NL*10 > Rwidth, the count falls to Int(Rwidth/10), one wheel line per 10 ft of
            ' roadway. Otherwise it is NL.
            If Br.NL * 10 > Br.Rwidth Then NWheels = CInt(Int(Br.Rwidth / 10)) Else NWheels = CInt(Br.NL)   'Only allow one line of wheels per 10 ft of width
            For jj = 1 To NWheels
                v = CSng(SkewWidth() / 2 - (g + (jj - 0.5) * h))
                ' The direct share u/(nSpa+1) plus the eccentric share. Only a positive total is
                ' added to the exterior pile.
                s = u / (Support(i).nSpa + 1) + CSng(u * v / t)  'Add positive value to ext. pile
                If s > 0 Then Support(i).ExtPile += s
                ' Same wheel with the eccentric share reversed, as seen by the pile on the
                ' opposite edge. Only a negative total is kept, and it lowers IntPile as a minimum
                ' reaction.
                s = u / (Support(i).nSpa + 1) + CSng(u * v / t) * -1     'Spurious reaction from truck opposite pile 4  ' - 5-30-06
                If s < 0 Then Support(i).IntPile += s    'Reduce min. int pile reaction
            Next
        End If
    End Sub
    ''' <summary>
    ''' The cap is CapDrop deeper than the slab over the support (h as DesignCap takes it); d[+]
    ''' reaches the bottom steel and d[-] the top steel.
    ''' </summary>
    Public Sub FindCapDepths(ByVal s As Integer)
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

    Public Sub GetPileSpa(s As Integer)
        Try
            Dim pileWidth As Single                      'width of lined up pile segments
            pileWidth = SkewWidth()
            ' A nonpositive spacing defaults to 5 ft. A spacing at least as wide as the row is cut
            ' to the whole-foot row width.
            If Support(s).PileSpaFt <= 0 Then Support(s).PileSpaFt = 5 : Support(s).PileSpaIn = 0
            If Support(s).PileSpaFt >= pileWidth Then Support(s).PileSpaFt = CInt(Fix(pileWidth)) : Support(s).PileSpaIn = 0
            ' Example: width 32, spacing 5 gives nSpa = 6 and overhang (32 - 30)/2 = 1. With MinOH
            ' = 1.5 this becomes nSpa = 5 and overhang 3.5.
            Support(s).nSpa = CInt(Fix(pileWidth / (Support(s).PileSpaFt + Support(s).PileSpaIn / 12)))
            Support(s).Overhang = CSng((pileWidth - Support(s).nSpa * (Support(s).PileSpaFt + Support(s).PileSpaIn / 12)) / 2)
            If Support(s).Overhang < Support(s).MinOH Then        'reduce # of spaces by 1 (increases pile spa)
                ' With one space there is none to drop, so the spacing is cut by 1 ft and the
                ' count is recomputed.
                If Support(s).nSpa = 1 Then
                    Support(s).PileSpaFt -= 1
                    Support(s).nSpa = CInt(Fix(pileWidth / (Support(s).PileSpaFt + Support(s).PileSpaIn / 12)))
                    Support(s).Overhang = CSng((pileWidth - Support(s).nSpa * (Support(s).PileSpaFt + Support(s).PileSpaIn / 12)) / 2)
                Else
                    Support(s).nSpa -= 1
                    Support(s).Overhang = CSng((pileWidth - Support(s).nSpa * (Support(s).PileSpaFt + Support(s).PileSpaIn / 12)) / 2)
                End If
            End If
        Catch : End Try
    End Sub
    Public Function SkewWidth() As Single                       'width of lined up pile segments
        ' The deck width is measured along the skewed support. 30 ft at 30 degrees gives 34.64 ft.
        Return CSng(Br.Bwidth / Math.Cos(Br.skew * 3.14159 / 180))
    End Function

End Module

' Builds, for each span, a list of positions where bottom (ESBSCP) or top (ESTSCP) reinforcement
' must be checked, with a per-span counter (nESBSCP/nESTSCP) that each helper increments before
' writing its entry. BottomSectionCheck_E and TopSectionCheck_E walk the splice, main-bar and
' cut-bar layouts in Br and call the helpers region by region, then sort each span's points by
' position. A helper may add a point where the demand taken from DE_E at one of the 15 SD stations
' exceeds a running maximum. The rest of the module computes factored moment capacity, fatigue
' steel stresses and interpolated steel areas, and sorts rating and fatigue point arrays by X.
Imports MigraDoc.RtfRendering
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.DocumentObjectModel.Tables
Imports MigraDoc.DocumentObjectModel.Styles
Partial Module Module1
    ''' <summary>
    ''' Records a top check point at the splice end AtX. It then looks back over the stations
    ''' between pX and AtX for one whose required top steel exceeds everything recorded so far, and
    ''' if one is found it adds that station as a second point.
    ''' </summary>
    Sub TopSpliceSC_E(i As Integer, AtX As Single, pX As Single, Xbar As Integer, Pbar As Integer, cbar As Integer)
        Dim m As Integer
        Dim mx As Integer
        Dim tsc As SectionCheckPoint = getTopSection_E(i, cbar, AtX)
        ' The counter is incremented before writing, so entries for span i occupy indices 1 to
        ' nESTSCP(i).
        nESTSCP(i) += 1
        ESTSCP(i, nESTSCP(i)).X = AtX
        ESTSCP(i, nESTSCP(i)).AsR = tsc.AsR
        ESTSCP(i, nESTSCP(i)).AsP = tsc.AsP
        ESTSCP(i, nESTSCP(i)).Ms = tsc.Ms
        ESTSCP(i, nESTSCP(i)).Smax = tsc.Smax
        ESTSCP(i, nESTSCP(i)).Sprov = tsc.Sprov
        mx = -1
        ' The running maximum starts at the AsR just recorded, raised to the previous point's AsR
        ' when one exists. A station therefore only qualifies if it needs more than both
        ' neighbouring recorded points.
        Dim Asm As Single = ESTSCP(i, nESTSCP(i)).AsR
        If nESTSCP(i) <> 1 Then
            If Asm < ESTSCP(i, nESTSCP(i) - 1).AsR Then
                Asm = ESTSCP(i, nESTSCP(i) - 1).AsR
            End If
        End If
        ' The larger of the two bar numbers selects which DE_E table is scanned.
        m = Xbar
        If m < Pbar Then
            m = Pbar
        End If
        ' Scans all 15 stations; only those with pX <= x <= AtX take part. mx ends as the station
        ' with the highest asn above the seed, because each raise of Asm also moves mx. For
        ' example, with a seed of 1.2 and in-range asn values of 1.0, 1.5, 1.4 and 1.8, mx lands
        ' on the 1.8 station.
        For j As Integer = 0 To 14
            If SD(i, j).x >= pX And SD(i, j).x <= AtX Then
                ' The first DE_E index is the bar number minus 4, so a bar number below 4 would
                ' index below zero.
                If Asm < DE_E(m - 4, i, j).asn Then
                    Asm = DE_E(m - 4, i, j).asn
                    mx = j
                End If
            End If
        Next
        ' mx stays -1 when no station in range beats the seed, and then no extra point is added
        ' and no sort happens.
        If mx >= 0 Then
            nESTSCP(i) += 1
            tsc = getTopSection_E(i, cbar, SD(i, mx).x)
            ESTSCP(i, nESTSCP(i)).X = tsc.X
            ESTSCP(i, nESTSCP(i)).AsR = tsc.AsR
            ESTSCP(i, nESTSCP(i)).AsP = tsc.AsP
            ESTSCP(i, nESTSCP(i)).Ms = tsc.Ms
            ESTSCP(i, nESTSCP(i)).Smax = tsc.Smax
            ESTSCP(i, nESTSCP(i)).Sprov = tsc.Sprov
            ' Sorting keeps the span's points in position order after the out-of-order insert.
            SortTopSpanSection_E(i)
        End If


    End Sub
    'Bottom Section Checks
    Sub BottomLastSegmentSC_E(i As Integer, AsLast As Single, StartX As Single, EndX As Single, barsize As Integer)

        Dim mx As Integer
        Dim m As Integer
        mx = -1
        ' Seeded with AsLast, which callers pass as the AsR of the span's most recent point, or 0
        ' to accept any station. Only the station with the largest asp above that seed inside
        ' StartX..EndX is recorded.
        Dim Asm As Single = AsLast
        For j As Integer = 0 To 14
            If SD(i, j).x >= StartX And SD(i, j).x <= EndX Then
                If Asm < DE_E(barsize - 4, i, j).asp Then
                    Asm = DE_E(barsize - 4, i, j).asp
                    mx = j
                End If
            End If
        Next
        If mx >= 0 Then
            nESBSCP(i) += 1
            Dim bsc As SectionCheckPoint = getBottomSection_E(i, SD(i, mx).x)
            ESBSCP(i, nESBSCP(i)).X = bsc.X
            ESBSCP(i, nESBSCP(i)).AsP = bsc.AsP
            ESBSCP(i, nESBSCP(i)).AsR = bsc.AsR
            ESBSCP(i, nESBSCP(i)).Ms = bsc.Ms
            ESBSCP(i, nESBSCP(i)).Smax = bsc.Smax
            ESBSCP(i, nESBSCP(i)).Sprov = bsc.Sprov
            SortBottomSpanSection_E(i)
        End If

    End Sub
    'Top Section Checks
    Sub TopLastSegmentSC_E(i As Integer, AsLast As Single, StartX As Single, EndX As Single, barsize As Integer, cbar As Integer)

        Dim mx As Integer
        Dim m As Integer
        mx = -1
        ' Same search as the bottom version, but it reads the negative-moment demand asn and
        ' builds the point through getTopSection_E with the cut-bar number cbar.
        Dim Asm As Single = AsLast
        For j As Integer = 0 To 14
            If SD(i, j).x >= StartX And SD(i, j).x <= EndX Then
                If Asm < DE_E(barsize - 4, i, j).asn Then
                    Asm = DE_E(barsize - 4, i, j).asn
                    mx = j
                End If
            End If
        Next
        If mx >= 0 Then
            nESTSCP(i) += 1
            Dim tsc As SectionCheckPoint = getTopSection_E(i, cbar, SD(i, mx).x)
            ESTSCP(i, nESTSCP(i)).X = tsc.X
            ESTSCP(i, nESTSCP(i)).AsR = tsc.AsR
            ESTSCP(i, nESTSCP(i)).AsP = tsc.AsP
            ESTSCP(i, nESTSCP(i)).Ms = tsc.Ms
            ESTSCP(i, nESTSCP(i)).Smax = tsc.Smax
            ESTSCP(i, nESTSCP(i)).Sprov = tsc.Sprov
            SortTopSpanSection_E(i)
        End If
    End Sub
    ''' <summary>
    ''' Adds a bottom check point at a bar cut-off location and re-sorts the span's list
    ''' immediately.
    ''' </summary>
    Sub BottomCutBarSC_E(i As Integer, Atx As Single)
        Dim m As Integer
        Dim mx As Integer
        Dim bsc As SectionCheckPoint = getBottomSection_E(i, Atx)
        nESBSCP(i) += 1
        ESBSCP(i, nESBSCP(i)).X = bsc.X
        ESBSCP(i, nESBSCP(i)).AsP = bsc.AsP
        ESBSCP(i, nESBSCP(i)).AsR = bsc.AsR
        ESBSCP(i, nESBSCP(i)).Ms = bsc.Ms
        ESBSCP(i, nESBSCP(i)).Smax = bsc.Smax
        ESBSCP(i, nESBSCP(i)).Sprov = bsc.Sprov
        SortBottomSpanSection_E(i)
    End Sub
    ''' <summary>
    ''' Adds a top check point at Atx without sorting. TopSectionCheck_E sorts every span once after
    ''' all of its points are added.
    ''' </summary>
    Sub TopCutBarSC_E(i As Integer, Atx As Single, cbar As Integer)
        Dim m As Integer
        Dim mx As Integer
        Dim tsc As SectionCheckPoint = getTopSection_E(i, cbar, Atx)
        nESTSCP(i) += 1
        ESTSCP(i, nESTSCP(i)).X = Atx
        ESTSCP(i, nESTSCP(i)).AsR = tsc.AsR
        ESTSCP(i, nESTSCP(i)).AsP = tsc.AsP
        ESTSCP(i, nESTSCP(i)).Ms = tsc.Ms
        ESTSCP(i, nESTSCP(i)).Smax = tsc.Smax
        ESTSCP(i, nESTSCP(i)).Sprov = tsc.Sprov

    End Sub
    ''' <summary>
    ''' setBottomBarSections_E runs first, since the loop below relies on the bar layout stored in
    ''' Br.
    ''' </summary>
    Sub BottomSectionCheck_E()
        'Check Bottom 
        'bar Cut of (-) bars
        'increase Mr for (-) bars
        setBottomBarSections_E()
        ' Each span gets its cut-bar development length and a fresh point count of 0. The left
        ' splices (L1, then optionally L2, then the main bar) are processed in order, followed by
        ' the right side.
        For i As Integer = 1 To Br.nspans
            'Find bar development length
            Br.ESBBcut(i).Ld = GetBB_Ld(Br.ESBBcut(i).Bar)
            ' check if there are any bottom splices...
            nESBSCP(i) = 0
            ' A left splice exists only when its bar number is positive. The first segment runs
            ' from 0 to where L1's lap begins (X2 minus the splice length), and each splice call
            ' receives the incoming and outgoing bar numbers.
            If Br.ESBBspliceL1(i).Bar > 0 Then
                ' we need to have a section in the begining..
                BottomSegmentSC_E(i, Br.ESBBspliceL1(i).X2 - Br.ESBBspliceL1(i).Splice, 0, Br.ESBBspliceL1(i).Bar)
                If Br.ESBBspliceL2(i).Bar > 0 Then
                    BottomSpliceSC_E(i, Br.ESBBspliceL1(i).X2, Br.ESBBspliceL2(i).X1, Br.ESBBspliceL2(i).Bar, Br.ESBBspliceL1(i).Bar)
                    BottomSegmentSC_E(i, Br.ESBBspliceL2(i).X2 - Br.ESBBspliceL2(i).Splice, Br.ESBBspliceL1(i).X2, Br.ESBBspliceL2(i).Bar)
                    BottomSpliceSC_E(i, Br.ESBBspliceL2(i).X2, Br.ESBBMain(i).X1, Br.ESBBMain(i).Bar, Br.ESBBspliceL2(i).Bar)
                Else
                    BottomSpliceSC_E(i, Br.ESBBspliceL1(i).X2, Br.ESBBMain(i).X1, Br.ESBBMain(i).Bar, Br.ESBBspliceL1(i).Bar)
                End If
            End If
            ' The right side is handled from the main bar outward: the segment up to the first
            ' right splice, the main-to-R2 splice, the R2 segment, the R2-to-R1 splice, and
            ' finally the tail to the span length l(i). The segment's start point is the end of
            ' whichever left splice was the last one present, or 0.
            If Br.ESBBspliceR2(i).Bar > 0 Then
                If Br.ESBBspliceL1(i).Bar > 0 Then
                    If Br.ESBBspliceL2(i).Bar > 0 Then
                        BottomSegmentSC_E(i, Br.ESBBspliceR2(i).X1, Br.ESBBspliceL2(i).X2, Br.ESBBMain(i).Bar)
                    Else
                        BottomSegmentSC_E(i, Br.ESBBspliceR2(i).X1, Br.ESBBspliceL1(i).X2, Br.ESBBMain(i).Bar)
                    End If
                Else
                    BottomSegmentSC_E(i, Br.ESBBspliceR2(i).X1, 0, Br.ESBBMain(i).Bar)
                End If
                BottomSpliceSC_E(i, Br.ESBBMain(i).X2, Br.ESBBspliceR2(i).X1, Br.ESBBspliceR2(i).Bar, Br.ESBBMain(i).Bar)
                BottomSegmentSC_E(i, Br.ESBBspliceR1(i).X1, Br.ESBBMain(i).X2, Br.ESBBspliceR2(i).Bar)
                BottomSpliceSC_E(i, Br.ESBBspliceR2(i).X2, Br.ESBBspliceR1(i).X1, Br.ESBBspliceR1(i).Bar, Br.ESBBspliceR2(i).Bar)
                ' The last point added so far supplies the AsLast seed, so the tail scan only adds
                ' a station whose demand exceeds it.
                BottomLastSegmentSC_E(i, ESBSCP(i, nESBSCP(i)).AsR, Br.ESBBspliceR2(i).X2, Br.l(i), Br.ESBBspliceR1(i).Bar)
            Else
                If Br.ESBBspliceR1(i).Bar > 0 Then
                    If Br.ESBBspliceL1(i).Bar > 0 Then
                        If Br.ESBBspliceL2(i).Bar > 0 Then
                            BottomSegmentSC_E(i, Br.ESBBspliceR1(i).X1, Br.ESBBspliceL2(i).X2, Br.ESBBMain(i).Bar)
                        Else
                            BottomSegmentSC_E(i, Br.ESBBspliceR1(i).X1, Br.ESBBspliceL1(i).X2, Br.ESBBMain(i).Bar)
                        End If
                    Else
                        BottomSegmentSC_E(i, Br.ESBBspliceR1(i).X1, 0, Br.ESBBMain(i).Bar)
                    End If
                    BottomSpliceSC_E(i, Br.ESBBMain(i).X2, Br.ESBBspliceR1(i).X1, Br.ESBBspliceR1(i).Bar, Br.ESBBMain(i).Bar)
                    BottomLastSegmentSC_E(i, ESBSCP(i, nESBSCP(i)).AsR, Br.ESBBMain(i).X2, Br.l(i), Br.ESBBspliceR1(i).Bar)
                Else
                    If Br.ESBBspliceL1(i).Bar > 0 Then
                        If Br.ESBBspliceL2(i).Bar > 0 Then
                            BottomLastSegmentSC_E(i, ESBSCP(i, nESBSCP(i)).AsR, Br.ESBBspliceL2(i).X2, Br.l(i), Br.ESBBMain(i).Bar)
                        Else
                            BottomLastSegmentSC_E(i, ESBSCP(i, nESBSCP(i)).AsR, Br.ESBBspliceL1(i).X2, Br.l(i), Br.ESBBMain(i).Bar)
                        End If
                    Else

                        ' With no splices at all, a seed of 0 over the full span records the
                        ' single station of greatest bottom demand, provided any station has a
                        ' positive demand.
                        BottomLastSegmentSC_E(i, 0, 0, Br.l(i), Br.ESBBMain(i).Bar)
                    End If
                End If
            End If
            ' Cut-bar points are offset inward by the extension lengths. They are added only when
            ' the cut does not start at 0 or end at the span length.
            If Br.ESBBcut(i).X1 > 0 Then
                BottomCutBarSC_E(i, Br.ESBBcut(i).X1 + Br.ESBBcut(i).ext1)
            End If
            If Br.ESBBcut(i).X2 < Br.l(i) Then
                BottomCutBarSC_E(i, Br.ESBBcut(i).X2 - Br.ESBBcut(i).ext2)
            End If
            ' A final sort, because segment and splice calls may have appended points out of
            ' position order.
            SortBottomSpanSection_E(i)
        Next

    End Sub
    ''' <summary>
    ''' Top bar groups are indexed by the span to their right, which is why development lengths are
    ''' computed only for indices 2 to nspans.
    ''' </summary>
    Sub TopSectionCheck_E()
        For i As Integer = 2 To Br.nspans
            Br.ESTBcut(i).Ld = GetTB_Ld(Br.ESTBcut(i).Bar)
        Next
        ' The top layout must be set after Ld is filled in, since setTopBarSections_E runs after
        ' the loop that sets it.
        setTopBarSections_E()
        'Check Top
        'bar Cut of (-) bars
        'increase Mr for (-) bars

        For i As Integer = 1 To Br.nspans
            ' Each span is reset, then it gathers points from top group i on one side (skipped for
            ' span 1) and from group i+1 on the other (skipped for the last span).
            nESTSCP(i) = 0

            ' Group i's right splices are walked from the main bar outward: main to R2 to R1 when
            ' R2 exists, or main to R1 when it does not. The tail scan ends at R1's X2 rather than
            ' at the span length.
            If i <> 1 Then
                'end span 
                If Br.ESTBspliceR1(i).Bar > 0 Then
                    If Br.ESTBspliceR2(i).Bar > 0 Then
                        TopSegmentSC_E(i, Br.ESTBspliceR2(i).X1, 0, Br.ESTBMain(i).Bar, Br.ESTBcut(i).Bar)
                        TopSpliceSC_E(i, Br.ESTBMain(i).X2, Br.ESTBspliceR2(i).X1, Br.ESTBspliceR2(i).Bar, Br.ESTBMain(i).Bar, Br.ESTBcut(i).Bar)
                        TopSegmentSC_E(i, Br.ESTBspliceR1(i).X1, Br.ESTBMain(i).X2, Br.ESTBspliceR2(i).Bar, Br.ESTBcut(i).Bar)
                        TopSpliceSC_E(i, Br.ESTBspliceR2(i).X2, Br.ESTBspliceR1(i).X1, Br.ESTBspliceR1(i).Bar, Br.ESTBspliceR2(i).Bar, Br.ESTBcut(i).Bar)
                        TopLastSegmentSC_E(i, ESTSCP(i, nESTSCP(i)).AsR, Br.ESTBspliceR2(i).X2, Br.ESTBspliceR1(i).X2, Br.ESTBspliceR1(i).Bar, Br.ESTBcut(i).Bar)
                    Else
                        TopSegmentSC_E(i, Br.ESTBspliceR1(i).X1, 0, Br.ESTBMain(i).Bar, Br.ESTBcut(i).Bar)
                        TopSpliceSC_E(i, Br.ESTBMain(i).X2, Br.ESTBspliceR1(i).X1, Br.ESTBspliceR1(i).Bar, Br.ESTBMain(i).Bar, Br.ESTBcut(i).Bar)
                        TopLastSegmentSC_E(i, ESTSCP(i, nESTSCP(i)).AsR, Br.ESTBMain(i).X2, Br.ESTBspliceR1(i).X2, Br.ESTBspliceR1(i).Bar, Br.ESTBcut(i).Bar)
                    End If
                Else
                    ' Without right splices, the scan covers 0 to the main bar's X2 with a seed of
                    ' 0.
                    TopLastSegmentSC_E(i, 0, 0, Br.ESTBMain(i).X2, Br.ESTBMain(i).Bar, Br.ESTBcut(i).Bar)
                End If
            End If

            ' Group i+1's left splices are walked from L2 or L1 toward its main bar. The tail scan
            ' runs from the last splice's X2 to l(i).
            If i <> Br.nspans Then
                'start span
                If Br.ESTBspliceL1(i + 1).Bar > 0 Then
                    If Br.ESTBspliceL2(i + 1).Bar > 0 Then
                        TopSegmentSC_E(i, Br.ESTBspliceL2(i + 1).X1, Br.ESTBspliceL1(i + 1).X1, Br.ESTBspliceL1(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                        TopSpliceSC_E(i, Br.ESTBspliceL1(i + 1).X2, Br.ESTBspliceL2(i + 1).X1, Br.ESTBspliceL2(i + 1).Bar, Br.ESTBspliceL1(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                        TopSegmentSC_E(i, Br.ESTBMain(i + 1).X1, Br.ESTBspliceL1(i + 1).X2, Br.ESTBspliceL2(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                        TopSpliceSC_E(i, Br.ESTBspliceL2(i + 1).X2, Br.ESTBMain(i + 1).X1, Br.ESTBMain(i + 1).Bar, Br.ESTBspliceL2(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                        TopLastSegmentSC_E(i, ESTSCP(i, nESTSCP(i)).AsR, Br.ESTBspliceL2(i + 1).X2, Br.l(i), Br.ESTBMain(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                    Else
                        TopSegmentSC_E(i, Br.ESTBMain(i + 1).X1, Br.ESTBspliceL1(i + 1).X1, Br.ESTBspliceL1(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                        TopSpliceSC_E(i, Br.ESTBspliceL1(i + 1).X2, Br.ESTBMain(i + 1).X1, Br.ESTBMain(i + 1).Bar, Br.ESTBspliceL1(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                        TopLastSegmentSC_E(i, ESTSCP(i, nESTSCP(i)).AsR, Br.ESTBspliceL1(i + 1).X2, Br.l(i), Br.ESTBMain(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                    End If
                Else
                    ' With no left splice in group i+1, the scan starts at that group's main bar
                    ' X1 and has no seed.
                    TopLastSegmentSC_E(i, 0, Br.ESTBMain(i + 1).X1, Br.l(i), Br.ESTBMain(i + 1).Bar, Br.ESTBcut(i + 1).Bar)
                End If
            End If

            'Bar cut off
            If i = 1 Then
                ' End spans test the cut against 0 or the span length. Interior spans test each
                ' cut against half the span (l(i)/2), adding a point only when the cut differs
                ' from it.
                If Br.ESTBcut(i + 1).X1 <> 0 Then
                    TopCutBarSC_E(i, Br.ESTBcut(i + 1).X1 + Br.ESTBcut(i + 1).ext1, Br.ESTBcut(i + 1).Bar)
                End If
            ElseIf i = Br.nspans Then
                If Br.ESTBcut(i).X2 <> Br.l(i) Then
                    TopCutBarSC_E(i, Br.ESTBcut(i).X2 - Br.ESTBcut(i).ext2, Br.ESTBcut(i).Bar)
                End If
            Else
                If Br.ESTBcut(i + 1).X1 <> Br.l(i) / 2 Then
                    TopCutBarSC_E(i, Br.ESTBcut(i + 1).X1 + Br.ESTBcut(i + 1).ext1, Br.ESTBcut(i + 1).Bar)
                End If
                If Br.ESTBcut(i).X2 <> Br.l(i) / 2 Then
                    TopCutBarSC_E(i, Br.ESTBcut(i).X2 - Br.ESTBcut(i).ext2, Br.ESTBcut(i).Bar)
                End If
            End If
            ' TopCutBarSC_E does not sort, so this sort restores position order for every span.
            SortTopSpanSection_E(i)
        Next

    End Sub
    ''' <summary>
    ''' Returns the strength-reduced nominal moment (PhiMn) and the Phi used. Beta_One falls
    ''' linearly from 0.85 to 0.65 between Br.Fc of 4 and 8; for example, Fc = 5 gives 0.85 - 0.05 =
    ''' 0.80.
    ''' </summary>
    Function FindMn(Ast As Single, b As Single, d As Single) As MomentCalc
        Dim Beta_One As Single
        If Br.Fc <= 4 Then
            Beta_One = 0.85
        ElseIf Br.Fc >= 8 Then
            Beta_One = 0.65
        Else
            Beta_One = 0.85 - 0.05 * (Br.Fc - 4)
        End If
        Dim et As Single = StrainTl()
        Dim ety As Single = StrainCl()
        Dim user_c As Single
        Dim Phi, PhiC, PhiT, Mn As Single
        Dim a As Single
        ' Dividing by Beta_One makes a the neutral-axis depth c, not the stress-block depth, and
        ' the moment arm later applies Beta_One * a / 2.
        a = Ast * Br.Fy / (0.85 * Br.Fc * Beta_One * b)
        ' Tensile steel strain from linear strain with 0.003 at the compression face: 0.003 * (d -
        ' c) / c. For example, d / a = 4 gives 0.009.
        user_c = 0.003 * (d / a - 1.0)
        ' If the steel has not reached ety, assuming it yields is invalid, so c is re-solved with
        ' the steel stress taken as 29000 times its strain.
        If user_c < ety Then
            Phi = 0.75
            ' Positive root of 0.85 * Fc * Beta_One * b * c^2 + 87 * Ast * c - 87 * Ast * d = 0
            ' (with 87 = 0.003 * 29000), after division by 87 * Ast. This is where the constants
            ' 1133.333 and 566.667 come from (4 and 2 times 283.333).
            a = (Math.Sqrt(1 + (1133.333) * Br.Fc * d * b * Beta_One / (29000.0 * Ast)) - 1) / (566.667 * Br.Fc * b * Beta_One / (29000.0 * Ast))
            user_c = 0.003 * (d / a - 1.0)
            ' Steel force here is the elastic stress times Ast. 29000000.0 carries the same factor
            ' of 1000 that the yielding branch applies to Fy.
            Mn = Phi * 29000000.0 * user_c * Ast * (d - Beta_One * a / 2)
        Else
            ' Above et the full 0.9 applies. Between ety and et, FindPhi supplies the factor from
            ' the strain.
            If user_c > et Then
                Phi = 0.9
            Else
                Phi = FindPhi(user_c, et, ety)
            End If

            ' Yielding branch: force Fy * Ast acting at d minus half the stress-block depth.
            Mn = Phi * Br.Fy * 1000.0 * Ast * (d - Beta_One * a / 2.0)
        End If
        FindMn.Phi = Phi
        FindMn.PhiMn = Mn
        Return FindMn
    End Function
    ''' <summary>
    ''' Returns service-level steel stresses for the fatigue moments, or zero for both when Mfmax is
    ''' 1 or less. Mfmin is used as given; it is not made positive.
    ''' </summary>
    Function get_fatigue(i As Integer, AtX As Single, d As Single, drev As Single, Asrev As Single, b As Single, h As Single, AsAtX As Single, cbari As Integer, Mfmax As Single, Mfmin As Single) As FatigueCalc
        ' Although named Ec, this holds the modular ratio 29000 / Br.Ec, which the cracked-section
        ' formulas below use.
        Dim Ec As Single = 29000 / Br.Ec
        Dim k As Single
        Dim j As Single
        Dim fsmax As Single
        Dim fsmin As Single
        Dim rho As Single
        Dim a As Single
        If Mfmax > 1 Then
            'get fsmax
            rho = AsAtX / (b * d)
            ' k is the cracked elastic neutral-axis ratio, sqrt((n*rho)^2 + 2*n*rho) - n*rho. For
            ' example, n*rho = 0.08 gives k of about 0.328.
            k = Math.Sqrt((Ec * rho) ^ 2 + 2 * Ec * rho) - Ec * rho
            ' j holds the lever arm jd as a length (already multiplied by d), so the stress below
            ' is the moment divided by jd times the steel area.
            j = (1 - k / 3) * d
            fsmax = Mfmax / j / AsAtX

            If Mfmin > 0 Then
                'get fsmin
                fsmin = Mfmin / j / AsAtX
            Else
                'get fsmin assume lowest reversals is applied
                rho = Asrev / (b * drev)
                ' For non-positive Mfmin the reversed section is analysed with the reversal steel
                ' Asrev at depth drev, and a is its compression depth k * drev.
                k = Math.Sqrt((Ec * rho) ^ 2 + 2 * Ec * rho) - Ec * rho
                a = k * drev
                ' The bar sits h - d from the reversed compression face, so it lies in that
                ' compression zone only when h - a < d; otherwise its stress is taken as 0.
                If h - a < d Then
                    ' The reversal steel stress is scaled by the linear strain ratio (d - h + a) /
                    ' (drev - a), which is the bar's distance from the neutral axis over the
                    ' reversal steel's distance from it.
                    fsmin = Mfmin / ((1 - k / 3) * drev) * (d - h + a) / (drev - a) / Asrev
                Else
                    fsmin = 0
                End If
            End If
        Else
            fsmin = 0
            fsmax = 0
        End If
        get_fatigue.fsmax = fsmax
        get_fatigue.fsmin = fsmin
    End Function
    ''' <summary>
    ''' Returns the bottom steel area at AtX and the largest bar number present there. The area is
    ''' the cut-bar area plus the area from the bar stations, each scaled by its Reff percentage,
    ''' then multiplied by 6 and divided by Br.ISBspa.
    ''' </summary>
    Public Function getBottomAs_I(i As Integer, AtX As Single) As RatingCalc
        Dim j As Integer
        Dim bar1 As Integer
        Dim bar2 As Integer
        Dim rf1 As Single
        Dim rf2 As Single
        Dim rf As Single
        Dim cutbar As Integer
        Dim x2 As Single
        Dim best As Integer
        'check span cut of bar
        getBottomAs_I.Ast = GetAsBBCut_I(i, AtX)
        If getBottomAs_I.Ast > 0 Then
            cutbar = Br.ISBBcut(i).Bar
            getBottomAs_I.Ast = getBottomAs_I.Ast * (Br.ISBBcut(i).Reff / 100)
        Else
            cutbar = 0
        End If
        ' Scans consecutive station pairs 1..n. An exact match uses that station's bar alone. A
        ' point strictly between two stations blends them linearly: for stations at 10 and 20 with
        ' AtX = 14, x2 = 0.4, so 60% of the first and 40% of the second are used.
        For j = 1 To nISBBS(i) - 1
            If AtX = ISBBS(i, j).X Then
                bar1 = ISBBS(i, j).Bar
                rf1 = ISBBS(i, j).Reff / 100
                bar2 = 0
                x2 = 0
                Exit For
            ElseIf AtX = ISBBS(i, j + 1).X Then
                bar1 = ISBBS(i, j + 1).Bar
                rf1 = ISBBS(i, j + 1).Reff / 100
                bar2 = 0
                x2 = 0
                Exit For
            ElseIf AtX > ISBBS(i, j).X And AtX < ISBBS(i, j + 1).X Then
                bar1 = ISBBS(i, j).Bar
                rf1 = ISBBS(i, j).Reff / 100
                bar2 = ISBBS(i, j + 1).Bar
                rf2 = ISBBS(i, j + 1).Reff / 100
                x2 = (AtX - ISBBS(i, j).X) / (ISBBS(i, j + 1).X - ISBBS(i, j).X)
                Exit For
            End If
        Next
        ' If AtX matches no station pair, bar1 and rf1 keep their default 0.
        best = bar1
        If bar2 > best Then
            best = bar2
        End If
        If cutbar > best Then
            best = cutbar
        End If
        If bar2 = 0 Then
            getBottomAs_I.Ast = (rf1 * AsBar(bar1) + getBottomAs_I.Ast) * 6 / Br.ISBspa
        Else
            getBottomAs_I.Ast = ((1 - x2) * rf1 * AsBar(bar1) + x2 * rf2 * AsBar(bar2) + getBottomAs_I.Ast) * 6 / Br.ISBspa
        End If
        getBottomAs_I.Barmax = best
    End Function
    ''' <summary>
    ''' Same as the bottom version, except that the cut bar's properties come from Br.ISTBcut(cbari)
    ''' rather than index i, and the spacing is Br.ISTSpa.
    ''' </summary>
    Public Function getTopAs_I(i As Integer, AtX As Single, cbari As Integer) As RatingCalc
        Dim j As Integer
        Dim bar1 As Integer
        Dim bar2 As Integer
        Dim rf1 As Single
        Dim rf2 As Single
        Dim rf As Single
        Dim cutbar As Integer
        Dim x2 As Single
        Dim best As Integer
        'check span cut of bar
        getTopAs_I.Ast = GetAsTBCut_I(i, AtX)
        If getTopAs_I.Ast > 0 Then
            cutbar = Br.ISTBcut(cbari).Bar
            getTopAs_I.Ast = getTopAs_I.Ast * (Br.ISTBcut(cbari).Reff / 100)
        Else
            cutbar = 0
        End If
        For j = 1 To nISTBS(i) - 1
            If AtX = ISTBS(i, j).X Then
                bar1 = ISTBS(i, j).Bar
                rf1 = ISTBS(i, j).Reff / 100
                bar2 = 0
                x2 = 0
                Exit For
            ElseIf AtX = ISTBS(i, j + 1).X Then
                bar1 = ISTBS(i, j + 1).Bar
                rf1 = ISTBS(i, j + 1).Reff / 100
                bar2 = 0
                x2 = 0
                Exit For
            ElseIf AtX > ISTBS(i, j).X And AtX < ISTBS(i, j + 1).X Then
                bar1 = ISTBS(i, j).Bar
                rf1 = ISTBS(i, j).Reff / 100
                bar2 = ISTBS(i, j + 1).Bar
                rf2 = ISTBS(i, j + 1).Reff / 100
                x2 = (AtX - ISTBS(i, j).X) / (ISTBS(i, j + 1).X - ISTBS(i, j).X)
                Exit For
            End If
        Next
        best = bar1
        If bar2 > best Then
            best = bar2
        End If
        If cutbar > best Then
            best = cutbar
        End If
        If bar2 = 0 Then
            getTopAs_I.Ast = (rf1 * AsBar(bar1) + getTopAs_I.Ast) * 6 / Br.ISTSpa
        Else
            getTopAs_I.Ast = ((1 - x2) * rf1 * AsBar(bar1) + x2 * rf2 * AsBar(bar2) + getTopAs_I.Ast) * 6 / Br.ISTSpa
        End If
        getTopAs_I.Barmax = best
    End Function

    ''' <summary>
    ''' In-place selection sort of the 1-based ISLR_B(k, i, ...) entries by ascending X. Index 0 is
    ''' untouched, and a count of 0 or 1 leaves the array unchanged.
    ''' </summary>
    Public Sub Sort_LR_B_I(k As Integer, i As Integer)

        Dim j As Integer
        Dim l As Integer
        Dim m As Integer
        Dim mx As Single
        Dim rcp As RatingCheckPoint = Nothing
        Dim best As Integer
        For j = 1 To nISLR_B(k, i)
            m = j
            mx = ISLR_B(k, i, j).X
            For l = j + 1 To nISLR_B(k, i)
                If ISLR_B(k, i, l).X < mx Then
                    mx = ISLR_B(k, i, l).X
                    m = l
                End If
            Next

            ' A swap happens only when a strictly smaller X was found later in the list.
            If m > j Then
                rcp = ISLR_B(k, i, j)
                ISLR_B(k, i, j) = ISLR_B(k, i, m)
                ISLR_B(k, i, m) = rcp
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same selection sort applied to the top rating points ISLR_T(k, i, ...).
    ''' </summary>
    Public Sub Sort_LR_T_I(k As Integer, i As Integer)

        Dim j As Integer
        Dim l As Integer
        Dim m As Integer
        Dim mx As Single
        Dim rcp As RatingCheckPoint = Nothing
        Dim best As Integer

        For j = 1 To nISLR_T(k, i)
            m = j
            mx = ISLR_T(k, i, j).X
            For l = j + 1 To nISLR_T(k, i)
                If ISLR_T(k, i, l).X < mx Then
                    mx = ISLR_T(k, i, l).X
                    m = l
                End If
            Next

            If m > j Then
                rcp = ISLR_T(k, i, j)
                ISLR_T(k, i, j) = ISLR_T(k, i, m)
                ISLR_T(k, i, m) = rcp
            End If
        Next
    End Sub
    ''' <summary>'''reorder Fatigue for bottom section
    ''' </summary>
    Public Sub Sort_B_Fatigue_I(i As Integer)

        Dim j As Integer
        Dim l As Integer
        Dim m As Integer
        Dim mx As Single
        Dim rcp As RatingCheckPoint = Nothing
        Dim best As Integer
        ' Selection sort by ascending X over entries 1 to nISBR_Fatigue(i).
        For j = 1 To nISBR_Fatigue(i)
            m = j
            mx = ISBR_Fatigue(i, j).X
            For l = j + 1 To nISBR_Fatigue(i)
                If ISBR_Fatigue(i, l).X < mx Then
                    mx = ISBR_Fatigue(i, l).X
                    m = l
                End If
            Next

            If m > j Then
                rcp = ISBR_Fatigue(i, j)
                ISBR_Fatigue(i, j) = ISBR_Fatigue(i, m)
                ISBR_Fatigue(i, m) = rcp

            End If
        Next
    End Sub
    ''' <summary>
    ''' Selection sort of the top fatigue points ISTR_Fatigue(i, ...) by ascending X, swapping only
    ''' when a smaller X is found.
    ''' </summary>
    Public Sub Sort_T_Fatigue_I(i As Integer)

        Dim j As Integer
        Dim l As Integer
        Dim m As Integer
        Dim mx As Single
        Dim rcp As RatingCheckPoint = Nothing
        Dim best As Integer
        For j = 1 To nISTR_Fatigue(i)
            m = j
            mx = ISTR_Fatigue(i, j).X
            For l = j + 1 To nISTR_Fatigue(i)
                If ISTR_Fatigue(i, l).X < mx Then
                    mx = ISTR_Fatigue(i, l).X
                    m = l
                End If
            Next

            If m > j Then
                rcp = ISTR_Fatigue(i, j)
                ISTR_Fatigue(i, j) = ISTR_Fatigue(i, m)
                ISTR_Fatigue(i, m) = rcp

            End If
        Next
    End Sub


End Module

' Sizes and places the slab's reinforcing bars: bottom bars span by span, top bars support by
' support, then sets the cut-bar ends and splices main bars that are too long.
' ResetBottomBars_I/_E and ResetTopBars raise bar sizes and reduce the spacing until the required
' areas tabled in DE_I/DE_E and the section checks pass. They write each new spacing back to Br
' and restart every span or support when it changes. Their last pass sets provisional cut-bar ends
' and calls FindBBCut/FindTBCut, which move those ends in 0.05 steps along SD positions.
' SpliceLongBars and ChainBars then work through StripBars, and both rely on its fixed array
' order.
Imports MigraDoc.DocumentObjectModel
Imports PdfSharp.Drawing
Imports MigraDoc.DocumentObjectModel.Tables
Imports MigraDoc.DocumentObjectModel.Styles

Imports MigraDoc.RtfRendering

Partial Module Module1

    '__________________________________________________________________________________________________________


    '_______________________________________________________________________________________________________________
    Public Sub FindBBCut_E(ByVal i As Integer)
        ' Sets both ends of the cut bar of span i from the main bar alone. The left end comes from
        ' where DE_E's asp rises past what the main bar gives, and the right end from where it
        ' falls back below that. Each crossing is moved out by an extension, then walked further
        ' out while getBottomSection_E at the bar end still fails. X1 and X2 must already hold
        ' provisional ends on entry, as ResetBottomBars_E sets them.
        Dim Sec As SectionCheckPoint, db As Integer
        Dim x As Single, bcut As Single, _s As Single
        Dim sf As Single, k As Integer, ds As Single
        db = Br.ESBBMain(i).Bar
        ' The main bar's area at spacing Br.ESBspa, on the same basis as asp: if AsBar gave 0.31
        ' and Br.ESBspa were 12, _s = 0.31 * 6 / 12 = 0.155.
        _s = AsBar(Br.ESBBMain(i).Bar) * 6 / Br.ESBspa
        bcut = 0
        ' DE_E's first index is the bar size minus 4, so #4 maps to row 0; the extension here uses
        ' dpos at point 7 and is not reinterpolated at the crossing.
        Br.ESBBcut(i).ext1 = get_posext(i, DE_E(Br.ESBBcut(i).Bar - 4, i, 7).dpos, bardia(Br.ESBBcut(i).Bar))
        ' Points 0 to 7 cover the rising side: the first segment where asp climbs through _s is
        ' interpolated. With asp 0.12 at k and 0.18 at k+1 and _s = 0.155, sf = 0.035 / 0.06 ≈
        ' 0.583, so bcut is 58% of the way from SD(i, k).x to SD(i, k+1).x. With no crossing, bcut
        ' stays 0.
        For k = 0 To 6
            If ((_s >= DE_E(db - 4, i, k).asp) And (_s <= DE_E(db - 4, i, k + 1).asp)) Then
                sf = (_s - DE_E(db - 4, i, k).asp) / (DE_E(db - 4, i, k + 1).asp - DE_E(db - 4, i, k).asp)
                bcut = SD(i, k).x + sf * (SD(i, k + 1).x - SD(i, k).x)
                Exit For
            End If
        Next
        ' The cut point is the nearer-to-0 of the crossing and the entry X1, which the caller set
        ' Ld before the point of largest asp; the bar end then lies ext1 before it, clamped at 0.
        If (Br.ESBBcut(i).X1 < bcut) Then bcut = Br.ESBBcut(i).X1
        Br.ESBBcut(i).X1 = bcut - Br.ESBBcut(i).ext1
        If Br.ESBBcut(i).X1 < 0 Then Br.ESBBcut(i).X1 = 0

        ' Steps bcut toward 0 by 0.05, keeping X1 = bcut - ext1 with ext1 fixed. It stops once the
        ' section at bcut has AsP above AsR and Smax either not positive or above twice the
        ' spacing, or when X1 reaches 0.
        If Br.ESBBcut(i).X1 > 0 Then
            bcut = Br.ESBBcut(i).X1 + Br.ESBBcut(i).ext1
            Do
                Sec = getBottomSection_E(i, bcut)
                If Sec.AsP > Sec.AsR Then
                    If Sec.Smax <= 0 Then Exit Do
                    If Sec.Smax > 2 * Br.ESBspa Then Exit Do
                End If
                bcut -= 0.05
                Br.ESBBcut(i).X1 = bcut - Br.ESBBcut(i).ext1
            Loop While Br.ESBBcut(i).X1 > 0
            If Br.ESBBcut(i).X1 < 0 Then Br.ESBBcut(i).X1 = 0
        End If

        ' The right half mirrors the left. bcut defaults to Br.l(i), so when no segment among
        ' points 7 to 14 has asp falling through _s, the bar runs to Br.l(i).
        bcut = Br.l(i)
        Br.ESBBcut(i).ext2 = get_posext(i, DE_E(Br.ESBBcut(i).Bar - 4, i, 7).dpos, bardia(Br.ESBBcut(i).Bar))
        For k = 7 To 13
            ' Here asp(k) >= _s >= asp(k+1), so both differences in sf are negative or zero and sf
            ' still lies between 0 and 1.
            If ((_s <= DE_E(db - 4, i, k).asp) And (_s >= DE_E(db - 4, i, k + 1).asp)) Then
                sf = (_s - DE_E(db - 4, i, k).asp) / (DE_E(db - 4, i, k + 1).asp - DE_E(db - 4, i, k).asp)
                bcut = SD(i, k).x + sf * (SD(i, k + 1).x - SD(i, k).x)
                Exit For
            End If
        Next

        ' Takes the farther of the crossing and the entry X2, adds ext2, and caps the result at
        ' Br.l(i).
        If (Br.ESBBcut(i).X2 > bcut) Then bcut = Br.ESBBcut(i).X2
        Br.ESBBcut(i).X2 = bcut + Br.ESBBcut(i).ext2
        If Br.ESBBcut(i).X2 > Br.l(i) Then Br.ESBBcut(i).X2 = Br.l(i)
        ' Walks the end toward Br.l(i) in 0.05 steps, using the same AsP/Smax stop test as the
        ' left end.
        If Br.ESBBcut(i).X2 < Br.l(i) Then
            bcut = Br.ESBBcut(i).X2 - Br.ESBBcut(i).ext2
            Do
                Sec = getBottomSection_E(i, bcut)
                If Sec.AsP > Sec.AsR Then
                    If Sec.Smax <= 0 Then Exit Do
                    If Sec.Smax > 2 * Br.ESBspa Then Exit Do
                End If
                bcut += 0.05
                Br.ESBBcut(i).X2 = bcut + Br.ESBBcut(i).ext2
            Loop While Br.ESBBcut(i).X2 < Br.l(i)
            If Br.ESBBcut(i).X2 > Br.l(i) Then Br.ESBBcut(i).X2 = Br.l(i)
        End If

        ' Rounding comes after all clamping, so an end clamped to 0 or Br.l(i) stays exactly that
        ' value.
        Br.ESBBcut(i).X1 = Math.Round(Br.ESBBcut(i).X1, 3, MidpointRounding.AwayFromZero)
        Br.ESBBcut(i).X2 = Math.Round(Br.ESBBcut(i).X2, 3, MidpointRounding.AwayFromZero)


    End Sub

    ''' <summary>
    ''' Sets the cut bar over support i, with X1 on span i-1 and X2 on span i as BarLength reads
    ''' them. Part A scans span i-1 for where asn rises through the main bar's _s; part B scans span
    ''' i for where it falls back. Each crossing is moved out by a get_negext extension from dneg
    ''' interpolated there, then walked outward while getTopSection_E fails. lmin bounds each walk.
    ''' </summary>
    Public Sub FindTBCut_E(ByVal i As Integer)
        Dim sf As Single, x As Single, k As Integer
        Dim _s As Single, e As Single, tcut As Single, db As Integer, Sec As SectionCheckPoint
        Dim kmin As Integer, kmax As Integer, lmin As Single
        db = Br.ESTBMain(i).Bar
        _s = AsBar(Br.ESTBMain(i).Bar) * 6 / Br.ESTSpa
        ' At support 2 all of span 1 is scanned and X1 may reach 0. Otherwise only points 7 to 14
        ' of span i-1 are scanned, and X1 is held at or right of Br.l(i-1)/2.
        If i = 2 Then
            kmin = 0
            kmax = 13
            lmin = 0
        Else
            kmin = 7
            kmax = 13
            lmin = Br.l(i - 1) / 2
        End If
        ' This is the fallback extension from dneg at point 7; it is replaced below when a
        ' crossing is found.
        Br.ESTBcut(i).ext1 = get_negext(i - 1, DE_E(Br.ESTBcut(i).Bar - 4, i - 1, 7).dneg, bardia(Br.ESTBcut(i).Bar))
        For k = kmin To kmax
            If ((_s >= DE_E(db - 4, i - 1, k).asn) And (_s <= DE_E(db - 4, i - 1, k + 1).asn)) Then
                sf = (_s - DE_E(db - 4, i - 1, k).asn) / (DE_E(db - 4, i - 1, k + 1).asn - DE_E(db - 4, i - 1, k).asn)
                tcut = SD(i - 1, k).x + sf * (SD(i - 1, k + 1).x - SD(i - 1, k).x)
                ' dneg is interpolated with the same sf as the position, so ext1 suits the depth
                ' at tcut rather than at point 7.
                e = DE_E(Br.ESTBcut(i).Bar - 4, i - 1, k).dneg + sf * (DE_E(Br.ESTBcut(i).Bar - 4, i - 1, k + 1).dneg - DE_E(Br.ESTBcut(i).Bar - 4, i - 1, k).dneg)
                Br.ESTBcut(i).ext1 = get_negext(i - 1, e, bardia(Br.ESTBcut(i).Bar))
                Exit For
            End If
        Next

        ' The entry X1 (Br.l(i-1) - Ld from ResetTopBars) caps tcut, so the bar ends at least Ld
        ' plus ext1 before the support end of span i-1. X1 is then held at lmin or above.
        If (Br.ESTBcut(i).X1 < tcut) Then tcut = Br.ESTBcut(i).X1
        Br.ESTBcut(i).X1 = tcut - Br.ESTBcut(i).ext1
        If Br.ESTBcut(i).X1 < lmin Then Br.ESTBcut(i).X1 = lmin

        tcut = Br.ESTBcut(i).X1 + Br.ESTBcut(i).ext1
        ' Each step first finds the SD segment holding tcut among points kmin to kmax+1 and
        ' recomputes ext1 from dneg there, then checks the section. If tcut lies outside those
        ' points, ext1 keeps its last value. The walk stops on the AsP/Smax test or when X1
        ' reaches lmin.
        If Br.ESTBcut(i).X1 > lmin Then
            tcut = Br.ESTBcut(i).X1 + Br.ESTBcut(i).ext1
            Do
                For k = kmin To kmax
                    If ((tcut >= SD(i - 1, k).x) And (tcut <= SD(i - 1, k + 1).x)) Then
                        sf = (tcut - SD(i - 1, k).x) / (SD(i - 1, k + 1).x - SD(i - 1, k).x)
                        e = DE_E(Br.ESTBcut(i).Bar - 4, i - 1, k).dneg + sf * (DE_E(Br.ESTBcut(i).Bar - 4, i - 1, k + 1).dneg - DE_E(Br.ESTBcut(i).Bar - 4, i - 1, k).dneg)
                        Br.ESTBcut(i).ext1 = get_negext(i - 1, e, bardia(Br.ESTBcut(i).Bar))
                        Exit For
                    End If
                Next
                Sec = getTopSection_E((i - 1), Br.ESTBcut(i).Bar, tcut)
                If Sec.AsP > Sec.AsR Then
                    If Sec.Smax <= 0 Then Exit Do
                    If Sec.Smax > 2 * Br.ESTSpa Then Exit Do
                End If
                tcut -= 0.05
                Br.ESTBcut(i).X1 = tcut - Br.ESTBcut(i).ext1
            Loop While Br.ESTBcut(i).X1 > lmin
            If Br.ESTBcut(i).X1 < lmin Then Br.ESTBcut(i).X1 = lmin
        End If

        ' In part B, lmin is an upper bound. At the last support all of span i is scanned and X2
        ' may reach Br.l(i); otherwise only points 0 to 7 are scanned and X2 stops at Br.l(i)/2.
        If i = Br.nspans Then
            kmin = 0
            kmax = 13
            lmin = Br.l(i)
        Else
            kmin = 0
            kmax = 6
            lmin = Br.l(i) / 2
        End If
        'part B
        tcut = 0
        ' tcut was reset to 0 just above, so if no crossing is found the entry X2 (Ld from
        ' ResetTopBars) becomes the cut point.
        Br.ESTBcut(i).ext2 = get_negext(i, DE_E(Br.ESTBcut(i).Bar - 4, i, 7).dneg, bardia(Br.ESTBcut(i).Bar))
        For k = kmin To kmax
            ' asn falls through _s on this side, so the test is reversed; sf still lies between 0
            ' and 1 because both differences are negative.
            If ((_s <= DE_E(db - 4, i, k).asn) And (_s >= DE_E(db - 4, i, k + 1).asn)) Then
                sf = (_s - DE_E(db - 4, i, k).asn) / (DE_E(db - 4, i, k + 1).asn - DE_E(db - 4, i, k).asn)
                tcut = SD(i, k).x + sf * (SD(i, k + 1).x - SD(i, k).x)
                e = DE_E(Br.ESTBcut(i).Bar - 4, i, k).dneg + sf * (DE_E(Br.ESTBcut(i).Bar - 4, i, k + 1).dneg - DE_E(Br.ESTBcut(i).Bar - 4, i, k).dneg)
                Br.ESTBcut(i).ext2 = get_negext(i, e, bardia(Br.ESTBcut(i).Bar))
                Exit For
            End If
        Next

        ' Takes the farther of the crossing and the entry X2, adds ext2 and caps at lmin, so only
        ' an end short of lmin is walked.
        If (Br.ESTBcut(i).X2 > tcut) Then tcut = Br.ESTBcut(i).X2
        Br.ESTBcut(i).X2 = tcut + Br.ESTBcut(i).ext2
        If Br.ESTBcut(i).X2 > lmin Then Br.ESTBcut(i).X2 = lmin
        If Br.ESTBcut(i).X2 < lmin Then
            tcut = Br.ESTBcut(i).X2 - Br.ESTBcut(i).ext2
            ' This mirrors part A's walk, stepping tcut up by 0.05 and recomputing ext2 each time.
            ' It ends on the section test or once tcut + ext2 reaches lmin.
            Do
                For k = kmin To kmax
                    If ((tcut >= SD(i, k).x) And (tcut <= SD(i, k + 1).x)) Then
                        sf = (tcut - SD(i, k).x) / (SD(i, k + 1).x - SD(i, k).x)
                        e = DE_E(Br.ESTBcut(i).Bar - 4, i, k).dneg + sf * (DE_E(Br.ESTBcut(i).Bar - 4, i, k + 1).dneg - DE_E(Br.ESTBcut(i).Bar - 4, i, k).dneg)
                        Br.ESTBcut(i).ext2 = get_negext(i, e, bardia(Br.ESTBcut(i).Bar))
                        Exit For
                    End If
                Next
                Sec = getTopSection_E(i, Br.ESTBcut(i).Bar, tcut)
                If Sec.AsP > Sec.AsR Then
                    If Sec.Smax <= 0 Then Exit Do
                    If Sec.Smax > 2 * Br.ESTSpa Then Exit Do
                End If
                tcut += 0.05
                Br.ESTBcut(i).X2 = tcut + Br.ESTBcut(i).ext2
            Loop While tcut + Br.ESTBcut(i).ext2 < lmin
            If Br.ESTBcut(i).X2 > lmin Then Br.ESTBcut(i).X2 = lmin
        End If

        Br.ESTBcut(i).X1 = Math.Round(Br.ESTBcut(i).X1, 3, MidpointRounding.AwayFromZero)
        Br.ESTBcut(i).X2 = Math.Round(Br.ESTBcut(i).X2, 3, MidpointRounding.AwayFromZero)

    End Sub

    ''' <summary>
    ''' Lays out the bottom bars of every span from scratch and returns True (-1 as an Integer) or
    ''' False (0). Each span's main and cut bars start at #4 and climb until their combined area at
    ''' the current spacing exceeds the largest asp in DE_I and the section there passes. Whenever
    ''' Br.ISBspa changes, all spans are redone from span 1. A final pass places the cut bars
    ''' through FindBBCut_I.
    ''' </summary>
    Public Function ResetBottomBars_I(ByVal mb As Integer) As Integer
        Dim cdsp As Single, i As Integer, c As SectionCheckPoint, j As Integer, ds As Integer, k As Single, jmax As Integer, maxbar As Integer, asreq As Single
        ' Drops every splice bar (Bar = 0) and lays the main and cut bars over the whole span at
        ' Reff 100 before sizing.
        For i = 1 To Br.nspans
            Br.ISBBspliceL1(i).Bar = 0
            Br.ISBBspliceL2(i).Bar = 0
            Br.ISBBspliceR1(i).Bar = 0
            Br.ISBBspliceR2(i).Bar = 0
        Next

        For i = 1 To Br.nspans
            Br.ISBBMain(i).X1 = 0
            Br.ISBBMain(i).X2 = Br.l(i)
            Br.ISBBMain(i).L = Br.ISBBMain(i).X2 - Br.ISBBMain(i).X1
            Br.ISBBMain(i).Reff = 100

            Br.ISBBcut(i).X1 = 0
            Br.ISBBcut(i).X2 = Br.l(i)
            Br.ISBBcut(i).Reff = 100
            Br.ISBBcut(i).L = Br.ISBBcut(i).X2 - Br.ISBBcut(i).X1
        Next

        ' cdsp holds the spacing the current pass started with; j is the span being sized and is
        ' advanced at the top of the loop.
        cdsp = Br.ISBspa
        j = 0
        maxbar = mb


        Do
            j += 1
            ' Every visit to a span, including one after a restart, starts both sizes again at #4.
            Br.ISBBMain(j).Bar = 4
            Br.ISBBcut(j).Bar = 4

4:          asreq = 0
            ' asreq is the largest asp over all 15 points, read at the larger of the two sizes,
            ' and jmax is its point. It is recomputed after each size change because the table row
            ' is k - 4.
            k = Br.ISBBMain(j).Bar
            If (Br.ISBBcut(j).Bar > k) Then k = Br.ISBBcut(j).Bar
            For ds = 0 To 14
                If (DE_I(k - 4, j, ds).asp > asreq) Then
                    asreq = DE_I(k - 4, j, ds).asp
                    jmax = ds
                End If
            Next
            ' Area test: with bar areas 0.20 and 0.11 at spacing 12, (0.20 + 0.11) * 6 / 12 =
            ' 0.155 must exceed asreq.
            If ((AsBar(Br.ISBBMain(j).Bar) + AsBar(Br.ISBBcut(j).Bar)) * 6 / Br.ISBspa > asreq) Then GoTo 2
            ' Each failure moves one step. Sizes run (4,4), (5,4), (5,5), (6,4), (6,5), (6,6),
            ' (7,5), (7,6), (7,7), (8,6) and so on until main reaches maxbar, then the cut bar
            ' alone climbs to maxbar.
            If (Br.ISBBMain(j).Bar = maxbar) Then
                If (Br.ISBBcut(j).Bar = maxbar) Then
                    ' With both bars at maxbar the spacing shrinks instead: by 0.5 above 5. In (1,
                    ' 5], maxbar first becomes 11 and then the spacing drops by 0.25. From 1 down
                    ' to 0.1 it drops by 0.1, and below 0.1 the layout fails.
                    If (Br.ISBspa > 5) Then
                        Br.ISBspa -= 0.5
                    ElseIf (Br.ISBspa <= 5) And (Br.ISBspa > 1) Then
                        If (maxbar <> 11) Then
                            maxbar = 11
                        Else
                            Br.ISBspa -= 0.25
                        End If
                    ElseIf (Br.ISBspa <= 1) And (Br.ISBspa >= 0.1) Then
                        Br.ISBspa -= 0.1
                    Else
                        ' False stored in the Integer result becomes 0.
                        ResetBottomBars_I = False
                        Exit Function
                    End If
                Else
                    Br.ISBBcut(j).Bar += 1
                End If
            Else
                If (Br.ISBBMain(j).Bar > Br.ISBBcut(j).Bar) Then
                    Br.ISBBcut(j).Bar += 1
                Else
                    Br.ISBBMain(j).Bar += 1
                    If Br.ISBBcut(j).Bar = 4 Then
                    Else
                        Br.ISBBcut(j).Bar -= 1
                    End If
                End If
            End If
            GoTo 4
2:          setBottomBarSections_I()
            ' Ld and both extensions are refreshed for the current cut-bar size, after
            ' setBottomBarSections_I and before the section at SD(j, jmax).x is read.
            Br.ISBBcut(j).Ld = GetBB_Ld(Br.ISBBcut(j).Bar)
            Br.ISBBcut(j).ext1 = get_posext(j, DE_I((Br.ISBBcut(j).Bar - 4), j, 7).dpos, bardia(Br.ISBBcut(j).Bar))
            Br.ISBBcut(j).ext2 = get_posext(j, DE_I((Br.ISBBcut(j).Bar - 4), j, 7).dpos, bardia(Br.ISBBcut(j).Bar))
            c = getBottomSection_I(j, SD(j, jmax).x)
            ' The section passes when Smax is not positive, or when Smax is at least the spacing
            ' and AsP at least AsR. Otherwise sizes climb again at label 3, and only the section
            ' is rechecked there, not the area.
            If (c.Smax > 0 AndAlso (c.Smax < Br.ISBspa Or c.AsP < c.AsR)) Then
3:              If (Br.ISBBMain(j).Bar = maxbar) Then
                    If (Br.ISBBcut(j).Bar = maxbar) Then
                        If (Br.ISBspa > 5) Then
                            Br.ISBspa -= 0.5
                        ElseIf (Br.ISBspa <= 5) And (Br.ISBspa > 1) Then
                            If (maxbar <> 11) Then
                                maxbar = 11
                                ' Raising maxbar skips the recheck and jumps to label 5 with the
                                ' last c, which usually sends control straight back to label 3.
                                GoTo 5
                            Else
                                Br.ISBspa -= 0.25
                            End If
                        ElseIf (Br.ISBspa <= 1) And (Br.ISBspa >= 0.1) Then
                            Br.ISBspa -= 0.1
                        Else
                            ResetBottomBars_I = False
                            Exit Function
                        End If
                    Else
                        Br.ISBBcut(j).Bar += 1
                    End If
                Else
                    If (Br.ISBBMain(j).Bar > Br.ISBBcut(j).Bar) Then
                        Br.ISBBcut(j).Bar += 1
                    Else
                        Br.ISBBMain(j).Bar += 1
                        If Br.ISBBcut(j).Bar = 4 Then
                        Else
                            Br.ISBBcut(j).Bar -= 1
                        End If
                    End If
                End If
                setBottomBarSections_I()
                Br.ISBBcut(j).Ld = GetBB_Ld(Br.ISBBcut(j).Bar)
                Br.ISBBcut(j).ext1 = get_posext(j, DE_I((Br.ISBBcut(j).Bar - 4), j, 7).dpos, bardia(Br.ISBBcut(j).Bar))
                Br.ISBBcut(j).ext2 = get_posext(j, DE_I((Br.ISBBcut(j).Bar - 4), j, 7).dpos, bardia(Br.ISBBcut(j).Bar))
                c = getBottomSection_I(j, SD(j, jmax).x)
                ' After a retry the pass test is stricter: either AsP above AsR with Smax not
                ' positive, or, at label 5, Smax above the spacing with AsP above AsR. Ties now
                ' count as failures.
                If ((c.AsP > c.AsR) AndAlso (c.Smax <= 0)) Then
                Else
5:                  If (Br.ISBspa >= c.Smax) Or (c.AsP <= c.AsR) Then GoTo 3
                End If
            End If
            ' A changed spacing undoes every span already sized, so j returns to 0 and the loop
            ' restarts from span 1. The loop ends only when the last span passes at an unchanged
            ' spacing.
            If Br.ISBspa <> cdsp Then
                cdsp = Br.ISBspa
                j = 0
            End If
        Loop While j <> Br.nspans

        ' With sizes fixed, jmax is found again at the final sizes, and the cut bar's provisional
        ' ends are set Ld either side of that point. FindBBCut_I then sets the final ends, and L
        ' is taken from them.
        For j = 1 To Br.nspans
            asreq = 0
            k = Br.ISBBMain(j).Bar
            If (Br.ISBBcut(j).Bar > k) Then k = Br.ISBBcut(j).Bar
            For ds = 0 To 14
                If (DE_I(k - 4, j, ds).asp > asreq) Then
                    asreq = DE_I(k - 4, j, ds).asp
                    jmax = ds
                End If
            Next

            Br.ISBBcut(j).Ld = GetBB_Ld(Br.ISBBcut(j).Bar)
            Br.ISBBcut(j).X1 = SD(j, jmax).x - Br.ISBBcut(j).Ld
            Br.ISBBcut(j).X2 = SD(j, jmax).x + Br.ISBBcut(j).Ld
            FindBBCut_I(j)
            Br.ISBBcut(j).L = Br.ISBBcut(j).X2 - Br.ISBBcut(j).X1
        Next

        ResetBottomBars_I = True
    End Function

    ''' <summary>
    ''' Same procedure as ResetBottomBars_I on the E set: ESBB bars, Br.ESBspa, DE_E,
    ''' setBottomBarSections_E, getBottomSection_E and FindBBCut_E. The steps there carry over here
    ''' line for line.
    ''' </summary>
    Public Function ResetBottomBars_E(ByVal mb As Integer) As Integer
        Dim cdsp As Single, i As Integer, c As SectionCheckPoint, j As Integer, ds As Integer, k As Single, jmax As Integer, maxbar As Integer, asreq As Single
        For i = 1 To Br.nspans
            Br.ESBBspliceL1(i).Bar = 0
            Br.ESBBspliceL2(i).Bar = 0
            Br.ESBBspliceR1(i).Bar = 0
            Br.ESBBspliceR2(i).Bar = 0
        Next

        For i = 1 To Br.nspans
            Br.ESBBMain(i).X1 = 0
            Br.ESBBMain(i).X2 = Br.l(i)
            Br.ESBBMain(i).L = Br.ESBBMain(i).X2 - Br.ESBBMain(i).X1
            Br.ESBBMain(i).Reff = 100

            Br.ESBBcut(i).X1 = 0
            Br.ESBBcut(i).X2 = Br.l(i)
            Br.ESBBcut(i).Reff = 100
            Br.ESBBcut(i).L = Br.ESBBcut(i).X2 - Br.ESBBcut(i).X1
        Next

        cdsp = Br.ESBspa
        j = 0
        maxbar = mb


        Do
            j += 1
            Br.ESBBMain(j).Bar = 4
            Br.ESBBcut(j).Bar = 4

4:          asreq = 0
            k = Br.ESBBMain(j).Bar
            If (Br.ESBBcut(j).Bar > k) Then k = Br.ESBBcut(j).Bar
            For ds = 0 To 14
                If (DE_E(k - 4, j, ds).asp > asreq) Then
                    asreq = DE_E(k - 4, j, ds).asp
                    jmax = ds
                End If
            Next
            ' Passing this area test still leads to the section check at label 2; failing it
            ' climbs one size step and loops back to label 4.
            If ((AsBar(Br.ESBBMain(j).Bar) + AsBar(Br.ESBBcut(j).Bar)) * 6 / Br.ESBspa > asreq) Then GoTo 2
            If (Br.ESBBMain(j).Bar = maxbar) Then
                If (Br.ESBBcut(j).Bar = maxbar) Then
                    If (Br.ESBspa > 5) Then
                        Br.ESBspa -= 0.5
                    ElseIf (Br.ESBspa <= 5) And (Br.ESBspa > 1) Then
                        If (maxbar <> 11) Then
                            maxbar = 11
                        Else
                            Br.ESBspa -= 0.25
                        End If
                    ElseIf (Br.ESBspa <= 1) And (Br.ESBspa >= 0.1) Then
                        Br.ESBspa -= 0.1
                    Else
                        ResetBottomBars_E = False
                        Exit Function
                    End If
                Else
                    Br.ESBBcut(j).Bar += 1
                End If
            Else
                If (Br.ESBBMain(j).Bar > Br.ESBBcut(j).Bar) Then
                    Br.ESBBcut(j).Bar += 1
                Else
                    Br.ESBBMain(j).Bar += 1
                    If Br.ESBBcut(j).Bar = 4 Then
                    Else
                        Br.ESBBcut(j).Bar -= 1
                    End If
                End If
            End If
            GoTo 4
2:          setBottomBarSections_E()
            Br.ESBBcut(j).Ld = GetBB_Ld(Br.ESBBcut(j).Bar)
            Br.ESBBcut(j).ext1 = get_posext(j, DE_E((Br.ESBBcut(j).Bar - 4), j, 7).dpos, bardia(Br.ESBBcut(j).Bar))
            Br.ESBBcut(j).ext2 = get_posext(j, DE_E((Br.ESBBcut(j).Bar - 4), j, 7).dpos, bardia(Br.ESBBcut(j).Bar))
            c = getBottomSection_E(j, SD(j, jmax).x)
            ' Same section test as in ResetBottomBars_I: Smax not positive passes, otherwise Smax
            ' must be at least Br.ESBspa and AsP at least AsR.
            If (c.Smax > 0 AndAlso (c.Smax < Br.ESBspa Or c.AsP < c.AsR)) Then
3:              If (Br.ESBBMain(j).Bar = maxbar) Then
                    If (Br.ESBBcut(j).Bar = maxbar) Then
                        If (Br.ESBspa > 5) Then
                            Br.ESBspa -= 0.5
                        ElseIf (Br.ESBspa <= 5) And (Br.ESBspa > 1) Then
                            If (maxbar <> 11) Then
                                maxbar = 11
                                GoTo 5
                            Else
                                Br.ESBspa -= 0.25
                            End If
                        ElseIf (Br.ESBspa <= 1) And (Br.ESBspa >= 0.1) Then
                            Br.ESBspa -= 0.1
                        Else
                            ResetBottomBars_E = False
                            Exit Function
                        End If
                    Else
                        Br.ESBBcut(j).Bar += 1
                    End If
                Else
                    If (Br.ESBBMain(j).Bar > Br.ESBBcut(j).Bar) Then
                        Br.ESBBcut(j).Bar += 1
                    Else
                        Br.ESBBMain(j).Bar += 1
                        If Br.ESBBcut(j).Bar = 4 Then
                        Else
                            Br.ESBBcut(j).Bar -= 1
                        End If
                    End If
                End If
                setBottomBarSections_E()
                Br.ESBBcut(j).Ld = GetBB_Ld(Br.ESBBcut(j).Bar)
                Br.ESBBcut(j).ext1 = get_posext(j, DE_E((Br.ESBBcut(j).Bar - 4), j, 7).dpos, bardia(Br.ESBBcut(j).Bar))
                Br.ESBBcut(j).ext2 = get_posext(j, DE_E((Br.ESBBcut(j).Bar - 4), j, 7).dpos, bardia(Br.ESBBcut(j).Bar))
                c = getBottomSection_E(j, SD(j, jmax).x)
                If ((c.AsP > c.AsR) AndAlso (c.Smax <= 0)) Then
                Else
5:                  If (Br.ESBspa >= c.Smax) Or (c.AsP <= c.AsR) Then GoTo 3
                End If
            End If
            ' A new Br.ESBspa sends j back to 0, so every span is sized again at #4.
            If Br.ESBspa <> cdsp Then
                cdsp = Br.ESBspa
                j = 0
            End If
        Loop While j <> Br.nspans

        For j = 1 To Br.nspans
            asreq = 0
            k = Br.ESBBMain(j).Bar
            If (Br.ESBBcut(j).Bar > k) Then k = Br.ESBBcut(j).Bar
            For ds = 0 To 14
                If (DE_E(k - 4, j, ds).asp > asreq) Then
                    asreq = DE_E(k - 4, j, ds).asp
                    jmax = ds
                End If
            Next

            ' X1 and X2 must be set before FindBBCut_E, which reads them as the nearest allowed
            ' cut points.
            Br.ESBBcut(j).Ld = GetBB_Ld(Br.ESBBcut(j).Bar)
            Br.ESBBcut(j).X1 = SD(j, jmax).x - Br.ESBBcut(j).Ld
            Br.ESBBcut(j).X2 = SD(j, jmax).x + Br.ESBBcut(j).Ld
            FindBBCut_E(j)
            Br.ESBBcut(j).L = Br.ESBBcut(j).X2 - Br.ESBBcut(j).X1
        Next

        ResetBottomBars_E = True
    End Function

    ''' <summary>
    ''' The bar records of the interior (isIS) or exterior strip: 0 top main, 1 top cut, 2 to 5 top
    ''' splices L1, L2, R1, R2 (indexed by support), then 6 to 11 the same for the bottom bars
    ''' (indexed by span). The arrays are Br's own, so writing an element changes the project.
    ''' </summary>
    Public Function StripBars(ByVal isIS As Boolean) As V_Slab_5_Data.Reinforcing_5()()
        With Br
            If isIS Then
                Return {.ISTBMain, .ISTBcut, .ISTBspliceL1, .ISTBspliceL2, .ISTBspliceR1, .ISTBspliceR2,
                        .ISBBMain, .ISBBcut, .ISBBspliceL1, .ISBBspliceL2, .ISBBspliceR1, .ISBBspliceR2}
            End If
            Return {.ESTBMain, .ESTBcut, .ESTBspliceL1, .ESTBspliceL2, .ESTBspliceR1, .ESTBspliceR2,
                    .ESBBMain, .ESBBcut, .ESBBspliceL1, .ESBBspliceL2, .ESBBspliceR1, .ESBBspliceR2}
        End With
    End Function

    ''' <summary>
    ''' Length in feet of a bar over support i (top, X1 on span i-1 and X2 on span i) or in span i.
    ''' </summary>
    Public Function BarLength(ByVal bar As V_Slab_5_Data.Reinforcing_5, ByVal top As Boolean, ByVal i As Integer) As Single
        ' X1 is measured on span i-1 and X2 on span i, so the length is the rest of span i-1 past
        ' X1 plus X2: with Br.l(i-1) = 30, X1 = 22 and X2 = 6 it is 30 - 22 + 6 = 14.
        If top Then Return Br.l(i - 1) - bar.X1 + bar.X2
        Return bar.X2 - bar.X1
    End Function

    ''' <summary>
    ''' Places the main bar and its splice bars of support i (top, b(0) on) or span i (bottom, b(6)
    ''' on) from their lengths L and laps Splice. The left chain L1, L2, main starts at the left
    ''' end of span i (bottom), or of span 1 or the middle of span i-1 (top); each bar starts
    ''' Splice before the end of the bar before it. The right chain R1, R2, main runs the same way
    ''' back from the right end of span i, or of the last span or the middle of span i (top).
    ''' </summary>
    Public Sub ChainBars(ByVal b As V_Slab_5_Data.Reinforcing_5()(), ByVal top As Boolean, ByVal i As Integer)
        Dim k, m As Integer, x As Single
        ' m is the main bar's slot in StripBars' order; the cut bar at m + 1 is not touched here.
        m = If(top, 0, 6)
        x = 0
        ' The top left chain starts at 0 on span 1 for support 2, otherwise at Br.l(i-1)/2 on span
        ' i-1.
        If top And i > 2 Then x = Br.l(i - 1) / 2
        ' Take a bottom span of 85 with L1 and R1 of 30.333 and Splice 3. L1 runs from 0 to
        ' 30.333, so the main bar starts at 27.333. A bar with Bar = 0 is skipped and leaves x
        ' unchanged, so without splices the main bar runs end to end.
        For k = m + 2 To m + 3
            If b(k)(i).Bar > 0 Then
                b(k)(i).X1 = x
                b(k)(i).X2 = x + b(k)(i).L
                x = b(k)(i).X2 - b(k)(i).Splice
            End If
        Next
        b(m)(i).X1 = x
        x = Br.l(i)
        If top And i < Br.nspans Then x = Br.l(i) / 2
        ' In the same example R1 runs from 54.667 to 85, so the main bar ends at 57.667 and its
        ' length is 30.333.
        For k = m + 4 To m + 5
            If b(k)(i).Bar > 0 Then
                b(k)(i).X2 = x
                b(k)(i).X1 = x - b(k)(i).L
                x = b(k)(i).X1 + b(k)(i).Splice
            End If
        Next
        b(m)(i).X2 = x
        ' L is recomputed from the new ends, and SpliceLongBars reads it for its second length
        ' check.
        b(m)(i).L = BarLength(b(m)(i), top, i)
    End Sub

    ''' <summary>
    ''' Splices the main bars of a fresh layout (no splice bars yet) of the interior (isIS) or
    ''' exterior strip, top (supports 2 to nspans, support 2 alone for one span) or bottom (spans),
    ''' that are longer than MaxBarLength: splice bars of the main bar's size at its ends, L1 and R1,
    ''' then L2 and R2 while still needed, lapped by the project's splice length of that size
    ''' (SpliceTop, SpliceBottom). The main and splice bars of a chain are of one length, so an
    ''' 85 ft bar with 3 ft laps becomes three 30.333 ft bars; ChainBars places them.
    ''' </summary>
    Public Sub SpliceLongBars(ByVal isIS As Boolean, ByVal top As Boolean)
        Dim b = StripBars(isIS)
        Dim m, i, n, k As Integer, total, lap As Single
        m = If(top, 0, 6)
        ' Top bars cover supports 2 to nspans; with one span, Math.Max still visits support 2.
        For i = If(top, 2, 1) To If(top, Math.Max(2, Br.nspans), Br.nspans)
            ' total and lap are read once, before any splicing changes the main L, so the second
            ' pass divides the unspliced length.
            total = b(m)(i).L
            lap = If(top, Br.SpliceTop(b(m)(i).Bar), Br.SpliceBottom(b(m)(i).Bar))
            For n = 1 To 2
                ' The first pass splits the bar into three; the second splits it into five only if
                ' the main bar still exceeds MaxBarLength.
                If b(m)(i).L <= MaxBarLength Then Exit For
                ' L1 (m + 2) and R1 (m + 4) first, L2 (m + 3) and R2 (m + 5) with them after.
                For k = m + 2 To m + 5
                    ' k Mod 2 = 0 picks m + 2 and m + 4 (m is even) on the first pass. The second
                    ' pass rewrites all four, so L1 and R1 are resized too.
                    If k Mod 2 = 0 Or n = 2 Then
                        b(k)(i).Bar = b(m)(i).Bar
                        b(k)(i).Reff = b(m)(i).Reff
                        ' 2n+1 equal bars overlap at 2n joints, so (2n+1)L - 2n*lap = total. For
                        ' 85 with lap 3 and n = 2, (85 + 12) / 5 = 19.4 for all five bars.
                        b(k)(i).L = (total + 2 * n * lap) / (2 * n + 1)
                        b(k)(i).Splice = lap
                    End If
                Next
                ChainBars(b, top, i)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Lays out the top bars of the interior (isIS) or exterior strip over supports 2 to nspans
    ''' (support 2 alone for one span) as ResetBottomBars_I does the bottom bars, starting from the
    ''' current top spacing: no splices, main bars from the end of the bridge or the middle of the
    ''' span on each side; main and cut bar sizes climb from #4 until they give more than the
    ''' largest required area near the support with an allowable crack spacing there, the spacing
    ''' shrinking (and every support starting again) once both reach mb; then FindTBCut_I/_E
    ''' places the cut bars. Returns -1, or 0 when no spacing from 0.1 in. up is enough.
    ''' </summary>
    Public Function ResetTopBars(ByVal isIS As Boolean, ByVal mb As Integer) As Integer
        ' DE refers to DE_I or DE_E itself, so every table read matches the chosen strip.
        Dim b = StripBars(isIS)
        Dim DE(,,) As design_summary = If(isIS, DE_I, DE_E)
        Dim s, j, n, kb, sp, last, maxbar As Integer, spa, spa0, asreq, x As Single, c As SectionCheckPoint
        last = Math.Max(2, Br.nspans)
        ' Splice bars are cleared and ChainBars spans each main bar between its chain starts. The
        ' cut bar copies those ends until the final loop replaces them.
        For s = 2 To last
            For j = 2 To 5
                b(j)(s).Bar = 0
            Next
            ChainBars(b, True, s)
            b(0)(s).Reff = 100
            b(1)(s).Reff = 100
            b(1)(s).X1 = b(0)(s).X1
            b(1)(s).X2 = b(0)(s).X2
            b(0)(s).Bar = 4
            b(1)(s).Bar = 4
        Next
        spa = If(isIS, Br.ISTSpa, Br.ESTSpa)
        maxbar = mb
        ' Each outer pass sizes all supports at spacing spa0. Any spacing change breaks out and
        ' starts a new pass from support 2 with sizes back at #4.
        Do
            spa0 = spa
            For s = 2 To last
                b(0)(s).Bar = 4
                b(1)(s).Bar = 4
                Do
                    ' The largest required area at the larger bar size over the half spans next
                    ' to the support (the whole span next to an end support).
                    kb = Math.Max(b(0)(s).Bar, b(1)(s).Bar)
                    asreq = 0
                    ' For support 3 of four spans, this reads points 7 to 14 of span 2 and points
                    ' 0 to 7 of span 3. sp and x record the span and position of the largest asn
                    ' for the section check.
                    For n = s - 1 To Math.Min(s, Br.nspans)
                        For j = 0 To 14
                            If (n < s And (j >= 7 Or n = 1)) Or (n = s And (j <= 7 Or n = Br.nspans)) Then
                                If DE(kb - 4, n, j).asn > asreq Then
                                    asreq = DE(kb - 4, n, j).asn
                                    sp = n
                                    x = SD(n, j).x
                                End If
                            End If
                        Next
                    Next
                    If isIS Then setTopBarSections_I() Else setTopBarSections_E()
                    b(1)(s).Ld = GetTB_Ld(b(1)(s).Bar)
                    b(1)(s).ext1 = get_negext(s - 1, DE(b(1)(s).Bar - 4, s - 1, 7).dneg, bardia(b(1)(s).Bar))
                    b(1)(s).ext2 = get_negext(s, DE(b(1)(s).Bar - 4, s, 7).dneg, bardia(b(1)(s).Bar))
                    c = If(isIS, getTopSection_I(sp, b(1)(s).Bar, x), getTopSection_E(sp, b(1)(s).Bar, x))
                    ' Exit needs both the area test and the section test. Unlike
                    ' ResetBottomBars_I, a failed section check leads to a new area test on the
                    ' next round as well.
                    If (AsBar(b(0)(s).Bar) + AsBar(b(1)(s).Bar)) * 6 / spa > asreq And Not (c.Smax > 0 AndAlso (c.Smax < spa Or c.AsP < c.AsR)) Then Exit Do
                    ' Sizes climb as in ResetBottomBars_I: (4,4), (5,4), (5,5), (6,4)... up to
                    ' maxbar; then the spacing drops by 0.5 down to 5 in., maxbar goes to 11, and
                    ' the spacing drops by 0.25 down to 1 in. and by 0.1 below.
                    If b(0)(s).Bar < maxbar Then
                        If b(0)(s).Bar > b(1)(s).Bar Then
                            b(1)(s).Bar += 1
                        Else
                            b(0)(s).Bar += 1
                            If b(1)(s).Bar > 4 Then b(1)(s).Bar -= 1
                        End If
                    ElseIf b(1)(s).Bar < maxbar Then
                        b(1)(s).Bar += 1
                    ElseIf spa > 5 Then
                        spa -= 0.5
                    ElseIf spa > 1 And maxbar <> 11 Then
                        maxbar = 11
                    ElseIf spa > 1 Then
                        spa -= 0.25
                    ElseIf spa >= 0.1 Then
                        spa -= 0.1
                    Else
                        ' Returning here places no cut bar and leaves the sizes at maxbar with the
                        ' last spacing in Br.
                        Return False
                    End If
                    ' The spacing is written to Br every round, so even a failed layout leaves the
                    ' reduced value there.
                    If isIS Then Br.ISTSpa = spa Else Br.ESTSpa = spa
                Loop While spa = spa0
                If spa <> spa0 Then Exit For
            Next
        Loop While spa <> spa0

        ' The cut bars first reach Ld past the support on either side.
        For s = 2 To Br.nspans
            ' FindTBCut reads these ends as bounds, so the cut point can come no nearer the
            ' support than Ld on either side.
            b(1)(s).X1 = Br.l(s - 1) - b(1)(s).Ld
            b(1)(s).X2 = b(1)(s).Ld
            If isIS Then FindTBCut_I(s) Else FindTBCut_E(s)
        Next
        ' L is set for every support up to last, including support 2 of a one-span layout, which
        ' gets no FindTBCut call.
        For s = 2 To last
            b(1)(s).L = BarLength(b(1)(s), True, s)
        Next
        Return True
    End Function

End Module

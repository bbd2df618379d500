' Derives where top and bottom longitudinal bars can be cut or spliced along each span and checks
' sections at those positions. setTopBarSections_E turns the main and splice bar records held in
' Br into a sorted list of breakpoints per span in the shared ESTBS/nESTBS arrays. getTopSection_E
' reads that list to blend bar size and provided steel at any position, then interpolates depth,
' steel and moment from the SD, DE_E and DE_E_LS station tables. FindBBCut_I and FindTBCut_I
' locate cut points for bottom and top bars from the DE_I tables, then walk them outward in 0.05
' steps, testing each position with getBottomSection_I or getTopSection_I. setTopBarSections_E
' must have filled a span's list before getTopSection_E is called for it, and the two cut finders
' overwrite Br.ISBBcut and Br.ISTBcut, using any earlier X1/X2 as a bound.
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.DocumentObjectModel.Styles
Imports MigraDoc.Rendering
Imports MigraDoc.RtfRendering
Imports MigraDoc.DocumentObjectModel.Tables

Partial Module Module1

    ''' <summary>
    ''' Rebuilds ESTBS(i, 1..nESTBS(i)) for every span; each entry is a position X along span i with
    ''' the Bar and Reff of the main or splice record that applies there. Left-end records come from
    ''' index i (ESTBMain(i), ESTBspliceR1/R2(i)) and right-end records from index i+1
    ''' (ESTBMain(i+1), ESTBspliceL1/L2(i+1)). A splice record counts as active only when its Bar is
    ''' positive. Entries are appended in a fixed order and then sorted by X.
    ''' </summary>
    Sub setTopBarSections_E()
        Dim i, j, k, km As Integer, bs As BarSection, xm As Single
        For i = 1 To Br.nspans
            ' The count restarts at zero per span, so entries beyond the new count are ignored
            ' rather than cleared.
            nESTBS(i) = 0

            ' The first span takes only the i+1 records and has no entry at X = 0. The i = 1 test
            ' is checked first, so with a single span this branch is the one used.
            If i = 1 Then
                If Br.ESTBspliceL1(i + 1).Bar > 0 Then
                    nESTBS(i) += 1
                    ' An active L1 splice adds two entries: its start X1 with the L1 bar, and its
                    ' end X2 with the L2 bar if L2 is active, else the main bar of i+1.
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceL1(i + 1).X1
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL1(i + 1).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL1(i + 1).Reff

                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceL1(i + 1).X2
                    If Br.ESTBspliceL2(i + 1).Bar > 0 Then
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL2(i + 1).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL2(i + 1).Reff
                    Else
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i + 1).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i + 1).Reff
                    End If
                End If

                ' An active L2 splice adds its start with the L1 bar and its end with the main bar
                ' of i+1.
                If Br.ESTBspliceL2(i + 1).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceL2(i + 1).X1
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL1(i + 1).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL1(i + 1).Reff

                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceL2(i + 1).X2
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i + 1).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i + 1).Reff
                End If

                ' The entry at the main bar's X1 carries the L2 bar when both splices are active,
                ' the L1 bar when only L1 is, and the main bar otherwise.
                If Br.ESTBspliceL1(i + 1).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBMain(i + 1).X1
                    If Br.ESTBspliceL2(i + 1).Bar > 0 Then
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL2(i + 1).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL2(i + 1).Reff
                    Else
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL1(i + 1).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL1(i + 1).Reff
                    End If
                Else
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBMain(i + 1).X1
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i + 1).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i + 1).Reff
                End If

                ' The closing entry sits at the span length Br.l(i) with the main bar of i+1, so
                ' the first span yields 3 to 6 entries.
                nESTBS(i) += 1
                ESTBS(i, nESTBS(i)).X = Br.l(i)
                ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i + 1).Bar
                ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i + 1).Reff
            ElseIf i = Br.nspans Then
                nESTBS(i) += 1
                ESTBS(i, nESTBS(i)).X = 0
                ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i).Bar
                ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i).Reff

                ' Mirrors the L1/L2 pattern: an active R2 adds its X1 with the main bar and its X2
                ' with the R1 bar; an active R1 adds its X1 with the R2 bar (or the main bar) and
                ' its X2 with the R1 bar.
                If Br.ESTBspliceR2(i).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceR2(i).X1
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i).Reff

                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceR2(i).X2
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR1(i).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR1(i).Reff
                End If
                If Br.ESTBspliceR1(i).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceR1(i).X1
                    If Br.ESTBspliceR2(i).Bar > 0 Then
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR2(i).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR2(i).Reff
                    Else
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i).Reff
                    End If

                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceR1(i).X2
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR1(i).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR1(i).Reff
                End If

                ' Entry at ESTBMain(i).X2: R2 bar if both right splices are active, R1 bar if only
                ' R1 is, main bar otherwise.
                If Br.ESTBspliceR1(i).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBMain(i).X2
                    If Br.ESTBspliceR2(i).Bar > 0 Then
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR2(i).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR2(i).Reff
                    Else
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR1(i).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR1(i).Reff
                    End If
                Else
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBMain(i).X2
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i).Reff
                End If
            Else
                ' Middle spans combine both ends, giving between 4 and 12 entries; the 0.001
                ' shifts below appear only in this branch.
                nESTBS(i) += 1
                ESTBS(i, nESTBS(i)).X = 0
                ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i).Bar
                ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i).Reff

                If Br.ESTBspliceR2(i).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceR2(i).X1
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i).Reff

                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceR2(i).X2
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR1(i).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR1(i).Reff
                End If
                If Br.ESTBspliceR1(i).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceR1(i).X1
                    If Br.ESTBspliceR2(i).Bar > 0 Then
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR2(i).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR2(i).Reff
                    Else
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i).Reff
                    End If

                    nESTBS(i) += 1
                    ' Moving this end 0.001 left, and the later left-end positions 0.001 right,
                    ' keeps points from the two ends at distinct X when their records meet at the
                    ' same position. The sort below uses <=, so tied X values would otherwise be
                    ' reordered with the later entry first.
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceR1(i).X2 - 0.001
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR1(i).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR1(i).Reff
                End If

                If Br.ESTBspliceR1(i).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBMain(i).X2
                    If Br.ESTBspliceR2(i).Bar > 0 Then
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR2(i).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR2(i).Reff
                    Else
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceR1(i).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceR1(i).Reff
                    End If
                Else
                    nESTBS(i) += 1
                    ' Same 0.001 separation for the main-bar end when no R1 splice exists.
                    ESTBS(i, nESTBS(i)).X = Br.ESTBMain(i).X2 - 0.001
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i).Reff
                End If

                If Br.ESTBspliceL1(i + 1).Bar > 0 Then
                    nESTBS(i) += 1
                    ' Left-end splice start nudged 0.001 right so it cannot coincide with a
                    ' right-end point.
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceL1(i + 1).X1 + 0.001
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL1(i + 1).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL1(i + 1).Reff

                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceL1(i + 1).X2
                    If Br.ESTBspliceL2(i + 1).Bar > 0 Then
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL2(i + 1).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL2(i + 1).Reff
                    Else
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i + 1).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i + 1).Reff
                    End If
                End If

                If Br.ESTBspliceL2(i + 1).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceL2(i + 1).X1
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL1(i + 1).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL1(i + 1).Reff

                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBspliceL2(i + 1).X2
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i + 1).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i + 1).Reff
                End If

                If Br.ESTBspliceL1(i + 1).Bar > 0 Then
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBMain(i + 1).X1
                    If Br.ESTBspliceL2(i + 1).Bar > 0 Then
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL2(i + 1).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL2(i + 1).Reff
                    Else
                        ESTBS(i, nESTBS(i)).Bar = Br.ESTBspliceL1(i + 1).Bar
                        ESTBS(i, nESTBS(i)).Reff = Br.ESTBspliceL1(i + 1).Reff
                    End If
                Else
                    nESTBS(i) += 1
                    ESTBS(i, nESTBS(i)).X = Br.ESTBMain(i + 1).X1 + 0.001
                    ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i + 1).Bar
                    ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i + 1).Reff
                End If

                ' Closing entry at the span length with the main bar of i+1.
                nESTBS(i) += 1
                ESTBS(i, nESTBS(i)).X = Br.l(i)
                ESTBS(i, nESTBS(i)).Bar = Br.ESTBMain(i + 1).Bar
                ESTBS(i, nESTBS(i)).Reff = Br.ESTBMain(i + 1).Reff
            End If


            ' Selection sort by ascending X. For each slot j the scan from j to the end keeps the
            ' last index holding the smallest X, because of <=, and swaps it into j. Since k
            ' starts at j, km is always at least j, so a swap runs on every pass, sometimes with
            ' itself. Example: X values 3.0, 1.0, 2.0 become 1.0, 3.0, 2.0 after j = 1 and 1.0,
            ' 2.0, 3.0 after j = 2.
            For j = 1 To nESTBS(i)
                xm = ESTBS(i, j).X
                km = -1
                For k = j To nESTBS(i)
                    If ESTBS(i, k).X <= xm Then
                        xm = ESTBS(i, k).X
                        km = k
                    End If
                Next
                If km > 0 Then
                    bs = ESTBS(i, j)
                    ESTBS(i, j) = ESTBS(i, km)
                    ESTBS(i, km) = bs
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds a check point at AtX on span i for top bars from the ESTBS list filled by
    ''' setTopBarSections_E. cbar is counted only when GetAsTBCut_E reports positive steel at AtX.
    ''' The result carries provided spacing and steel (Sprov, AsP), AsR, the signed moment Ms and
    ''' the Smax value from FindSmax.
    ''' </summary>
    Public Function getTopSection_E(i As Integer, cbar As Integer, AtX As Single) As SectionCheckPoint
        Dim sp As SectionCheckPoint, z As Single
        Dim j, jl, jr, jm As Integer, k, km As Integer, kr As Integer, an As Single
        Dim h, d1, dn As Single
        Dim eAs, As1, asm As Single, Ms As Single, fb As Single

        sp.X = AtX

        ' With positive eAs the cut bar adds to the main bars at spacing ESTSpa; otherwise Sprov
        ' doubles to 2 * ESTSpa and k = 0 drops the cut bar from the sums below.
        eAs = GetAsTBCut_E(i, AtX)
        If eAs > 0 Then
            k = cbar
            sp.Sprov = Br.ESTSpa
        Else
            k = 0
            sp.Sprov = 2 * Br.ESTSpa
        End If

        ' Finds the bracketing pair of entries. An exact hit uses that entry's bar alone (jr = 0,
        ' fb = 0); otherwise fb is the fraction of the way from entry j to j+1. Example: entries
        ' at X = 2.0 (bar 6) and 3.0 (bar 8) with AtX = 2.25 give jl = 6, jr = 8, fb = 0.25. If no
        ' pair brackets AtX, jl, jr and fb keep their zero defaults.
        For j = 1 To nESTBS(i) - 1
            If AtX = ESTBS(i, j).X Then
                jl = ESTBS(i, j).Bar
                jr = 0
                fb = 0
                Exit For
            ElseIf AtX = ESTBS(i, j + 1).X Then
                jl = ESTBS(i, j + 1).Bar
                jr = 0
                fb = 0
                Exit For
            ElseIf AtX > ESTBS(i, j).X And AtX < ESTBS(i, j + 1).X Then
                jl = ESTBS(i, j).Bar
                jr = ESTBS(i, j + 1).Bar
                fb = (AtX - ESTBS(i, j).X) / (ESTBS(i, j + 1).X - ESTBS(i, j).X)
                Exit For
            End If
        Next
        ' km is the largest of jl, jr and k and selects the DE_E row (km - 4) read below; in the
        ' example with k below 8, km = 8 reads row 4.
        km = jl
        If jr > km Then
            km = jr
        End If
        If k > km Then
            km = k
        End If

        ' z is the bar diameter, blended between jl and jr by fb and averaged with the cut bar's
        ' diameter when k is set; AsP sums the blended main-bar area and eAs, scaled by 6 /
        ' ESTSpa. In the example with k = 0, z = 0.75 * bardia(6) + 0.25 * bardia(8).
        If jr = 0 Then
            If k = 0 Then
                z = bardia(jl)
                sp.AsP = AsBar(jl) * 6 / Br.ESTSpa
            Else
                z = (bardia(jl) + bardia(k)) / 2
                sp.AsP = (AsBar(jl) + eAs) * 6 / Br.ESTSpa
            End If
        Else
            If k = 0 Then
                z = (1 - fb) * bardia(jl) + fb * bardia(jr)
                sp.AsP = ((1 - fb) * AsBar(jl) + fb * AsBar(jr)) * 6 / Br.ESTSpa
            Else
                z = ((1 - fb) * bardia(jl) + fb * bardia(jr) + bardia(k)) / 2
                sp.AsP = ((1 - fb) * AsBar(jl) + fb * AsBar(jr) + eAs) * 6 / Br.ESTSpa
            End If
        End If

        ' SD holds stations 0 to 14 along span i; the first of the 14 intervals containing AtX
        ' gives a new fb for interpolating height, dneg, asn and Msneg. If AtX lies in no
        ' interval, AsR, Ms and Smax are not assigned.
        For kr = 0 To 13
            If AtX >= SD(i, kr).x And AtX <= SD(i, kr + 1).x Then
                fb = (AtX - SD(i, kr).x) / (SD(i, kr + 1).x - SD(i, kr).x)
                h = SD(i, kr).h + fb * (SD(i, kr + 1).h - SD(i, kr).h)
                d1 = DE_E(km - 4, i, kr).dneg + fb * (DE_E(km - 4, i, kr + 1).dneg - DE_E(km - 4, i, kr).dneg)
                sp.AsR = DE_E(km - 4, i, kr).asn + fb * (DE_E(km - 4, i, kr + 1).asn - DE_E(km - 4, i, kr).asn)
                sp.Ms = DE_E_LS(i, kr).Msneg + fb * (DE_E_LS(i, kr + 1).Msneg - DE_E_LS(i, kr).Msneg)
                ' Only a negative Msneg is passed on, as its magnitude; zero or positive passes Ms
                ' = 0 to FindSmax, while sp.Ms keeps the signed value.
                If sp.Ms < 0 Then
                    Ms = -sp.Ms
                Else
                    Ms = 0
                End If
                sp.Smax = FindSmax(h, d1, Br.ucc, Ms, sp.AsP, z, Br.TExposureFactor)
                Exit For
            End If
        Next kr
        Return sp
    End Function
    ''' <summary>
    ''' Sets Br.ISBBcut(i).X1 and X2, where the bottom cut bar ends along span i, from where the asp
    ''' values meet the main-bar steel, then lengthens them by an extension and steps them outward
    ''' until getBottomSection_I reports an acceptable section. An earlier X1 smaller than the
    ''' computed point, or an earlier X2 larger, replaces it as the starting point.
    ''' </summary>
    Public Sub FindBBCut_I(i As Integer)
        Dim j As Integer, kr As Integer, jm As Integer
        Dim cp, cm As Single, fc, fb As Single, Asm, ase As Single
        Dim cut As New SectionCheckPoint

        jm = Br.ISBBMain(i).Bar
        ' Asm is on the same 6 / spacing basis as the asp table, so the two compare directly.
        Asm = AsBar(Br.ISBBMain(i).Bar) * 6 / Br.ISBspa
        cp = 0
        ' ext1 is taken once from the dpos depth at station 7 of span i and is not updated while
        ' X1 moves.
        Br.ISBBcut(i).ext1 = get_posext(i, DE_I(Br.ISBBcut(i).Bar - 4, i, 7).dpos, bardia(Br.ISBBcut(i).Bar))
        ' Left half (stations 0 to 7): finds where asp rises through Asm and interpolates that x.
        ' Example: asp 1.0 at x = 2.0 and 2.0 at x = 3.0 with Asm = 1.5 give fb = 0.5 and cp =
        ' 2.5. If no interval matches, cp stays 0.
        For kr = 0 To 6
            If Asm >= DE_I(jm - 4, i, kr).asp And Asm <= DE_I(jm - 4, i, kr + 1).asp Then
                fb = (Asm - DE_I(jm - 4, i, kr).asp) / (DE_I(jm - 4, i, kr + 1).asp - DE_I(jm - 4, i, kr).asp)
                cp = SD(i, kr).x + fb * (SD(i, kr + 1).x - SD(i, kr).x)
                Exit For
            End If
        Next
        If Br.ISBBcut(i).X1 < cp Then
            cp = Br.ISBBcut(i).X1
        End If

        ' With ext1 = 0.8 the example gives X1 = 1.7; a negative result is clamped to 0, the span
        ' start.
        Br.ISBBcut(i).X1 = cp - Br.ISBBcut(i).ext1
        If Br.ISBBcut(i).X1 < 0 Then
            Br.ISBBcut(i).X1 = 0
        End If

        ' The section is checked at cp = X1 + ext1; the walk stops at the first cp where AsP
        ' exceeds AsR and Smax is either non-positive or above 2 * ISBspa, else cp moves 0.05
        ' left. Reaching X1 <= 0 also ends the loop, and the clamp then sets X1 to 0.
        If Br.ISBBcut(i).X1 > 0 Then
            cp = Br.ISBBcut(i).X1 + Br.ISBBcut(i).ext1
            Do
                cut = getBottomSection_I(i, cp)
                If cut.AsP > cut.AsR Then
                    If cut.Smax <= 0 Then
                        Exit Do
                    ElseIf cut.Smax > 2 * Br.ISBspa Then
                        Exit Do
                    End If
                End If
                cp -= 0.05
                Br.ISBBcut(i).X1 = cp - Br.ISBBcut(i).ext1
            Loop While Br.ISBBcut(i).X1 > 0
            If Br.ISBBcut(i).X1 < 0 Then
                Br.ISBBcut(i).X1 = 0
            End If
        End If
        ' Right half: cp defaults to the span length, stations 7 to 14 are searched for asp
        ' falling through Asm, and ext2 uses the same station 7 depth as ext1.
        cp = Br.l(i)
        Br.ISBBcut(i).ext2 = get_posext(i, DE_I(Br.ISBBcut(i).Bar - 4, i, 7).dpos, bardia(Br.ISBBcut(i).Bar))
        For kr = 7 To 13
            If Asm <= DE_I(jm - 4, i, kr).asp And Asm >= DE_I(jm - 4, i, kr + 1).asp Then
                fb = (Asm - DE_I(jm - 4, i, kr).asp) / (DE_I(jm - 4, i, kr + 1).asp - DE_I(jm - 4, i, kr).asp)
                cp = SD(i, kr).x + fb * (SD(i, kr + 1).x - SD(i, kr).x)
                Exit For
            End If
        Next
        ' X2 is mirrored: an earlier larger X2 wins, the extension is added, and the result is
        ' capped at Br.l(i).
        If Br.ISBBcut(i).X2 > cp Then
            cp = Br.ISBBcut(i).X2
        End If
        Br.ISBBcut(i).X2 = cp + Br.ISBBcut(i).ext2
        If Br.ISBBcut(i).X2 > Br.l(i) Then
            Br.ISBBcut(i).X2 = Br.l(i)
        End If

        ' Same stopping test as on the left, stepping cp 0.05 right until X2 reaches the span
        ' length.
        If Br.ISBBcut(i).X2 < Br.l(i) Then
            cp = Br.ISBBcut(i).X2 - Br.ISBBcut(i).ext2
            Do
                cut = getBottomSection_I(i, cp)
                If cut.AsP > cut.AsR Then
                    If cut.Smax <= 0 Then
                        Exit Do
                    ElseIf cut.Smax > 2 * Br.ISBspa Then
                        fb = cut.Smax
                        Exit Do
                    End If
                End If
                cp += 0.05
                Br.ISBBcut(i).X2 = cp + Br.ISBBcut(i).ext2
            Loop While Br.ISBBcut(i).X2 < Br.l(i)

            If Br.ISBBcut(i).X2 > Br.l(i) Then
                Br.ISBBcut(i).X2 = Br.l(i)
            End If
        End If

        ' Both ends are rounded to three decimals, halves away from zero.
        Br.ISBBcut(i).X1 = Math.Round(Br.ISBBcut(i).X1, 3, MidpointRounding.AwayFromZero)
        Br.ISBBcut(i).X2 = Math.Round(Br.ISBBcut(i).X2, 3, MidpointRounding.AwayFromZero)
    End Sub
    ''' <summary>
    ''' Sets Br.ISTBcut(i).X1 in span i-1 and X2 in span i, each measured from the left end of its
    ''' own span, using asn and dneg from DE_I and checking sections with getTopSection_I. Unlike
    ''' the bottom-bar case, the extension is recomputed from the interpolated dneg at each trial
    ''' position.
    ''' </summary>
    Public Sub FindTBCut_I(i As Integer)
        Dim j As Integer, kr As Integer, jm As Integer, k As Integer
        Dim cp As Single, fc, fb As Single, Asm, ase, alim As Single
        Dim cut As New SectionCheckPoint

        jm = Br.ISTBMain(i).Bar
        Asm = AsBar(Br.ISTBMain(i).Bar) * 6 / Br.ISTSpa
        ' For i = 2 the whole of span 1 is searched (stations 0 to 14) with X1 limited only by 0;
        ' otherwise only the right half of span i-1 is searched and X1 cannot go below half that
        ' span's length.
        If i = 2 Then
            j = 0
            kr = 13
            alim = 0
        Else
            j = 7
            kr = 13
            alim = Br.l(i - 1) / 2
        End If

        ' Default ext1 from the station 7 depth of span i-1, replaced below when Asm is bracketed.
        Br.ISTBcut(i).ext1 = get_negext(i - 1, DE_I(Br.ISTBcut(i).Bar - 4, i - 1, 7).dneg, bardia(Br.ISTBcut(i).Bar))
        ' Finds where asn rises through Asm, interpolates cp and the cut bar's dneg there, and
        ' recomputes ext1 from it. cp has no earlier assignment, so an unmatched search leaves it
        ' at 0.
        For k = j To kr
            If Asm >= DE_I(jm - 4, i - 1, k).asn And Asm <= DE_I(jm - 4, i - 1, k + 1).asn Then
                fb = (Asm - DE_I(jm - 4, i - 1, k).asn) / (DE_I(jm - 4, i - 1, k + 1).asn - DE_I(jm - 4, i - 1, k).asn)
                cp = SD(i - 1, k).x + fb * (SD(i - 1, k + 1).x - SD(i - 1, k).x)
                fc = DE_I(Br.ISTBcut(i).Bar - 4, i - 1, k).dneg + fb * (DE_I(Br.ISTBcut(i).Bar - 4, i - 1, k + 1).dneg - DE_I(Br.ISTBcut(i).Bar - 4, i - 1, k).dneg)
                Br.ISTBcut(i).ext1 = get_negext(i - 1, fc, bardia(Br.ISTBcut(i).Bar))
                Exit For
            End If
        Next
        If Br.ISTBcut(i).X1 < cp Then
            cp = Br.ISTBcut(i).X1
        End If
        ' X1 = cp - ext1, raised to alim if it falls below.
        Br.ISTBcut(i).X1 = cp - Br.ISTBcut(i).ext1
        If Br.ISTBcut(i).X1 < alim Then
            Br.ISTBcut(i).X1 = alim
        End If

        cp = Br.ISTBcut(i).X1 + Br.ISTBcut(i).ext1
        ' The walk runs only when X1 is above alim. Each pass refreshes ext1 from dneg
        ' interpolated at cp, checks the span i-1 top section with the cut bar, and exits on the
        ' same AsP/AsR and Smax test as the bottom bars, using 2 * ISTSpa; otherwise cp moves 0.05
        ' left and X1 follows.
        If Br.ISTBcut(i).X1 > alim Then
            cp = Br.ISTBcut(i).X1 + Br.ISTBcut(i).ext1
            Do

                For k = j To kr
                    If cp >= SD(i - 1, k).x And cp <= SD(i - 1, k + 1).x Then
                        fb = (cp - SD(i - 1, k).x) / (SD(i - 1, k + 1).x - SD(i - 1, k).x)
                        fc = DE_I(Br.ISTBcut(i).Bar - 4, i - 1, k).dneg + fb * (DE_I(Br.ISTBcut(i).Bar - 4, i - 1, k + 1).dneg - DE_I(Br.ISTBcut(i).Bar - 4, i - 1, k).dneg)
                        Br.ISTBcut(i).ext1 = get_negext(i - 1, fc, bardia(Br.ISTBcut(i).Bar))
                        Exit For
                    End If
                Next
                cut = getTopSection_I(i - 1, Br.ISTBcut(i).Bar, cp)
                If cut.AsP > cut.AsR Then
                    If cut.Smax <= 0 Then
                        Exit Do
                    ElseIf cut.Smax > 2 * Br.ISTSpa Then
                        Exit Do
                    End If
                End If

                cp -= 0.05
                Br.ISTBcut(i).X1 = cp - Br.ISTBcut(i).ext1
            Loop While Br.ISTBcut(i).X1 > alim
            If Br.ISTBcut(i).X1 < alim Then
                Br.ISTBcut(i).X1 = alim
            End If
        End If

        ' Right side in span i: the last span is searched over all stations up to its length;
        ' otherwise only stations 0 to 7, and X2 cannot exceed half of span i.
        If i = Br.nspans Then
            j = 0
            kr = 13
            alim = Br.l(i)
        Else
            j = 0
            kr = 6
            alim = Br.l(i) / 2
        End If

        ' cp restarts at 0, so if asn never falls through Asm, X2 starts from the earlier X2 or
        ' from ext2 alone.
        cp = 0
        Br.ISTBcut(i).ext2 = get_negext(i, DE_I(Br.ISTBcut(i).Bar - 4, i, 7).dneg, bardia(Br.ISTBcut(i).Bar))
        For k = j To kr
            If Asm <= DE_I(jm - 4, i, k).asn And Asm >= DE_I(jm - 4, i, k + 1).asn Then
                fb = (Asm - DE_I(jm - 4, i, k).asn) / (DE_I(jm - 4, i, k + 1).asn - DE_I(jm - 4, i, k).asn)
                cp = SD(i, k).x + fb * (SD(i, k + 1).x - SD(i, k).x)
                fc = DE_I(Br.ISTBcut(i).Bar - 4, i, k).dneg + fb * (DE_I(Br.ISTBcut(i).Bar - 4, i, k + 1).dneg - DE_I(Br.ISTBcut(i).Bar - 4, i, k).dneg)
                Br.ISTBcut(i).ext2 = get_negext(i, fc, bardia(Br.ISTBcut(i).Bar))
                Exit For
            End If
        Next
        ' An earlier X2 beyond cp is kept; ext2 is added and the result capped at alim.
        If Br.ISTBcut(i).X2 > cp Then
            cp = Br.ISTBcut(i).X2
        End If

        Br.ISTBcut(i).X2 = cp + Br.ISTBcut(i).ext2
        If Br.ISTBcut(i).X2 > alim Then
            Br.ISTBcut(i).X2 = alim
        End If
        ' Mirrors the left walk, stepping cp 0.05 right and refreshing ext2 from dneg at cp; the
        ' loop ends once cp + ext2 reaches alim, and X2 is capped again.
        If Br.ISTBcut(i).X2 < alim Then
            cp = Br.ISTBcut(i).X2 - Br.ISTBcut(i).ext2
            Do

                For k = j To kr
                    If cp >= SD(i, k).x And cp <= SD(i, k + 1).x Then
                        fb = (cp - SD(i, k).x) / (SD(i, k + 1).x - SD(i, k).x)
                        fc = DE_I(Br.ISTBcut(i).Bar - 4, i, k).dneg + fb * (DE_I(Br.ISTBcut(i).Bar - 4, i, k + 1).dneg - DE_I(Br.ISTBcut(i).Bar - 4, i, k).dneg)
                        Br.ISTBcut(i).ext2 = get_negext(i, fc, bardia(Br.ISTBcut(i).Bar))
                        Exit For
                    End If
                Next
                cut = getTopSection_I(i, Br.ISTBcut(i).Bar, cp)
                If cut.AsP > cut.AsR Then
                    If cut.Smax <= 0 Then
                        Exit Do
                    ElseIf cut.Smax > 2 * Br.ISTSpa Then
                        Exit Do
                    End If
                End If

                cp += 0.05
                Br.ISTBcut(i).X2 = cp + Br.ISTBcut(i).ext2
            Loop While cp + Br.ISTBcut(i).ext2 < alim
            If Br.ISTBcut(i).X2 > alim Then
                Br.ISTBcut(i).X2 = alim
            End If
        End If
        ' Rounded to three decimals, halves away from zero.
        Br.ISTBcut(i).X1 = Math.Round(Br.ISTBcut(i).X1, 3, MidpointRounding.AwayFromZero)
        Br.ISTBcut(i).X2 = Math.Round(Br.ISTBcut(i).X2, 3, MidpointRounding.AwayFromZero)
    End Sub
End Module

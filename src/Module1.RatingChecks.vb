' Builds load-rating check points along each span for bottom and top reinforcement and stores them
' in shared module arrays. BottomRatingCheck_I and TopRatingCheck_I pick locations for each span:
' splice and main-bar ends, cut-off points plus extension, and the section stations SD. For each
' location they call getBottomRatingPoint_I or getTopRatingPoint_I. Those routines interpolate
' moments, depths and heights between stations and get effective steel area from the As helpers.
' They then compute a rating factor for each index cc from 1 to Br.SVnum + 2 and, optionally,
' fatigue stresses, appending results to count-indexed arrays that are reset per span and then
' sorted by X; the _E routines repeat this pattern on their own tables.
Partial Module Module1


    'Top Bar Section


    Sub getBottomRatingPoint_I(i As Integer, AtX As Single, cbari As Integer)

        ' Appends one bottom (positive-moment) rating point at AtX of span i to ISLR_B for every
        ' cc. When Br.LR_Fatigue is set it also appends one point to ISBR_Fatigue. cbari only
        ' selects the top-bar record that supplies the opposite steel for fatigue. The caller must
        ' reset nISLR_B and nISBR_Fatigue for the span first.
        Dim cseg, c, cc As Integer
        Dim phi, reff As Single
        reff = 12

        'Give me span number and x. I will create rating point
        For cseg = 0 To 13
            ' Finds the station interval holding AtX, and phi is the fraction across it: stations
            ' at 30 and 40 with AtX = 34 give phi = 0.4. On an exact station the first matching
            ' interval wins, so phi can be 1, which yields the same interpolated values. Outside
            ' stations 0 to 14, c and phi stay 0 and station 0 values are used.
            If AtX >= SD(i, cseg).x And AtX <= SD(i, cseg + 1).x Then
                c = cseg
                phi = (AtX - SD(i, cseg).x) / (SD(i, cseg + 1).x - SD(i, cseg).x)
                Exit For
            End If
        Next

        Dim AsEff, d, As_temp As Single
        Dim Barmax As Integer
        Dim mc As MomentCalc
        Dim fc As FatigueCalc
        Dim ra As RatingCalc

        'Bar size used to calculated effective As
        ra = getBottomAs_I(i, AtX)
        AsEff = ra.Ast
        Barmax = ra.Barmax


        'get effective d
        d = DE_I(Barmax - 4, i, c).dpos + phi * (DE_I(Barmax - 4, i, c + 1).dpos - DE_I(Barmax - 4, i, c).dpos)

        ' Every list cc grows by exactly one point per call, so all lists for span i keep equal
        ' counts and matching X order.
        For cc = 1 To Br.SVnum + 2
            nISLR_B(cc, i) = nISLR_B(cc, i) + 1

            ISLR_B(cc, i, nISLR_B(cc, i)).X = AtX
            ISLR_B(cc, i, nISLR_B(cc, i)).AsEff = AsEff
            ' Dead (Md), live (Ml) and Mspl moments use the positive-moment fields with the same
            ' phi; end values 100 and 150 with phi = 0.4 give 120.
            ISLR_B(cc, i, nISLR_B(cc, i)).Md = LR_I(cc, i, c).Mdpos + phi * (LR_I(cc, i, c + 1).Mdpos - LR_I(cc, i, c).Mdpos)
            ISLR_B(cc, i, nISLR_B(cc, i)).Ml = LR_I(cc, i, c).MLpos + phi * (LR_I(cc, i, c + 1).MLpos - LR_I(cc, i, c).MLpos)
            ISLR_B(cc, i, nISLR_B(cc, i)).Mspl = LR_I(cc, i, c).MSplPos + phi * (LR_I(cc, i, c + 1).MSplPos - LR_I(cc, i, c).MSplPos)


            ' FindMn depends only on AsEff, reff and d, so it returns the same result for every
            ' cc; the stored capacity is scaled by Br.LR_PhiCPhis.
            mc = FindMn(AsEff, reff, d)
            ISLR_B(cc, i, nISLR_B(cc, i)).Mn = Br.LR_PhiCPhis * mc.PhiMn
            ISLR_B(cc, i, nISLR_B(cc, i)).Phi = mc.Phi

            'Calc RF 
            If ISLR_B(cc, i, nISLR_B(cc, i)).Ml <= 1 Then
                ISLR_B(cc, i, nISLR_B(cc, i)).RF = 99
            Else
                ISLR_B(cc, i, nISLR_B(cc, i)).RF = (ISLR_B(cc, i, nISLR_B(cc, i)).Mn - ISLR_B(cc, i, nISLR_B(cc, i)).Md - ISLR_B(cc, i, nISLR_B(cc, i)).Mspl) / (ISLR_B(cc, i, nISLR_B(cc, i)).Ml)
            End If

        Next


        'Check Fatigue
        If Br.LR_Fatigue Then

            ' One fatigue point per call, independent of cc, sharing X and AsEff with the rating
            ' points just written.
            nISBR_Fatigue(i) = nISBR_Fatigue(i) + 1

            ISBR_Fatigue(i, nISBR_Fatigue(i)).X = AtX
            ISBR_Fatigue(i, nISBR_Fatigue(i)).AsEff = AsEff
            ISBR_Fatigue(i, nISBR_Fatigue(i)).Mfpos = LR_I_Fatigue(i, c).Mfpos + phi * (LR_I_Fatigue(i, c + 1).Mfpos - LR_I_Fatigue(i, c).Mfpos)
            ISBR_Fatigue(i, nISBR_Fatigue(i)).Mfneg = LR_I_Fatigue(i, c).Mfneg + phi * (LR_I_Fatigue(i, c + 1).Mfneg - LR_I_Fatigue(i, c).Mfneg)

            'Check opposite As for fatigue
            As_temp = DE_I(Barmax - 4, i, c).dneg + phi * (DE_I(Barmax - 4, i, c + 1).dneg - DE_I(Barmax - 4, i, c).dneg)

            'Get opposite As
            Dim hh As Single

            ' As_temp holds the interpolated dneg depth from the same DE_I row. It goes to
            ' get_fatigue with the top-steel area from getTopAs_I at record cbari and the
            ' interpolated section height hh.
            ra = getTopAs_I(i, AtX, cbari)
            hh = SD(i, c).h + phi * (SD(i, c + 1).h - SD(i, c).h)
            ' The positive fatigue moment is passed first and the negative second; the top routine
            ' negates and swaps them.
            fc = get_fatigue(i, AtX, d, As_temp, ra.Ast, reff, hh, AsEff, i, ISBR_Fatigue(i, nISBR_Fatigue(i)).Mfpos, ISBR_Fatigue(i, nISBR_Fatigue(i)).Mfneg)

            ISBR_Fatigue(i, nISBR_Fatigue(i)).Fsmax = fc.fsmax
            ISBR_Fatigue(i, nISBR_Fatigue(i)).Fsmin = fc.fsmin

        End If

    End Sub

    ''' <summary>
    ''' Mirror of getBottomRatingPoint_I for top steel. It appends to ISLR_T and ISTR_Fatigue using
    ''' dneg depths, negative-moment fields and getTopAs_I at record cbari. For fatigue it takes the
    ''' opposite steel from getBottomAs_I.
    ''' </summary>
    Sub getTopRatingPoint_I(i As Integer, AtX As Single, cbari As Integer)

        Dim cseg As Integer
        Dim c As Integer
        Dim cc As Integer
        Dim phi, reff As Single
        reff = 12

        'Give me span number and x. I will create rating point
        For cseg = 0 To 13
            ' Same station search as the bottom routine; outside stations 0 to 14, c and phi stay
            ' 0.
            If AtX >= SD(i, cseg).x And AtX <= SD(i, cseg + 1).x Then
                c = cseg
                phi = (AtX - SD(i, cseg).x) / (SD(i, cseg + 1).x - SD(i, cseg).x)
                Exit For
            End If
        Next


        Dim AsEff, d, As_temp As Single
        Dim Barmax As Integer
        Dim mc As MomentCalc
        Dim fc As FatigueCalc
        Dim ra As RatingCalc

        'Bar size used to calculated effective As
        ra = getTopAs_I(i, AtX, cbari)
        AsEff = ra.Ast
        Barmax = ra.Barmax


        'get effective d
        d = DE_I(Barmax - 4, i, c).dneg + phi * (DE_I(Barmax - 4, i, c + 1).dneg - DE_I(Barmax - 4, i, c).dneg)

        ' Top moments here are the negative-moment fields, so Md, Ml and Mspl are expected to be
        ' negative.
        For cc = 1 To Br.SVnum + 2
            nISLR_T(cc, i) = nISLR_T(cc, i) + 1

            ISLR_T(cc, i, nISLR_T(cc, i)).X = AtX
            ISLR_T(cc, i, nISLR_T(cc, i)).AsEff = AsEff
            ISLR_T(cc, i, nISLR_T(cc, i)).Md = LR_I(cc, i, c).Mdneg + phi * (LR_I(cc, i, c + 1).Mdneg - LR_I(cc, i, c).Mdneg)
            ISLR_T(cc, i, nISLR_T(cc, i)).Ml = LR_I(cc, i, c).MLneg + phi * (LR_I(cc, i, c + 1).MLneg - LR_I(cc, i, c).MLneg)
            ISLR_T(cc, i, nISLR_T(cc, i)).Mspl = LR_I(cc, i, c).MSplNeg + phi * (LR_I(cc, i, c + 1).MSplNeg - LR_I(cc, i, c).MSplNeg)


            mc = FindMn(AsEff, reff, d)
            ISLR_T(cc, i, nISLR_T(cc, i)).Mn = Br.LR_PhiCPhis * mc.PhiMn
            ISLR_T(cc, i, nISLR_T(cc, i)).Phi = mc.Phi

            'Calc RF 
            If ISLR_T(cc, i, nISLR_T(cc, i)).Ml >= -1 Then
                ISLR_T(cc, i, nISLR_T(cc, i)).RF = 99
            Else
                ISLR_T(cc, i, nISLR_T(cc, i)).RF = (ISLR_T(cc, i, nISLR_T(cc, i)).Mn + ISLR_T(cc, i, nISLR_T(cc, i)).Md + ISLR_T(cc, i, nISLR_T(cc, i)).Mspl) / -ISLR_T(cc, i, nISLR_T(cc, i)).Ml
            End If

        Next


        'Check Fatigue
        If Br.LR_Fatigue Then

            nISTR_Fatigue(i) = nISTR_Fatigue(i) + 1

            ISTR_Fatigue(i, nISTR_Fatigue(i)).X = AtX
            ISTR_Fatigue(i, nISTR_Fatigue(i)).AsEff = AsEff
            ISTR_Fatigue(i, nISTR_Fatigue(i)).Mfpos = LR_I_Fatigue(i, c).Mfpos + phi * (LR_I_Fatigue(i, c + 1).Mfpos - LR_I_Fatigue(i, c).Mfpos)
            ISTR_Fatigue(i, nISTR_Fatigue(i)).Mfneg = LR_I_Fatigue(i, c).Mfneg + phi * (LR_I_Fatigue(i, c + 1).Mfneg - LR_I_Fatigue(i, c).Mfneg)

            'Check opposite As for fatigue
            As_temp = DE_I(Barmax - 4, i, c).dpos + phi * (DE_I(Barmax - 4, i, c + 1).dpos - DE_I(Barmax - 4, i, c).dpos)

            'Get opposite As and h
            Dim hh As Single

            ra = getBottomAs_I(i, AtX)
            hh = SD(i, c).h + phi * (SD(i, c + 1).h - SD(i, c).h)
            ' Fatigue moments are negated and swapped, so -Mfneg goes first and -Mfpos second;
            ' cbari is passed where the bottom routine passes i.
            fc = get_fatigue(i, AtX, d, As_temp, ra.Ast, reff, hh, AsEff, cbari, -ISTR_Fatigue(i, nISTR_Fatigue(i)).Mfneg, -ISTR_Fatigue(i, nISTR_Fatigue(i)).Mfpos)

            ISTR_Fatigue(i, nISTR_Fatigue(i)).Fsmax = fc.fsmax
            ISTR_Fatigue(i, nISTR_Fatigue(i)).Fsmin = fc.fsmin
        End If

    End Sub

    ''' <summary>
    ''' For each span, clears the bottom counters, appends points at every chosen location, then
    ''' sorts each list by X. Points at the same X are not merged, so a location picked twice
    ''' appears twice.
    ''' </summary>
    Sub BottomRatingCheck_I()

        Dim s, cseg, c As Integer

        For s = 1 To Br.nspans
            For c = 1 To Br.SVnum + 2
                nISLR_B(c, s) = 0
            Next
            nISBR_Fatigue(s) = 0


            'Deal with end support and other support
            Dim cbari As Integer
            ' cbari names the top-bar record used for fatigue. Span 1 is tested first, so even a
            ' single span uses 2; the last span uses s, and an interior span uses s on its left
            ' side and s + 1 on its right.
            If Br.ISBBspliceL1(s).Bar > 0 Then
                If s = 1 Then
                    cbari = 2
                ElseIf s = Br.nspans Then
                    cbari = s
                Else
                    cbari = s
                End If

                ' A left splice adds a point at the end of the first splice. Then either both ends
                ' of the second splice and the main-bar start are added, or only the main-bar
                ' start.
                getBottomRatingPoint_I(s, Br.ISBBspliceL1(s).X2, cbari)

                If Br.ISBBspliceL2(s).Bar > 0 Then
                    getBottomRatingPoint_I(s, Br.ISBBspliceL2(s).X1, cbari)
                    getBottomRatingPoint_I(s, Br.ISBBspliceL2(s).X2, cbari)
                    getBottomRatingPoint_I(s, Br.ISBBMain(s).X1, cbari)
                Else
                    getBottomRatingPoint_I(s, Br.ISBBMain(s).X1, cbari)
                End If
            End If

            ' Right-side counterpart: start of the first right splice, then the second splice ends
            ' if present, then the main-bar end.
            If Br.ISBBspliceR1(s).Bar > 0 Then
                If s = 1 Then
                    cbari = 2
                ElseIf s = Br.nspans Then
                    cbari = s
                Else
                    cbari = s + 1
                End If

                getBottomRatingPoint_I(s, Br.ISBBspliceR1(s).X1, cbari)

                If Br.ISBBspliceR2(s).Bar > 0 Then
                    getBottomRatingPoint_I(s, Br.ISBBspliceR2(s).X1, cbari)
                    getBottomRatingPoint_I(s, Br.ISBBspliceR2(s).X2, cbari)
                    getBottomRatingPoint_I(s, Br.ISBBMain(s).X2, cbari)
                Else
                    getBottomRatingPoint_I(s, Br.ISBBMain(s).X2, cbari)
                End If
            End If

            'Check Bottom Cut location
            If Br.ISBBcut(s).X1 > 0 Then
                If s = 1 Then
                    cbari = 2
                ElseIf s = Br.nspans Then
                    cbari = s
                Else
                    cbari = s
                End If
                ' The cut point is moved inward by its extension, X1 + ext1 here and X2 - ext2
                ' below; X1 = 10 with ext1 = 2 rates at 12.
                getBottomRatingPoint_I(s, Br.ISBBcut(s).X1 + Br.ISBBcut(s).ext1, cbari)
            End If
            ' A right cut point is added only when the cut stops short of the span length Br.l(s).
            If Br.ISBBcut(s).X2 < Br.l(s) Then
                If s = 1 Then
                    cbari = 2
                ElseIf s = Br.nspans Then
                    cbari = s
                Else
                    cbari = s + 1
                End If
                getBottomRatingPoint_I(s, Br.ISBBcut(s).X2 - Br.ISBBcut(s).ext2, cbari)
            End If

            ' Stations 0 to 7 use the left-side record and 8 to 14 the right-side one, so all 15
            ' stations are rated.
            For cseg = 0 To 7
                If s = 1 Then
                    cbari = 2
                ElseIf s = Br.nspans Then
                    cbari = s
                Else
                    cbari = s
                End If
                getBottomRatingPoint_I(s, SD(s, cseg).x, cbari)
            Next

            For cseg = 8 To 14
                If s = 1 Then
                    cbari = 2
                ElseIf s = Br.nspans Then
                    cbari = s
                Else
                    cbari = s + 1
                End If
                getBottomRatingPoint_I(s, SD(s, cseg).x, cbari)
            Next


            'Sort
            For c = 1 To Br.SVnum + 2
                ' Sorting is needed because points are appended in the order the locations are
                ' picked, not by X.
                Sort_LR_B_I(c, s)
            Next
            Sort_B_Fatigue_I(s)
        Next

    End Sub
    ''' <summary>
    ''' Same scheme for top steel. A single span returns at once, before any counter is reset,
    ''' leaving nISLR_T and nISTR_Fatigue untouched.
    ''' </summary>
    Sub TopRatingCheck_I()

        Dim s, cseg, c As Integer

        If Br.nspans = 1 Then Exit Sub

        For s = 1 To Br.nspans
            For c = 1 To Br.SVnum + 2
                nISLR_T(c, s) = 0
            Next
            nISTR_Fatigue(s) = 0

            Dim cbari As Integer

            'Check Top Al Splice and bar section location
            If s <> 1 Then
                ' For spans after the first, right splice records of span s add points at the
                ' splice start and main-bar end. When a second splice exists, both its ends are
                ' added too, all with record s.
                If Br.ISTBspliceR1(s).Bar > 0 Then
                    cbari = s
                    If Br.ISTBspliceR2(s).Bar > 0 Then
                        getTopRatingPoint_I(s, Br.ISTBspliceR1(s).X1, cbari)
                        getTopRatingPoint_I(s, Br.ISTBMain(s).X2, cbari)
                        getTopRatingPoint_I(s, Br.ISTBspliceR2(s).X1, cbari)
                        getTopRatingPoint_I(s, Br.ISTBspliceR2(s).X2, cbari)
                    Else
                        getTopRatingPoint_I(s, Br.ISTBspliceR1(s).X1, cbari)
                        getTopRatingPoint_I(s, Br.ISTBMain(s).X2, cbari)
                    End If
                End If
            End If
            If s <> Br.nspans Then
                ' Left splice records are read at index s + 1 and placed in span s; the calls pass
                ' s + 1 directly as the record.
                If Br.ISTBspliceL1(s + 1).Bar > 0 Then
                    cbari = s
                    If Br.ISTBspliceL2(s + 1).Bar > 0 Then
                        getTopRatingPoint_I(s, Br.ISTBspliceL1(s + 1).X2, s + 1)
                        getTopRatingPoint_I(s, Br.ISTBMain(s + 1).X1, s + 1)
                        getTopRatingPoint_I(s, Br.ISTBspliceL2(s + 1).X1, s + 1)
                        getTopRatingPoint_I(s, Br.ISTBspliceL2(s + 1).X2, s + 1)
                    Else
                        getTopRatingPoint_I(s, Br.ISTBspliceL1(s + 1).X2, s + 1)
                        getTopRatingPoint_I(s, Br.ISTBMain(s + 1).X1, s + 1)
                    End If

                End If
            End If


            ' Span 1 rates all 15 stations with record s + 1 and the last span with record s.
            ' Interior spans split at station 7/8 like the bottom check.
            If s = 1 Then
                For cseg = 0 To 14
                    getTopRatingPoint_I(s, SD(s, cseg).x, s + 1)

                Next
                'Check cut off
                If Br.ISTBcut(s + 1).X1 > 0 Then
                    ' The cut point is shifted inward by ext1, as in the bottom check.
                    getTopRatingPoint_I(s, Br.ISTBcut(s + 1).X1 + Br.ISTBcut(s + 1).ext1, s + 1)
                End If
            ElseIf s = Br.nspans Then
                For cseg = 0 To 14
                    getTopRatingPoint_I(s, SD(s, cseg).x, s)
                Next
                If Br.ISTBcut(s).X2 < Br.l(s) Then
                    getTopRatingPoint_I(s, Br.ISTBcut(s).X2 - Br.ISTBcut(s).ext2, s)
                End If
            Else
                For cseg = 0 To 7
                    getTopRatingPoint_I(s, SD(s, cseg).x, s)
                Next
                For cseg = 8 To 14
                    getTopRatingPoint_I(s, SD(s, cseg).x, s + 1)
                Next


                'Check cut off
                If Br.ISTBcut(s + 1).X1 > Br.l(s) / 2 Then
                    ' In an interior span a cut point is added only when the cut lies on the
                    ' matching half: record s + 1 beyond l(s)/2, record s before it. With l(s) =
                    ' 40, X1 must exceed 20.
                    getTopRatingPoint_I(s, Br.ISTBcut(s + 1).X1 + Br.ISTBcut(s + 1).ext1, s + 1)
                End If
                If Br.ISTBcut(s).X2 < Br.l(s) / 2 Then
                    getTopRatingPoint_I(s, Br.ISTBcut(s).X2 - Br.ISTBcut(s).ext2, s)
                End If
            End If

            'Sort
            For c = 1 To Br.SVnum + 2
                ' Each top list and the top fatigue list are sorted by X after all points for the
                ' span are in.
                Sort_LR_T_I(c, s)
            Next

            'Sort Top Fatigue
            Sort_T_Fatigue_I(s)
        Next

    End Sub


    ''' <summary>
    ''' Returns the effective bottom steel area at AtX of span i and the largest bar size involved.
    ''' The schedule ESBBS(i, 1..nESBBS(i)) is scanned in order as ascending X. An exact hit uses
    ''' that entry alone, while a point between entries blends them; Reff values are percents
    ''' divided by 100.
    ''' </summary>
    Function getBottomAs_E(i As Integer, AtX As Single) As RatingCalc
        Dim j, Bar0, Bar1, cBarCut, Barmax As Integer
        Dim f, Reff0, Reff1, As_cover As Single
        As_cover = GetAsBBCut_E(i, AtX)
        ' A positive area from GetAsBBCut_E means cut bars act here. The area is reduced by their
        ' efficiency and their size joins the Barmax comparison.
        If As_cover > 0 Then
            cBarCut = Br.ESBBcut(i).Bar
            As_cover = As_cover * (Br.ESBBcut(i).Reff / 100)
        Else
            cBarCut = 0
        End If

        ' If no entry or interval matches, as outside the schedule or with fewer than two entries,
        ' Bar0 and Bar1 stay 0 and AsBar(0) is used.
        For j = 1 To nESBBS(i) - 1
            If AtX = ESBBS(i, j).X Then
                Bar0 = ESBBS(i, j).Bar
                Reff0 = ESBBS(i, j).Reff / 100
                Bar1 = 0
                f = 0
                Exit For
            ElseIf AtX = ESBBS(i, j + 1).X Then
                Bar0 = ESBBS(i, j + 1).Bar
                Reff0 = ESBBS(i, j + 1).Reff / 100
                Bar1 = 0
                f = 0
                Exit For
            ElseIf AtX > ESBBS(i, j).X And AtX < ESBBS(i, j + 1).X Then
                Bar0 = ESBBS(i, j).Bar
                Reff0 = ESBBS(i, j).Reff / 100
                Bar1 = ESBBS(i, j + 1).Bar
                Reff1 = ESBBS(i, j + 1).Reff / 100
                ' Entries at X 10 and 20 with AtX 14 give f = 0.4, weighting the first entry 0.6
                ' and the second 0.4.
                f = (AtX - ESBBS(i, j).X) / (ESBBS(i, j + 1).X - ESBBS(i, j).X)
                Exit For
            End If
        Next

        ' Barmax is the largest of the two schedule bars and the cut bar, and callers use it to
        ' pick the depth table row.
        Barmax = Bar0
        If Bar1 > Barmax Then Barmax = Bar1
        If cBarCut > Barmax Then Barmax = cBarCut

        Dim As1 As Single
        ' A zero Bar1, from an exact hit or a zero-size next entry, selects the unblended form.
        ' The sum is multiplied by 6 and divided by Br.ESBspa.
        If Bar1 = 0 Then
            As1 = (Reff0 * AsBar(Bar0) + As_cover) * 6 / Br.ESBspa
        Else
            As1 = ((1 - f) * Reff0 * AsBar(Bar0) + f * Reff1 * AsBar(Bar1) + As_cover) * 6 / Br.ESBspa
        End If

        Dim ra As RatingCalc

        ra.Ast = As1
        ra.Barmax = Barmax

        Return ra
    End Function
    ''' <summary>
    ''' Same as getBottomAs_E for top bars ESTBS with spacing Br.ESTSpa, except the cut-bar size and
    ''' efficiency come from ESTBcut(cbari) rather than span i's record.
    ''' </summary>
    Function getTopAs_E(i As Integer, AtX As Single, cbari As Integer) As RatingCalc
        Dim j, Bar0, Bar1, cBarCut, Barmax As Integer
        Dim f, Reff0, Reff1, As_cover As Single

        As_cover = GetAsTBCut_E(i, AtX)
        If As_cover > 0 Then
            cBarCut = Br.ESTBcut(cbari).Bar
            As_cover = As_cover * (Br.ESTBcut(cbari).Reff / 100)
        Else
            cBarCut = 0
        End If

        For j = 1 To nESTBS(i) - 1
            If AtX = ESTBS(i, j).X Then
                Bar0 = ESTBS(i, j).Bar
                Reff0 = ESTBS(i, j).Reff / 100
                Bar1 = 0
                f = 0
                Exit For
            ElseIf AtX = ESTBS(i, j + 1).X Then
                Bar0 = ESTBS(i, j + 1).Bar
                Reff0 = ESTBS(i, j + 1).Reff / 100
                Bar1 = 0
                f = 0
                Exit For
            ElseIf AtX > ESTBS(i, j).X And AtX < ESTBS(i, j + 1).X Then
                Bar0 = ESTBS(i, j).Bar
                Reff0 = ESTBS(i, j).Reff / 100
                Bar1 = ESTBS(i, j + 1).Bar
                Reff1 = ESTBS(i, j + 1).Reff / 100
                f = (AtX - ESTBS(i, j).X) / (ESTBS(i, j + 1).X - ESTBS(i, j).X)
                Exit For
            End If
        Next


        Barmax = Bar0
        If Bar1 > Barmax Then Barmax = Bar1
        If cBarCut > Barmax Then Barmax = cBarCut

        Dim As1 As Single
        If Bar1 = 0 Then
            As1 = (Reff0 * AsBar(Bar0) + As_cover) * 6 / Br.ESTSpa
        Else
            As1 = ((1 - f) * Reff0 * AsBar(Bar0) + f * Reff1 * AsBar(Bar1) + As_cover) * 6 / Br.ESTSpa
        End If

        Dim ra As RatingCalc


        ra.Ast = As1
        ra.Barmax = Barmax

        Return ra
    End Function


    ''' <summary>
    ''' Selection sort of ESLR_B(k, i, 1..n) by ascending X. Each pass finds the first strictly
    ''' smaller X from c onward and swaps it into c. jmin stays -1 when nothing smaller exists;
    ''' indices start at 1, so jmin &gt; 0 means found.
    ''' </summary>
    Sub Sort_LR_B_E(k As Integer, i As Integer)
        Dim c, j, jmin As Integer
        Dim temp As Single
        Dim temp_rating As RatingCheckPoint

        For c = 1 To nESLR_B(k, i)
            temp = ESLR_B(k, i, c).X
            jmin = -1
            For j = c To nESLR_B(k, i)
                If ESLR_B(k, i, j).X < temp Then
                    temp = ESLR_B(k, i, j).X
                    jmin = j
                End If
            Next
            If jmin > 0 Then
                temp_rating = ESLR_B(k, i, c)
                ESLR_B(k, i, c) = ESLR_B(k, i, jmin)
                ESLR_B(k, i, jmin) = temp_rating
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same selection sort on ESLR_T(k, i, ...).
    ''' </summary>
    Sub Sort_LR_T_E(k As Integer, i As Integer)
        Dim c, j, jmin As Integer
        Dim temp As Single
        Dim temp_rating As RatingCheckPoint

        For c = 1 To nESLR_T(k, i)
            temp = ESLR_T(k, i, c).X
            jmin = -1
            For j = c To nESLR_T(k, i)
                If ESLR_T(k, i, j).X < temp Then
                    temp = ESLR_T(k, i, j).X
                    jmin = j
                End If
            Next
            If jmin > 0 Then
                temp_rating = ESLR_T(k, i, c)
                ESLR_T(k, i, c) = ESLR_T(k, i, jmin)
                ESLR_T(k, i, jmin) = temp_rating
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same selection sort on ESBR_Fatigue(i, ...), swapping records through a RatingCheckPoint
    ''' temporary.
    ''' </summary>
    Sub Sort_B_Fatigue_E(i As Integer)
        Dim c, j, jmin As Integer
        Dim temp As Single
        Dim temp_rating As RatingCheckPoint

        For c = 1 To nESBR_Fatigue(i)
            temp = ESBR_Fatigue(i, c).X
            jmin = -1
            For j = c To nESBR_Fatigue(i)
                If ESBR_Fatigue(i, j).X < temp Then
                    temp = ESBR_Fatigue(i, j).X
                    jmin = j
                End If
            Next
            If jmin > 0 Then
                temp_rating = ESBR_Fatigue(i, c)
                ESBR_Fatigue(i, c) = ESBR_Fatigue(i, jmin)
                ESBR_Fatigue(i, jmin) = temp_rating
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same selection sort on ESTR_Fatigue(i, ...).
    ''' </summary>
    Sub Sort_T_Fatigue_E(i As Integer)
        Dim c, j, jmin As Integer
        Dim temp As Single
        Dim temp_rating As RatingCheckPoint

        For c = 1 To nESTR_Fatigue(i)
            temp = ESTR_Fatigue(i, c).X
            jmin = -1
            For j = c To nESTR_Fatigue(i)
                If ESTR_Fatigue(i, j).X < temp Then
                    temp = ESTR_Fatigue(i, j).X
                    jmin = j
                End If
            Next
            If jmin > 0 Then
                temp_rating = ESTR_Fatigue(i, c)
                ESTR_Fatigue(i, c) = ESTR_Fatigue(i, jmin)
                ESTR_Fatigue(i, jmin) = temp_rating
            End If
        Next

    End Sub
    ''' <summary>
    ''' Counterpart of getBottomRatingPoint_I using getBottomAs_E, DE_E, LR_E and LR_E_Fatigue,
    ''' writing to ESLR_B and ESBR_Fatigue. The caller must reset nESLR_B and nESBR_Fatigue for the
    ''' span.
    ''' </summary>
    Sub getBottomRatingPoint_E(i As Integer, AtX As Single, cbari As Integer)

        Dim cseg, c, cc As Integer
        Dim phi, reff As Single
        reff = 12

        'Give me span number and x. I will create rating point
        For cseg = 0 To 13
            If AtX >= SD(i, cseg).x And AtX <= SD(i, cseg + 1).x Then
                c = cseg
                phi = (AtX - SD(i, cseg).x) / (SD(i, cseg + 1).x - SD(i, cseg).x)
                Exit For
            End If
        Next

        Dim AsEff, d, As_temp As Single
        Dim Barmax As Integer
        Dim mc As MomentCalc
        Dim fc As FatigueCalc
        Dim ra As RatingCalc

        'Bar size used to calculated effective As
        ra = getBottomAs_E(i, AtX)
        AsEff = ra.Ast
        Barmax = ra.Barmax


        'get effective d
        d = DE_E(Barmax - 4, i, c).dpos + phi * (DE_E(Barmax - 4, i, c + 1).dpos - DE_E(Barmax - 4, i, c).dpos)

        For cc = 1 To Br.SVnum + 2
            nESLR_B(cc, i) = nESLR_B(cc, i) + 1

            ESLR_B(cc, i, nESLR_B(cc, i)).X = AtX
            ESLR_B(cc, i, nESLR_B(cc, i)).AsEff = AsEff
            ESLR_B(cc, i, nESLR_B(cc, i)).Md = LR_E(cc, i, c).Mdpos + phi * (LR_E(cc, i, c + 1).Mdpos - LR_E(cc, i, c).Mdpos)
            ESLR_B(cc, i, nESLR_B(cc, i)).Ml = LR_E(cc, i, c).MLpos + phi * (LR_E(cc, i, c + 1).MLpos - LR_E(cc, i, c).MLpos)
            ESLR_B(cc, i, nESLR_B(cc, i)).Mspl = LR_E(cc, i, c).MSplPos + phi * (LR_E(cc, i, c + 1).MSplPos - LR_E(cc, i, c).MSplPos)


            mc = FindMn(AsEff, reff, d)
            ESLR_B(cc, i, nESLR_B(cc, i)).Mn = Br.LR_PhiCPhis * mc.PhiMn
            ESLR_B(cc, i, nESLR_B(cc, i)).Phi = mc.Phi

            'Calc RF 
            If ESLR_B(cc, i, nESLR_B(cc, i)).Ml <= 1 Then
                ESLR_B(cc, i, nESLR_B(cc, i)).RF = 99
            Else
                ESLR_B(cc, i, nESLR_B(cc, i)).RF = (ESLR_B(cc, i, nESLR_B(cc, i)).Mn - ESLR_B(cc, i, nESLR_B(cc, i)).Md - ESLR_B(cc, i, nESLR_B(cc, i)).Mspl) / (ESLR_B(cc, i, nESLR_B(cc, i)).Ml)
            End If

        Next


        'Check Fatigue
        If Br.LR_Fatigue Then

            nESBR_Fatigue(i) = nESBR_Fatigue(i) + 1

            ESBR_Fatigue(i, nESBR_Fatigue(i)).X = AtX
            ESBR_Fatigue(i, nESBR_Fatigue(i)).AsEff = AsEff
            ESBR_Fatigue(i, nESBR_Fatigue(i)).Mfpos = LR_E_Fatigue(i, c).Mfpos + phi * (LR_E_Fatigue(i, c + 1).Mfpos - LR_E_Fatigue(i, c).Mfpos)
            ESBR_Fatigue(i, nESBR_Fatigue(i)).Mfneg = LR_E_Fatigue(i, c).Mfneg + phi * (LR_E_Fatigue(i, c + 1).Mfneg - LR_E_Fatigue(i, c).Mfneg)

            'Check opposite As for fatigue
            As_temp = DE_E(Barmax - 4, i, c).dneg + phi * (DE_E(Barmax - 4, i, c + 1).dneg - DE_E(Barmax - 4, i, c).dneg)

            'Get opposite As
            Dim hh As Single

            ' Opposite steel for fatigue comes from getTopAs_E using record cbari, while i is
            ' passed to get_fatigue in the cbari position.
            ra = getTopAs_E(i, AtX, cbari)
            hh = SD(i, c).h + phi * (SD(i, c + 1).h - SD(i, c).h)
            fc = get_fatigue(i, AtX, d, As_temp, ra.Ast, reff, hh, AsEff, i, ESBR_Fatigue(i, nESBR_Fatigue(i)).Mfpos, ESBR_Fatigue(i, nESBR_Fatigue(i)).Mfneg)

            ESBR_Fatigue(i, nESBR_Fatigue(i)).Fsmax = fc.fsmax
            ESBR_Fatigue(i, nESBR_Fatigue(i)).Fsmin = fc.fsmin

        End If

    End Sub

End Module

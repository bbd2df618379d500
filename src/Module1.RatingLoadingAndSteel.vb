' Computes factored rating moments for interior and edge strips, then sizes slab reinforcement per
' span and segment. FindRatingLoading fills LR_I, LR_E and their fatigue arrays from the dead,
' distribution, truck and special-vehicle moment tables, along with settings in Br. CalculateSteel
' sizes the reinforcement for each of eight bar sizes from the DE_I_LS moments, using
' FindAreaSteel, As1_2Mcr, the strain limit helpers and the per-span AsTS minimum, and stores the
' results in DE_I. get_AsDist reads DE_I and AsTS, so it must run after CalculateSteel has filled
' them.
Partial Module Module1


    ''' <summary>
    ''' Fills every span n and segment j from 0 to 14 across rows 1 to SVnum+2. Row 1 carries the
    ''' truck at factor 1.75, row 2 at 1.35, and each later row one special vehicle. The interior
    ''' pass runs first because the edge pass starts from the Rratio the interior pass left behind.
    ''' </summary>
    Public Sub FindRatingLoading()
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim Rratio As Single
        Dim rdf As Single
        Dim LF As Single

        'dead loading factor
        Rratio = (1 - Br.RailBar / 100) * (2 * Br.rail / 1000) / Br.Bwidth
        If Br.LR_FWS = True Then
            ' Surfacing contributes only when LR_FWS is set; otherwise rdf stays zero and drops
            ' out of every dead and fatigue term below.
            rdf = Br.fws / 1000
        Else
            rdf = 0
        End If
        For n = 1 To Br.nspans
            For j = 0 To 14 'for each segment
                For i = 1 To Br.SVnum + 2 'each row

                    ' The dead moment is identical in every row and for both signs: self weight
                    ' plus the rail and surfacing shares times the full influence value mfull, all
                    ' at factor 1.25 and scaled by 1000.
                    LR_I(i, n, j).Mdpos = 1000 * (1.25 * (DeadM(n, j) + Rratio * Dist(n, j).mfull) + 1.25 * rdf * Dist(n, j).mfull)
                    LR_I(i, n, j).Mdneg = 1000 * (1.25 * (DeadM(n, j) + Rratio * Dist(n, j).mfull) + 1.25 * rdf * Dist(n, j).mfull)

                Next i
                'fatigue
                If Br.LR_Fatigue = 0 Then
                    ' LR_Fatigue 0 clears fatigue, 1 adds the fatigue truck at 1.75 and 2 at 0.8,
                    ' each over fatiguewidth and on top of unfactored dead. Only these three
                    ' values assign the fatigue entries, yet the special-line additions and the
                    ' final scaling below always act on them.
                    LR_I_Fatigue(n, j).Mfpos = 0
                    LR_I_Fatigue(n, j).Mfneg = 0
                ElseIf Br.LR_Fatigue = 1 Then
                    LR_I_Fatigue(n, j).Mfpos = 1000 * (DeadM(n, j) + Rratio * Dist(n, j).mfull + rdf * Dist(n, j).mfull + 1.75 * FTK(n, j).mpos / fatiguewidth)
                    LR_I_Fatigue(n, j).Mfneg = 1000 * (DeadM(n, j) + Rratio * Dist(n, j).mfull + rdf * Dist(n, j).mfull + 1.75 * FTK(n, j).mneg / fatiguewidth)
                ElseIf Br.LR_Fatigue = 2 Then
                    LR_I_Fatigue(n, j).Mfpos = 1000 * (DeadM(n, j) + Rratio * Dist(n, j).mfull + rdf * Dist(n, j).mfull + 0.8 * FTK(n, j).mpos / fatiguewidth)
                    LR_I_Fatigue(n, j).Mfneg = 1000 * (DeadM(n, j) + Rratio * Dist(n, j).mfull + rdf * Dist(n, j).mfull + 0.8 * FTK(n, j).mneg / fatiguewidth)
                End If
                'special line
                If Br.LR_ISLine = True Then
                    ' With full load, mfull drives both signs; otherwise mpos and mneg are used.
                    ' The special-line moment is factored by the value get_LoadFactor returns and
                    ' has no 1000 multiplier. The fatigue entry receives the same load unfactored.
                    LF = get_LoadFactor(Br.ISLF)
                    If Br.ISFullLoad = True Then
                        For i = 1 To Br.SVnum + 2
                            LR_I(i, n, j).MSplPos = LF * Br.ISLineLoad * Dist(n, j).mfull
                            LR_I(i, n, j).MSplNeg = LF * Br.ISLineLoad * Dist(n, j).mfull
                        Next i
                        LR_I_Fatigue(n, j).Mfpos = LR_I_Fatigue(n, j).Mfpos + Br.ISLineLoad * Dist(n, j).mfull
                        LR_I_Fatigue(n, j).Mfneg = LR_I_Fatigue(n, j).Mfneg + Br.ISLineLoad * Dist(n, j).mfull
                    Else
                        For i = 1 To Br.SVnum + 2
                            LR_I(i, n, j).MSplPos = LF * Br.ISLineLoad * Dist(n, j).mpos
                            LR_I(i, n, j).MSplNeg = LF * Br.ISLineLoad * Dist(n, j).mneg
                        Next i
                        LR_I_Fatigue(n, j).Mfpos = LR_I_Fatigue(n, j).Mfpos + Br.ISLineLoad * Dist(n, j).mpos
                        LR_I_Fatigue(n, j).Mfneg = LR_I_Fatigue(n, j).Mfneg + Br.ISLineLoad * Dist(n, j).mneg
                    End If
                Else
                    ' These rows are zeroed so the in-place scaling below never multiplies values
                    ' left from an earlier call; fatigue entries are untouched here.
                    For i = 1 To Br.SVnum + 2
                        LR_I(i, n, j).MSplPos = 0
                        LR_I(i, n, j).MSplNeg = 0
                    Next i
                End If
                '
                'TL
                '
                LF = 1.75 'the truck load factors are always 1.75/1.35 and Interstate width
                ' Both truck rows use the same HL93 moment over IS_Width and differ only by
                ' factor, so row 2 is always 1.35/1.75 of row 1.
                LR_I(1, n, j).MLpos = 1000 * LF * HL93(n, j).mpos / IS_Width
                LR_I(1, n, j).MLneg = 1000 * LF * HL93(n, j).mneg / IS_Width
                LF = 1.35
                LR_I(2, n, j).MLpos = 1000 * LF * HL93(n, j).mpos / IS_Width
                LR_I(2, n, j).MLneg = 1000 * LF * HL93(n, j).mneg / IS_Width
                If Br.LR_SV = True Then
                    For i = 3 To Br.SVnum + 2
                        ' Row i uses vehicle i-2, so row 3 is vehicle 1, and each vehicle's factor
                        ' comes from its own strength setting.
                        LF = get_LoadFactor(SV(i - 2).strength)
                        LR_I(i, n, j).MLpos = 1000 * LF * SVLoading(i - 2, n, j).mpos / IS_Width
                        LR_I(i, n, j).MLneg = 1000 * LF * SVLoading(i - 2, n, j).mneg / IS_Width
                    Next i
                Else
                    For i = 3 To Br.SVnum + 2
                        ' With special vehicles off, their rows are zeroed rather than left stale,
                        ' because the scaling loop multiplies every row.
                        LR_I(i, n, j).MLpos = 0
                        LR_I(i, n, j).MLneg = 0
                    Next i
                End If
                'final multiply by extra factor 
                'and 12 (ft->in)
                For i = 1 To Br.SVnum + 2
                    ' The scaling by 12*LRrFactor multiplies in place, so it must follow every
                    ' assignment and addition for this segment. With LRrFactor=1, a dead value of
                    ' 500 becomes 6000.
                    LR_I(i, n, j).Mdpos = LR_I(i, n, j).Mdpos * (12.0 * LRrFactor)
                    LR_I(i, n, j).Mdneg = LR_I(i, n, j).Mdneg * (12.0 * LRrFactor)
                    LR_I(i, n, j).MLpos = LR_I(i, n, j).MLpos * (12.0 * LRrFactor)
                    LR_I(i, n, j).MLneg = LR_I(i, n, j).MLneg * (12.0 * LRrFactor)
                    LR_I(i, n, j).MSplPos = LR_I(i, n, j).MSplPos * (12.0 * LRrFactor)
                    LR_I(i, n, j).MSplNeg = LR_I(i, n, j).MSplNeg * (12.0 * LRrFactor)
                Next i
                'fatigue
                LR_I_Fatigue(n, j).Mfpos = LR_I_Fatigue(n, j).Mfpos * (12.0 * LRrFactor)
                ' Fatigue entries get the same 12*LRrFactor scaling, after any special-line
                ' additions.
                LR_I_Fatigue(n, j).Mfneg = LR_I_Fatigue(n, j).Mfneg * (12.0 * LRrFactor)

            Next j
        Next n
        '
        'edge
        Rratio = Rratio + (Br.RailBar / 100) * (Br.rail / 1000) / ES_Width
        ' The edge Rratio adds the rail-bar share of one rail over ES_Width to the interior value.
        ' Surfacing is scaled by edgetrib/ES_Width; for example, fws=1500, edgetrib=2 and
        ' ES_Width=6 give rdf = 1.5*2/6 = 0.5.
        If Br.LR_FWS = True Then
            rdf = Br.fws / 1000 * edgetrib / ES_Width
        Else
            rdf = 0
        End If
        For n = 1 To Br.nspans
            For j = 0 To 14 'for each segment
                For i = 1 To Br.SVnum + 2 'each row

                    ' Same dead formula as the interior strip, but with the edge Rratio and rdf
                    ' computed above.
                    LR_E(i, n, j).Mdpos = 1000 * (1.25 * (DeadM(n, j) + Rratio * Dist(n, j).mfull) + 1.25 * rdf * Dist(n, j).mfull)
                    LR_E(i, n, j).Mdneg = 1000 * (1.25 * (DeadM(n, j) + Rratio * Dist(n, j).mfull) + 1.25 * rdf * Dist(n, j).mfull)

                Next i
                'fatigue
                If Br.LR_Fatigue = 0 Then
                    LR_E_Fatigue(n, j).Mfpos = 0
                    LR_E_Fatigue(n, j).Mfneg = 0
                ElseIf Br.LR_Fatigue = 1 Then
                    ' The edge fatigue terms mirror the interior ones but read EdgeFTK instead of
                    ' FTK.
                    LR_E_Fatigue(n, j).Mfpos = 1000 * (DeadM(n, j) + Rratio * Dist(n, j).mfull + rdf * Dist(n, j).mfull + 1.75 * EdgeFTK(n, j).mpos / fatiguewidth)
                    LR_E_Fatigue(n, j).Mfneg = 1000 * (DeadM(n, j) + Rratio * Dist(n, j).mfull + rdf * Dist(n, j).mfull + 1.75 * EdgeFTK(n, j).mneg / fatiguewidth)
                ElseIf Br.LR_Fatigue = 2 Then
                    LR_E_Fatigue(n, j).Mfpos = 1000 * (DeadM(n, j) + Rratio * Dist(n, j).mfull + rdf * Dist(n, j).mfull + 0.8 * EdgeFTK(n, j).mpos / fatiguewidth)
                    LR_E_Fatigue(n, j).Mfneg = 1000 * (DeadM(n, j) + Rratio * Dist(n, j).mfull + rdf * Dist(n, j).mfull + 0.8 * EdgeFTK(n, j).mneg / fatiguewidth)
                End If
                'special line
                If Br.LR_ESLine = True Then
                    ' The edge special line uses its own factor, load and full-load switch (ESLF,
                    ' ESLineLoad, ESFullLoad), otherwise following the interior logic.
                    LF = get_LoadFactor(Br.ESLF)
                    If Br.ESFullLoad = True Then
                        For i = 1 To Br.SVnum + 2
                            LR_E(i, n, j).MSplPos = LF * Br.ESLineLoad * Dist(n, j).mfull
                            LR_E(i, n, j).MSplNeg = LF * Br.ESLineLoad * Dist(n, j).mfull
                        Next i
                        LR_E_Fatigue(n, j).Mfpos = LR_E_Fatigue(n, j).Mfpos + Br.ESLineLoad * Dist(n, j).mfull
                        LR_E_Fatigue(n, j).Mfneg = LR_E_Fatigue(n, j).Mfneg + Br.ESLineLoad * Dist(n, j).mfull
                    Else
                        For i = 1 To Br.SVnum + 2
                            LR_E(i, n, j).MSplPos = LF * Br.ESLineLoad * Dist(n, j).mpos
                            LR_E(i, n, j).MSplNeg = LF * Br.ESLineLoad * Dist(n, j).mneg
                        Next i
                        LR_E_Fatigue(n, j).Mfpos = LR_E_Fatigue(n, j).Mfpos + Br.ESLineLoad * Dist(n, j).mpos
                        LR_E_Fatigue(n, j).Mfneg = LR_E_Fatigue(n, j).Mfneg + Br.ESLineLoad * Dist(n, j).mneg
                    End If
                Else
                    For i = 1 To Br.SVnum + 2
                        LR_E(i, n, j).MSplPos = 0
                        LR_E(i, n, j).MSplNeg = 0
                    Next i
                End If
                'special dead loading
                If Br.LR_ESDeadLine Then
                    For i = 1 To Br.SVnum + 2
                        ' The edge strip alone can carry an extra dead line load ESDL. It is added
                        ' at 1.25 to the dead rows and unfactored to fatigue, without a 1000
                        ' multiplier, and before the final scaling so it is scaled too.
                        LR_E(i, n, j).Mdpos = LR_E(i, n, j).Mdpos + 1.25 * Br.ESDL * Dist(n, j).mfull
                        LR_E(i, n, j).Mdneg = LR_E(i, n, j).Mdneg + 1.25 * Br.ESDL * Dist(n, j).mfull
                    Next i
                    LR_E_Fatigue(n, j).Mfpos = LR_E_Fatigue(n, j).Mfpos + Br.ESDL * Dist(n, j).mfull
                    LR_E_Fatigue(n, j).Mfneg = LR_E_Fatigue(n, j).Mfneg + Br.ESDL * Dist(n, j).mfull
                End If

                '
                'TL
                '
                LF = 1.75 'the truck load factors are always 1.75/1.35 and Interstate width
                ' Edge truck rows read EdgeSTD and divide by ES_Width rather than IS_Width.
                LR_E(1, n, j).MLpos = 1000 * LF * EdgeSTD(n, j).mpos / ES_Width
                LR_E(1, n, j).MLneg = 1000 * LF * EdgeSTD(n, j).mneg / ES_Width
                LF = 1.35
                LR_E(2, n, j).MLpos = 1000 * LF * EdgeSTD(n, j).mpos / ES_Width
                LR_E(2, n, j).MLneg = 1000 * LF * EdgeSTD(n, j).mneg / ES_Width
                If Br.LR_SV = True Then
                    For i = 3 To Br.SVnum + 2
                        LF = get_LoadFactor(SV(i - 2).strength)
                        ' Edge special-vehicle rows read EdgeSV with the same row-to-vehicle
                        ' offset of 2 as the interior rows.
                        LR_E(i, n, j).MLpos = 1000 * LF * EdgeSV(i - 2, n, j).mpos / ES_Width
                        LR_E(i, n, j).MLneg = 1000 * LF * EdgeSV(i - 2, n, j).mneg / ES_Width
                    Next i
                Else
                    For i = 3 To Br.SVnum + 2
                        LR_E(i, n, j).MLpos = 0
                        LR_E(i, n, j).MLneg = 0
                    Next i
                End If
                'final multiply by extra factor
                'and 12 (ft->in)
                For i = 1 To Br.SVnum + 2
                    ' Edge results get the same final 12*LRrFactor scaling as the interior strip.
                    LR_E(i, n, j).Mdpos = LR_E(i, n, j).Mdpos * (12.0 * LRrFactor)
                    LR_E(i, n, j).Mdneg = LR_E(i, n, j).Mdneg * (12.0 * LRrFactor)
                    LR_E(i, n, j).MLpos = LR_E(i, n, j).MLpos * (12.0 * LRrFactor)
                    LR_E(i, n, j).MLneg = LR_E(i, n, j).MLneg * (12.0 * LRrFactor)
                    LR_E(i, n, j).MSplPos = LR_E(i, n, j).MSplPos * (12.0 * LRrFactor)
                    LR_E(i, n, j).MSplNeg = LR_E(i, n, j).MSplNeg * (12.0 * LRrFactor)
                Next i
                'fatigue
                LR_E_Fatigue(n, j).Mfpos = LR_E_Fatigue(n, j).Mfpos * (12.0 * LRrFactor)
                LR_E_Fatigue(n, j).Mfneg = LR_E_Fatigue(n, j).Mfneg * (12.0 * LRrFactor)

            Next j
        Next n

    End Sub

    ''' <summary>
    ''' Covers designations 4 through 11 only; any other value leaves the Single result at its
    ''' default of 0.
    ''' </summary>
    Public Function AsBar(ByVal bar As Integer) As Single
        'returns the area of a bar for a given designation
        Select Case bar
            Case 4
                AsBar = 0.2
            Case 5
                AsBar = 0.31
            Case 6
                AsBar = 0.44
            Case 7
                AsBar = 0.6
            Case 8
                AsBar = 0.79
            Case 9
                AsBar = 1.0
            Case 10
                AsBar = 1.27
            Case 11
                AsBar = 1.56
        End Select

    End Function

    ''' <summary>
    ''' Valid for designations 4 through 11, matching the y+4 range used in CalculateSteel; other
    ''' values return 0.
    ''' </summary>
    Public Function bardia(ByVal bar As Integer) As Single
        'returns the diameter of a bar for a given designation
        Select Case bar
            Case 4
                bardia = 1 / 2
            Case 5
                bardia = 5 / 8
            Case 6
                bardia = 3 / 4
            Case 7
                bardia = 7 / 8
            Case 8
                bardia = 1
            Case 9
                bardia = 1.128
            Case 10
                bardia = 1.27
            Case 11
                bardia = 1.41
        End Select

    End Function

    ''' <summary>
    ''' Returns an untyped value. The limit is 0.005 up to Fy 75 and rises linearly to 0.008 at Fy
    ''' 100, continuing the same slope above that. For example, Fy=90 gives 0.005+0.003*15/25 =
    ''' 0.0068.
    ''' </summary>
    Public Function StrainTl()


        If Br.Fy <= 75 Then
            StrainTl = 0.005
        Else
            StrainTl = 0.005 + 0.003 * (Br.Fy - 75) / (100 - 75)
        End If
    End Function

    ''' <summary>
    ''' Up to Fy 60 this returns the yield strain Fy/29000, so 60 gives about 0.00207. Above 60 it
    ''' runs linearly from 0.002 to 0.004 at Fy 100; for example, Fy=80 gives 0.003.
    ''' </summary>
    Public Function StrainCl()

        If Br.Fy <= 60 Then
            StrainCl = Br.Fy / 29000
        Else
            StrainCl = 0.002 + 0.002 * (Br.Fy - 60) / (100 - 60)
        End If


    End Function

    ''' <summary>
    ''' Interpolates phi linearly between the two limits. For example, strain 0.004 with StrTl 0.005
    ''' and StrCl 0.002 gives 0.75+0.15*0.002/0.003 = 0.85.
    ''' </summary>
    Public Function FindPhi(strain As Single, ByVal StrTl As Single, ByVal StrCl As Single) As Single
        ' now calculate phi factor
        ' first find tension and compression limits for phi factor.  These are dependent upon the value of Fy

        If strain >= StrTl Then
            FindPhi = 0.9
        ElseIf strain <= StrCl Then
            FindPhi = 0.75
        Else
            FindPhi = 0.75 + 0.15 * (strain - StrCl) / (StrTl - StrCl)
        End If

    End Function

    ''' <summary>
    ''' Works in three stages that hand AsC forward. A closed-form estimate is accepted if it is
    ''' tension-controlled (Control 1). Otherwise the area grows by 0.01 until phi-reduced yielding
    ''' capacity exceeds M (Control 2). Failing that, it grows under compression-controlled stress
    ''' compatibility (Control 3).
    ''' </summary>
    Public Function FindAreaSteel(M As Single, ByVal b As Single, ByVal d As Single) As SteelCalc
        ' this function calculates the area of steel for given moment. M, and concrete width b and depth d


        Dim k1 As Single
        Dim AsC As Single
        Dim Fac As Single
        ' Fac is the stress-block factor: 0.85 up to Fc 4, 0.65 from Fc 8, and linear between, so
        ' Fc=6 gives 0.75.
        If Br.Fc <= 4.0# Then
            Fac = 0.85
        ElseIf Br.Fc >= 8.0# Then
            Fac = 0.65
        Else
            Fac = 0.85 - 0.05 * (Br.Fc - 4.0#)
        End If
        Dim StrTl As Single
        Dim StrCl As Single

        StrTl = StrainTl()
        StrCl = StrainCl()


        Dim StrT As Single
        Dim Phi As Single
        Dim a As Single
        Dim Mnc As Single
        Dim i As Integer
        Phi = 0.9

        ' M is divided by 1000 here and capacities below are multiplied by 1000. If 2.36*k1
        ' exceeds 1, the square root yields NaN, every later comparison is false, and the function
        ' ends in stage three with a NaN area and Control 3.
        k1 = M / Phi / (1000 * Br.Fc * b * d ^ 2)
        AsC = 0.85 * (1 - Math.Sqrt(1 - 2.36 * k1)) * Br.Fc / Br.Fy * b * d

        'first check if internal stress strain is less than lower limit
        StrT = 0.003 * (0.85 * Fac * Br.Fc * b * d / (AsC * Br.Fy) - 1)
        ' StrT uses the neutral-axis depth AsC*Fy/(0.85*Fac*Fc*b), giving the strain 0.003*(d/c -
        ' 1) at the steel.
        If StrT > StrTl Then
            FindAreaSteel.AsCalc = AsC
            FindAreaSteel.Control = 1
            Exit Function
        End If

        ' next case up, loop rebar area up until it get control by tension controlled moment
        i = 0
        Do
            AsC = AsC + (0.01)
            ' In both loops, a is the neutral-axis depth and Fac*a the stress-block depth, which
            ' is why the lever arm is d - Fac*a/2.
            a = AsC * Br.Fy / (0.85 * Br.Fc * Fac * b)
            StrT = 0.003 * (d / a - 1)

            'limit strt to less than compression control
            If StrT < StrCl Then
                ' Once steel strain falls below the compression limit, yielding can no longer be
                ' assumed, so control passes to stage three with the current AsC.
                Exit Do
            End If
            Phi = FindPhi(StrT, StrTl, StrCl)
            Mnc = Phi * Br.Fy * 1000 * AsC * (d - Fac * a / 2)
            If M < Mnc Then
                FindAreaSteel.AsCalc = AsC
                FindAreaSteel.Control = 2 'from tension controlled moment
                Exit Function
            End If
            i = i + 1
            ' After 1001 steps (about 10 added units of area) stage two gives up and stage three
            ' continues from the enlarged area.
            If i > 1000 Then
                Exit Do
            End If
        Loop


        ' last case, loop As up until get control by compression controlled section
        Phi = 0.75 'change to be consistent to LRFD, the stirrup results are consistent with this
        ' The Do...Loop While body runs at least once, so stage three always adds at least 0.01
        ' before comparing.
        i = 0
        Do

            AsC = AsC + (0.01)

            ' This is the positive root of equilibrium with an unyielded steel stress:
            ' 0.85*Fac*Fc*b*c^2 = 29000*AsC*0.003*(d - c). The constants 1133.333 and 566.667 are
            ' 29000 times 4*0.85/87 and 2*0.85/87.
            a = ((Math.Sqrt(1 + ((1133.333 * Br.Fc * d * b * Fac) / (29000 * AsC)))) - 1) / (((566.667 * Br.Fc * b * Fac) / (29000 * AsC)))
            StrT = 0.003 * (d / a - 1)

            ' The steel stress is 29000*StrT, with the extra 1000 matching the scaled M.
            Mnc = Phi * 29000000 * StrT * AsC * (d - Fac * a / 2)
            i = i + 1


            If i > 10000 Then
                ' 99.99 with Control 3 is returned after 10000 unsuccessful steps.
                FindAreaSteel.AsCalc = 99.99
                FindAreaSteel.Control = 3 'from compression control
                Exit Function
            End If
        Loop While M > Mnc

        FindAreaSteel.AsCalc = AsC
        FindAreaSteel.Control = 3 'from compression control
        Exit Function

    End Function

    Public Function Mcr(tslab As Single) As Single
        Dim fr As Single
        Dim ylambda As Single
        ' ylambda is 1.2 up to Fy 75, 1.28 up to 80 and 1.072 above that.
        If Br.Fy <= 75.0# Then
            ylambda = 1.2
        ElseIf Br.Fy > 75 And Br.Fy <= 80.0# Then
            ylambda = 1.28
        ElseIf Br.Fy > 80.0# Then
            ylambda = 1.072
        End If
        fr = 0.24 * Math.Sqrt(Br.Fc)
        ' For a 12-inch strip the section modulus is 12*t^2/6 = 2*t^2. For example, t=8 and Fc=4
        ' give fr=0.48 and Mcr = 2*64*0.48*1.2 = 73.7.
        Mcr = 2 * tslab ^ 2 * fr * ylambda
    End Function

    Public Function As1_2Mcr(tslab As Single, dpos As Single) As Single
        'this is just calculating the steel for 1.2 Mcr

        Dim b As Single
        Dim k1 As Single
        b = 12 'unit strip
        k1 = 1.2 * Mcr(tslab) / 0.9 / (Br.Fc * b * dpos ^ 2)

        ' This is the same closed form as FindAreaSteel's first estimate: 1.695/2 = 0.8475 and
        ' 6.78/2.873 = 2.36. Here k1 has no 1000 divisor and phi is fixed at 0.9.
        As1_2Mcr = (1.695 - Math.Sqrt(2.873 - 6.78 * k1)) / 2 * Br.Fc / Br.Fy * b * dpos
    End Function

    ''' <summary>
    ''' Returns -1 after all bar sizes are done, or 0 as soon as any fatigue iteration reaches 1000
    ''' steps, leaving the remaining segments and bar sizes as they were.
    ''' </summary>
    Public Function CalculateSteel() As Integer


        Dim s As Integer
        Dim i As Integer
        Dim M As Single
        Dim b As Single
        Dim as1_2MCRpos As Single
        Dim as1_2MCRneg As Single
        Dim c As Single
        Dim Es As Single
        Dim dneg As Single
        Dim dbb As Single
        Dim x As Single
        Dim j As Single
        Dim k As Single
        Dim scp As Single
        Dim scn As Single

        b = 12 'we are looking at 1 foot wide design strip

        Dim LS As Single
        LS = 0
        For s = 1 To Br.nspans
            AsTS(s) = 0
            ' LS is the total length of all spans.
            LS = LS + Br.l(s)
        Next s
        For s = 1 To Br.nspans
            If LS < Br.Bwidth Then
                ' The temperature and shrinkage area uses the smaller of total span length and
                ' bridge width, in inches. For example, tslab=8 with width 40 (480 in) and Fy=60
                ' gives 4992/58560 = 0.085, which the clamp raises to 0.11.
                AsTS(s) = 1.3 * Br.tslab(s) * LS * 12 / (2 * (Br.tslab(s) + LS * 12) * Br.Fy)
            Else
                AsTS(s) = 1.3 * Br.tslab(s) * Br.Bwidth * 12 / (2 * (Br.tslab(s) + Br.Bwidth * 12) * Br.Fy)
            End If

            If AsTS(s) < 0.11 Then
                AsTS(s) = 0.11
            ElseIf AsTS(s) > 0.6 Then
                AsTS(s) = 0.6
            End If


        Next s


        Dim SC As SteelCalc

        Es = 29000
        Dim y As Integer
        ' c is the modular ratio used by the cracked-section fatigue checks.
        c = Es / Br.Ec
        ' Each y sizes the steel for bar designation y+4, from 4 to 11, so get_AsDist can later
        ' pick the result for a segment's chosen bar.
        For y = 0 To 7
            For s = 1 To Br.nspans
                For i = 0 To 14
                    ' Positive depth takes the slab height at segment 7 for every segment, while
                    ' negative depth uses each segment's own height. For example, h=8, ucc=2.5 and
                    ' a #5 bar give dneg = 8-2.5-0.3125 = 5.1875.
                    DE_I(y, s, i).dpos = SD(s, 7).h - Br.lcc - Br.twd - bardia(y + 4) / 2 'should be 7 for dpos and 0 for dneg
                    DE_I(y, s, i).dneg = SD(s, i).h - Br.ucc - bardia(y + 4) / 2 'should be 7 for dpos and 0 for dneg
                Next i

                For i = 0 To 14
                    'positive
                    M = DE_I_LS(s, i).Mupos
                    DE_I(y, s, i).aspcontrolled = 0
                    ' Because AsTS is at least 0.11, a segment with no positive moment always ends
                    ' with asp = AsTS and aspcase 0.
                    If M <= 0 Then
                        DE_I(y, s, i).asp = 0
                    Else
                        SC = FindAreaSteel(M, b, DE_I(y, s, i).dpos)
                        DE_I(y, s, i).asp = SC.AsCalc
                        DE_I(y, s, i).aspcontrolled = SC.Control

                        DE_I(y, s, i).aspcase = 1
                        'find the required area for 1.2 Mcr
                        as1_2MCRpos = As1_2Mcr(SD(s, i).h, DE_I(y, s, i).dpos)
                        ' When the 1.2Mcr area exceeds the strength area, the smaller of it and
                        ' 4/3 of the strength area is used. For example, strength 0.3 with 1.2Mcr
                        ' 0.5 gives 0.4 (case 2); with 0.35 it gives 0.35 (case 3).
                        If as1_2MCRpos > DE_I(y, s, i).asp Then
                            If as1_2MCRpos > 4 * DE_I(y, s, i).asp / 3 Then
                                DE_I(y, s, i).asp = 4 * DE_I(y, s, i).asp / 3
                                DE_I(y, s, i).aspcase = 2
                            Else
                                DE_I(y, s, i).asp = as1_2MCRpos
                                DE_I(y, s, i).aspcase = 3
                            End If
                        End If
                    End If
                    'and finally (maybe) is the temp and shrinkage requirement controlling?
                    If AsTS(s) > DE_I(y, s, i).asp Then
                        ' Temperature and shrinkage is checked last, so it overrides cases 1 to 3
                        ' and sets case 0.
                        DE_I(y, s, i).asp = AsTS(s)
                        DE_I(y, s, i).aspcase = 0

                    End If


                    'now do neg reinforcing
                    M = DE_I_LS(s, i).Muneg
                    DE_I(y, s, i).asncontrolled = 0
                    If M >= 0 Then
                        DE_I(y, s, i).asn = 0
                    Else
                        ' Negative design moments are negative, so the sign is flipped before
                        ' sizing with the top-steel depth.
                        SC = FindAreaSteel(-M, b, DE_I(y, s, i).dneg)
                        DE_I(y, s, i).asn = SC.AsCalc
                        DE_I(y, s, i).asncontrolled = SC.Control

                        DE_I(y, s, i).asncase = 1
                        'find the required area for 1.2 Mcr
                        as1_2MCRneg = As1_2Mcr(SD(s, i).h, DE_I(y, s, i).dneg)
                        If as1_2MCRneg > DE_I(y, s, i).asn Then
                            If as1_2MCRneg > 4 * DE_I(y, s, i).asn / 3 Then
                                DE_I(y, s, i).asn = 4 * DE_I(y, s, i).asn / 3
                                DE_I(y, s, i).asncase = 2
                            Else
                                DE_I(y, s, i).asn = as1_2MCRneg
                                DE_I(y, s, i).asncase = 3
                            End If
                        End If

                    End If
                    'and finally (maybe) is the temp and shrinkage requirement controlling?
                    If AsTS(s) > DE_I(y, s, i).asn Then
                        DE_I(y, s, i).asn = AsTS(s)
                        DE_I(y, s, i).asncase = 0

                    End If
                Next i
            Next s
            ' The fatigue check runs only after strength sizing of all spans for this bar size,
            ' and can only raise areas in 0.01 steps, marking them case 4.
            If Br.DE_Fatigue <> 0 Then
                For s = 1 To Br.nspans
                    'now lets check fatigue requirements
                    For i = 0 To 14
                        'positive moment
                        x = 0
                        If DE_I_LS(s, i).Mfpos > 0 Then 'ignore fatigue if no fatigue moment exists
                            'iterate at 0.01 in intervals until fatigue requirement is met
                            'change from 3000/Br.fy as 26000 and don't let stress change in reinforcing be > 8/Br.Fy 0/15/2020
                            Do
                                'find reinforcing ratio
                                j = DE_I(y, s, i).asp / (b * DE_I(y, s, i).dpos)
                                ' j holds the reinforcement ratio here. For example, ratio 0.005
                                ' with c=8 gives k = sqrt(0.0016+0.08)-0.04 = 0.2457 and a lever
                                ' arm of about 0.918*d.
                                k = Math.Sqrt((c * j) ^ 2 + 2 * c * j) - c * j
                                'find jd
                                dbb = (1 - k / 3) * DE_I(y, s, i).dpos

                                scp = DE_I_LS(s, i).Mfpos / dbb / DE_I(y, s, i).asp 'stress in rebar
                                If DE_I_LS(s, i).Mfneg > 0 Then
                                    'don't need to check neg case here
                                    scn = DE_I_LS(s, i).Mfneg / dbb / DE_I(y, s, i).asp
                                Else
                                    j = DE_I(y, s, i).asn / (b * DE_I(y, s, i).dneg)
                                    k = Math.Sqrt((c * j) ^ 2 + 2 * c * j) - c * j
                                    ' With negative fatigue moment present, the bottom-bar stress
                                    ' scales the negative lever-arm force by (dpos - h +
                                    ' k*dneg)/(dneg - k*dneg). It is zero when that numerator is
                                    ' not positive.
                                    dneg = k * DE_I(y, s, i).dneg
                                    If SD(s, i).h - dneg < DE_I(y, s, i).dpos Then
                                        'section is in tension
                                        scn = (DE_I_LS(s, i).Mfneg / ((1 - k / 3) * DE_I(y, s, i).dneg)) / (DE_I(y, s, i).dneg - dneg) * (DE_I(y, s, i).dpos - SD(s, i).h + dneg) / DE_I(y, s, i).asp
                                    Else
                                        scn = 0
                                    End If
                                End If
                                ' For Fy=60 the coefficient is 22/60 - 1 = -0.633, so the stress
                                ' from the opposite moment reduces the combined range.
                                If Math.Abs(scp + (22 / Br.Fy - 1) * scn) <= 26000 Then Exit Do

                                DE_I(y, s, i).aspcase = 4
                                DE_I(y, s, i).asp = DE_I(y, s, i).asp + 0.01
                                x = x + 1
                                If x = 1000 Then
                                    ' About 10 units of added area without meeting the limit ends
                                    ' the whole calculation immediately.
                                    Return 0 'error exit
                                End If
                            Loop
                        End If
                        'negative moment
                        x = 0
                        If DE_I_LS(s, i).Mfneg < 0 Then 'ignore fatigue if no fatigue moment exists
                            'iterate at 0.01 in intervals until fatigue requirement is met
                            Do
                                'find reinforcing ratio
                                j = DE_I(y, s, i).asn / (b * DE_I(y, s, i).dneg)
                                k = Math.Sqrt((c * j) ^ 2 + 2 * c * j) - c * j
                                'find jd
                                dbb = (1 - k / 3) * DE_I(y, s, i).dneg

                                ' Negative fatigue moments are negated so that stresses come out
                                ' positive, mirroring the positive-moment check with the roles of
                                ' the top and bottom steel swapped.
                                scn = -(DE_I_LS(s, i).Mfneg / dbb) / DE_I(y, s, i).asn 'stress in rebar
                                If DE_I_LS(s, i).Mfpos < 0 Then
                                    'don't need to check pos case here
                                    scp = -(DE_I_LS(s, i).Mfpos / dbb) / DE_I(y, s, i).asn
                                Else
                                    j = DE_I(y, s, i).asp / (b * DE_I(y, s, i).dpos)
                                    k = Math.Sqrt((c * j) ^ 2 + 2 * c * j) - c * j
                                    dneg = k * DE_I(y, s, i).dpos
                                    If SD(s, i).h - dneg < DE_I(y, s, i).dneg Then
                                        'section is in tension
                                        scp = (-DE_I_LS(s, i).Mfpos / ((1 - k / 3) * DE_I(y, s, i).dpos)) / (DE_I(y, s, i).dpos - dneg) * (DE_I(y, s, i).dneg - SD(s, i).h + dneg) / DE_I(y, s, i).asn
                                    Else
                                        scp = 0
                                    End If
                                End If

                                If Math.Abs(scn + (22 / Br.Fy - 1) * scp) <= 26000 Then Exit Do
                                DE_I(y, s, i).asncase = 4
                                DE_I(y, s, i).asn = DE_I(y, s, i).asn + 0.01
                                x = x + 1
                                If x = 1000 Then
                                    Return 0 'error exit
                                End If
                            Loop
                        End If
                    Next i
                Next s
            End If

        Next y
        CalculateSteel = -1

    End Function

    ''' <summary>
    ''' Takes, per span, the largest positive area over all segments at each segment's own bar size
    ''' IBB. IBB must therefore lie from 4 to 11, matching the index range of DE_I.
    ''' </summary>
    Public Sub get_AsDist()
        Dim s As Integer
        Dim i As Integer
        Dim asmax As Single
        Dim d As Single
        For s = 1 To Br.nspans
            asmax = 0
            For i = 0 To 14
                If DE_I(SD(s, i).IBB - 4, s, i).asp > asmax Then asmax = DE_I(SD(s, i).IBB - 4, s, i).asp
            Next i
            ' The factor 1/sqrt(span) is capped at 0.5. For example, a span of 16 gives 0.25, a
            ' span of 3 gives 0.577 and is capped, and a span of 0 gives infinity and is also
            ' capped.
            d = 1 / Math.Sqrt(Br.l(s))
            If d > 0.5 Then d = 0.5
            AsDist(s) = d * asmax
            ' The result is never below the span's temperature and shrinkage area.
            If AsDist(s) < AsTS(s) Then AsDist(s) = AsTS(s)
        Next s

    End Sub

End Module

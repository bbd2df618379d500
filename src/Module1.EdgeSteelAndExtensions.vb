' Sizes edge-strip reinforcement and derives crack-control and bar-layout data for a slab of spans
' and check positions, all held in shared module arrays. CalculateEdgeSteel fills DE_E for every
' bar series, span and check position from the DE_E_LS moments: first from strength demand with
' minimum-steel and temperature floors, then, if fatigue is enabled, by raising the steel in small
' steps until a stress limit holds. setBottomBarSections_I turns the spliced and main bottom bars
' of each span into ISBBS, a list of positions sorted by X. getBottomSection_I must be called
' after it: it reads that list, interpolates DE_I and DE_I_LS between check positions and calls
' FindSmax for a maximum crack-control spacing. get_posext and get_negext give bar extension
' lengths.
Partial Module Module1
    ''' <summary>
    ''' Returns -1 after every series is done. Returns 0 as soon as a fatigue loop reaches 1000
    ''' increments, leaving later series, spans and positions as they were.
    ''' </summary>
    Public Function CalculateEdgeSteel() As Integer
        ' Scp is the strip width: it is used as b in FindAreaSteel and in the steel ratio
        ' As/(Scp·d).
        Dim Scp As Single = 12
        Dim Series As Integer
        Dim i As Integer
        Dim AtCheckPosition As Integer
        Dim span As Integer = Br.nspans
        ' Ratio of 29000 to the concrete modulus, used below as the modular ratio n in the
        ' cracked-section equations.
        Dim Es As Single = 29000 / Br.Ec
        Dim stressincrease As Single
        Dim Md As Single
        Dim asptemp As Single
        Dim fs As Single
        Dim fs_comp As Single
        Dim cr As Single
        Dim kd As Single
        Dim jd As Single
        Dim EqnA As Single
        Dim SC As SteelCalc
        ' Series 0 to 7 pairs with bar number Series + 4 through bardia, so each series is one bar
        ' size tried over the whole slab.
        For Series = 0 To 7
            For i = 1 To span

                For AtCheckPosition = 0 To 14
                    ' Bottom depth is total depth less bottom cover, twd and half the bar. It
                    ' always takes h from check position 7 of the span, while dneg below uses h at
                    ' the current position.
                    DE_E(Series, i, AtCheckPosition).dpos = SD(i, 7).h - Br.lcc - Br.twd - bardia(Series + 4) / 2
                    DE_E(Series, i, AtCheckPosition).dneg = SD(i, AtCheckPosition).h - Br.ucc - bardia(Series + 4) / 2


                    ' Positive strength moment. Zero or negative means no positive steel is needed
                    ' here, apart from the temperature floor applied later.
                    Md = DE_E_LS(i, AtCheckPosition).Mupos
                    DE_E(Series, i, AtCheckPosition).aspcontrolled = 0
                    If Md <= 0 Then
                        DE_E(Series, i, AtCheckPosition).asp = 0
                    Else


                        ' Required steel for the positive moment over width Scp at depth dpos.
                        ' Control records which limit governed, and case 1 marks design steel.
                        SC = V_Slab.FindAreaSteel(Md, Scp, DE_E(Series, i, AtCheckPosition).dpos)
                        DE_E(Series, i, AtCheckPosition).asp = SC.AsCalc
                        DE_E(Series, i, AtCheckPosition).aspcase = 1
                        DE_E(Series, i, AtCheckPosition).aspcontrolled = SC.Control


                        ' As1_2Mcr gives the steel for 1.2 Mcr. When that exceeds design steel,
                        ' asp becomes the smaller of it and 4/3 of design steel. For example,
                        ' design 0.30 and 1.2 Mcr 0.50 give 0.40 (case 2), while 1.2 Mcr 0.35
                        ' gives 0.35 (case 3).
                        asptemp = As1_2Mcr(SD(i, AtCheckPosition).h, DE_E(Series, i, AtCheckPosition).dpos)
                        If asptemp > DE_E(Series, i, AtCheckPosition).asp Then
                            If asptemp > 4 * DE_E(Series, i, AtCheckPosition).asp / 3 Then
                                DE_E(Series, i, AtCheckPosition).asp = 4 * DE_E(Series, i, AtCheckPosition).asp / 3
                                DE_E(Series, i, AtCheckPosition).aspcase = 2 'aspcase 2 is when asp is increased to 4/3 design min

                            Else
                                DE_E(Series, i, AtCheckPosition).asp = asptemp

                                DE_E(Series, i, AtCheckPosition).aspcase = 3 'aspcase 3 is when asp is increased to 1.2 * Mcr

                            End If

                        End If
                    End If
                    ' The temperature and shrinkage area AsTS(i) is a floor checked after the
                    ' minimum-steel rule. It also applies where Md <= 0 left asp at 0.
                    If AsTS(i) > DE_E(Series, i, AtCheckPosition).asp Then
                        DE_E(Series, i, AtCheckPosition).asp = AsTS(i)

                        DE_E(Series, i, AtCheckPosition).aspcase = 0 'aspcase 0 is when asp is increased to temperature and shrrinkage steel
                    End If

                    DE_E(Series, i, AtCheckPosition).asncontrolled = 0
                    ' Negative moments are stored as negative values, so Md >= 0 means no top
                    ' steel demand. The magnitude -Md is passed to FindAreaSteel.
                    Md = DE_E_LS(i, AtCheckPosition).Muneg
                    If Md >= 0 Then
                        DE_E(Series, i, AtCheckPosition).asn = 0
                        DE_E(Series, i, AtCheckPosition).asncase = 0
                    Else
                        SC = FindAreaSteel(-Md, Scp, DE_E(Series, i, AtCheckPosition).dneg)
                        DE_E(Series, i, AtCheckPosition).asn = SC.AsCalc
                        DE_E(Series, i, AtCheckPosition).asncontrolled = SC.Control
                        DE_E(Series, i, AtCheckPosition).asncase = 1
                        ' Same 1.2 Mcr and 4/3 rule as the positive side, computed at the top
                        ' depth dneg.
                        asptemp = As1_2Mcr(SD(i, AtCheckPosition).h, DE_E(Series, i, AtCheckPosition).dneg)

                        If asptemp > DE_E(Series, i, AtCheckPosition).asn Then
                            If asptemp > 4 * DE_E(Series, i, AtCheckPosition).asn / 3 Then
                                DE_E(Series, i, AtCheckPosition).asn = 4 * DE_E(Series, i, AtCheckPosition).asn / 3
                                DE_E(Series, i, AtCheckPosition).asncase = 2 'aspcase 2 is when asp is increased to 4/3 design min

                            Else
                                DE_E(Series, i, AtCheckPosition).asn = asptemp

                                DE_E(Series, i, AtCheckPosition).asncase = 3 'aspcase 3 is when asp is increased to 1.2 * Mcr

                            End If

                        End If
                    End If

                    ' Case 0 is set both here and when Muneg >= 0. Only the AsTS comparison tells
                    ' them apart, and asn will then equal AsTS(i).
                    If AsTS(i) > DE_E(Series, i, AtCheckPosition).asn Then
                        DE_E(Series, i, AtCheckPosition).asn = AsTS(i)

                        DE_E(Series, i, AtCheckPosition).asncase = 0 'aspcase 0 is when asp is increased to temperature and shrrinkage steel
                    End If
                Next


            Next
            ' The fatigue pass runs once per series, after strength steel is set for all spans. It
            ' reads asp, asn, dpos and dneg from the pass above and may only increase asp or asn.
            If Br.DE_NoESVehicle = False Then
                If Br.DE_Fatigue Then
                    For i = 1 To span
                        For AtCheckPosition = 0 To 14
                            stressincrease = 0
                            ' Only positive fatigue moments drive the bottom-steel loop. Each pass
                            ' recomputes the cracked section from the current asp, so every 0.01
                            ' increment lowers fs.
                            If DE_E_LS(i, AtCheckPosition).Mfpos > 0 Then
                                Do
                                    ' Steel ratio ρ = As/(b·d). cr is the neutral-axis ratio k =
                                    ' sqrt((nρ)² + 2nρ) − nρ. For example, nρ = 0.04 gives k =
                                    ' 0.2857 − 0.04 = 0.2457 and j = 1 − k/3 = 0.918.
                                    EqnA = DE_E(Series, i, AtCheckPosition).asp / (Scp * DE_E(Series, i, AtCheckPosition).dpos)
                                    cr = (Math.Sqrt((Es * EqnA) ^ 2 + 2 * Es * EqnA) - Es * EqnA)
                                    jd = (1 - cr / 3) * DE_E(Series, i, AtCheckPosition).dpos
                                    fs = DE_E_LS(i, AtCheckPosition).Mfpos / jd / DE_E(Series, i, AtCheckPosition).asp
                                    ' A positive Mfneg here is handled with the same bottom-steel
                                    ' section. Otherwise the bar stress comes from the section
                                    ' cracked under negative moment.
                                    If DE_E_LS(i, AtCheckPosition).Mfneg > 0 Then
                                        fs_comp = DE_E_LS(i, AtCheckPosition).Mfneg / jd / DE_E(Series, i, AtCheckPosition).asp
                                    Else
                                        EqnA = DE_E(Series, i, AtCheckPosition).asn / (Scp * DE_E(Series, i, AtCheckPosition).dneg)
                                        cr = (Math.Sqrt((Es * EqnA) ^ 2 + 2 * Es * EqnA) - Es * EqnA)
                                        ' kd is the neutral-axis depth from the bottom face in the
                                        ' negative-moment section. h − kd < dpos means the bottom
                                        ' bar lies on the compression side of that axis.
                                        kd = cr * DE_E(Series, i, AtCheckPosition).dneg
                                        If SD(i, AtCheckPosition).h - kd < DE_E(Series, i, AtCheckPosition).dpos Then
                                            ' The tension-steel stress of the negative section is
                                            ' scaled by linear strain, from (dneg − kd) to the
                                            ' bottom bar's distance (dpos − h + kd) from the axis.
                                            ' Dividing by asp then gives the second stress term.
                                            fs_comp = ((DE_E_LS(i, AtCheckPosition).Mfneg / ((1 - cr / 3) * DE_E(Series, i, AtCheckPosition).dneg)) / (DE_E(Series, i, AtCheckPosition).dneg - kd)) * (DE_E(Series, i, AtCheckPosition).dpos - SD(i, AtCheckPosition).h + kd) / DE_E(Series, i, AtCheckPosition).asp
                                        Else
                                            fs_comp = 0
                                        End If

                                    End If
                                    ' The combined value fs + (22/Fy − 1)·fs_comp is limited to
                                    ' 26000 in magnitude. If it is over, asp grows by 0.01 and the
                                    ' section is checked again.
                                    If Math.Abs(fs + (22 / Br.Fy - 1) * fs_comp) > 26000 Then
                                        DE_E(Series, i, AtCheckPosition).aspcase = 4
                                        DE_E(Series, i, AtCheckPosition).asp += 0.01
                                        stressincrease += 1
                                        ' 1000 increments, or 10 area units added at one position,
                                        ' end the whole calculation with 0.
                                        If (stressincrease = 1000) Then
                                            Return 0
                                        End If
                                    Else
                                        Exit Do
                                    End If
                                Loop

                            End If
                            stressincrease = 0
                            ' Mirror of the positive loop for top steel: it runs only for negative
                            ' Mfneg, uses asn and dneg, and negates moments so fs is positive.
                            If DE_E_LS(i, AtCheckPosition).Mfneg < 0 Then
                                Do
                                    EqnA = DE_E(Series, i, AtCheckPosition).asn / (Scp * DE_E(Series, i, AtCheckPosition).dneg)
                                    cr = (Math.Sqrt((Es * EqnA) ^ 2 + 2 * Es * EqnA) - Es * EqnA)
                                    jd = (1 - cr / 3) * DE_E(Series, i, AtCheckPosition).dneg
                                    fs = -DE_E_LS(i, AtCheckPosition).Mfneg / jd / DE_E(Series, i, AtCheckPosition).asn
                                    If DE_E_LS(i, AtCheckPosition).Mfpos < 0 Then
                                        fs_comp = -DE_E_LS(i, AtCheckPosition).Mfpos / jd / DE_E(Series, i, AtCheckPosition).asn
                                    Else
                                        EqnA = DE_E(Series, i, AtCheckPosition).asp / (Scp * DE_E(Series, i, AtCheckPosition).dpos)
                                        cr = (Math.Sqrt((Es * EqnA) ^ 2 + 2 * Es * EqnA) - Es * EqnA)
                                        kd = cr * DE_E(Series, i, AtCheckPosition).dpos
                                        ' Same test for the top bar: it carries fs_comp only if it
                                        ' lies inside the compression zone of the positive-moment
                                        ' section.
                                        If SD(i, AtCheckPosition).h - kd < DE_E(Series, i, AtCheckPosition).dneg Then
                                            fs_comp = -DE_E_LS(i, AtCheckPosition).Mfpos / ((1 - cr / 3) * DE_E(Series, i, AtCheckPosition).dpos) / (DE_E(Series, i, AtCheckPosition).dpos - kd) * (DE_E(Series, i, AtCheckPosition).dneg - SD(i, AtCheckPosition).h + kd) / DE_E(Series, i, AtCheckPosition).asn
                                        Else
                                            fs_comp = 0
                                        End If
                                    End If

                                    If Math.Abs(fs + (22 / Br.Fy - 1) * fs_comp) > 26000 Then
                                        DE_E(Series, i, AtCheckPosition).asncase = 4

                                        DE_E(Series, i, AtCheckPosition).asn += 0.01

                                        stressincrease += 1
                                        If (stressincrease = 1000) Then
                                            Return 0
                                        End If
                                    Else
                                        Exit Do
                                    End If
                                Loop
                            End If
                        Next
                    Next
                End If
            End If
        Next
        ' Reached only if no fatigue loop hit its limit.
        Return -1
    End Function


    ''' <summary>
    ''' Returns -1 when Ms is below 800·Mcr(h). Otherwise returns 700·EF/(k·fs) − 2·dc, or 0 when fs
    ''' is not positive. The result may be negative for high stresses.
    ''' </summary>
    Public Function FindSmax(ByVal h As Single, ByVal d As Single, ByVal cc As Single, ByVal Ms As Single, ByVal AsFt As Single, ByVal db As Single, ByVal EF As Single) As Single
        Dim A As Single
        Dim b As Single
        Dim c As Single
        Dim Es As Single
        Dim B1 As Single
        Dim fs As Single
        Dim dc As Single
        Dim smult As Single
        Dim k As Single
        Dim Mcr1 As Single
        Mcr1 = 800 * Mcr(h)
        If Ms < Mcr1 Then
            Return -1
        End If
        Es = 29000 / Br.Ec
        ' B1 is half the 12 strip width used in Scp, so c solves 6c² + n·As·c − n·As·d = 0, the
        ' cracked neutral-axis depth.
        B1 = 6
        A = Es * AsFt
        b = -Es * AsFt * d
        ' Example with n = 8, AsFt = 0.31 and d = 6: A = 2.48, b = −14.88 and c = (−2.48 +
        ' 19.06)/12 ≈ 1.38.
        c = (-A + Math.Sqrt((A * A) - (4 * B1 * b))) / (2 * B1)
        ' The lever arm is d − c/3, and dividing by 1000 scales the stress. Continuing the example
        ' with Ms = 60000 gives fs ≈ 34.9.
        fs = Ms / (d - c / 3) / AsFt / 1000
        dc = cc + db / 2
        ' k is the ratio of the distances from the neutral axis to the tension face and to the bar
        ' centre. With h = 8 and dc = 1.31, k = 6.62/5.31 ≈ 1.25, giving smult ≈ 700/43.5 − 2.63 ≈
        ' 13.5 when EF = 1.
        k = (h - c) / (h - c - dc)
        If fs > 0 Then
            smult = 700 * EF / (k * fs) - 2 * dc


        Else
            smult = 0
        End If
        Return smult
    End Function
    ''' <summary>
    ''' Extension is the largest of d/12, 15·db/12 and one twentieth of span length l(i). For
    ''' example, d = 6, db = 0.625 and l = 40 give candidates 0.5, 0.78 and 2, so the result is 2.
    ''' </summary>
    Public Function get_posext(ByVal i As Integer, ByVal d As Single, ByVal db As Single) As Single
        Dim extension As Single
        extension = d / 12
        If 15 * db / 12 > extension Then
            extension = 15 * db / 12
        End If
        If Br.l(i) / 20 > extension Then
            extension = Br.l(i) / 20
        End If
        Return extension

    End Function
    ''' <summary>
    ''' Applies the same three-way maximum as get_posext, with the same inputs.
    ''' </summary>
    Public Function get_negext(ByVal i As Integer, ByVal d As Single, ByVal db As Single) As Single
        Dim extension As Single
        extension = d / 12
        If 15 * db / 12 > extension Then
            extension = 15 * db / 12
        End If
        If Br.l(i) / 20 > extension Then
            extension = Br.l(i) / 20
        End If
        Return extension


    End Function

    ''' <summary>
    ''' For each span, builds ISBBS(i, 1..nISBBS(i)), where each entry is a position X and the bar
    ''' and Reff that apply from there. It then sorts the entries by X, which getBottomSection_I
    ''' relies on.
    ''' </summary>
    Public Sub setBottomBarSections_I()
        Dim i As Integer
        Dim cx As Integer
        Dim nx As Integer
        Dim Temp As BarSection
        Dim FoundX As Single
        Dim FoundP As Integer
        For i = 1 To Br.nspans
            With Br
                ' The count is reset per span, so entries from earlier calls are overwritten
                ' rather than appended.
                nISBBS(i) = 0
                ' A Bar value above 0 marks a splice as present. Each present splice adds two
                ' entries and the main bar always adds two, so a span gets between 2 and 10
                ' entries.
                If .ISBBspliceL1(i).Bar > 0 Then
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBspliceL1(i).X1
                    ISBBS(i, nISBBS(i)).Bar = .ISBBspliceL1(i).Bar
                    ISBBS(i, nISBBS(i)).Reff = .ISBBspliceL1(i).Reff
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBspliceL1(i).X2
                    ' At the inner end of L1, the bar changes to L2 if that splice exists,
                    ' otherwise to the main bar.
                    If .ISBBspliceL2(i).Bar > 0 Then
                        ISBBS(i, nISBBS(i)).Bar = .ISBBspliceL2(i).Bar
                        ISBBS(i, nISBBS(i)).Reff = .ISBBspliceL2(i).Reff
                    Else
                        ISBBS(i, nISBBS(i)).Bar = .ISBBMain(i).Bar
                        ISBBS(i, nISBBS(i)).Reff = .ISBBMain(i).Reff
                    End If

                End If

                If .ISBBspliceL2(i).Bar > 0 Then
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBspliceL2(i).X1
                    ISBBS(i, nISBBS(i)).Bar = .ISBBspliceL1(i).Bar
                    ISBBS(i, nISBBS(i)).Reff = .ISBBspliceL1(i).Reff
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBspliceL2(i).X2
                    ISBBS(i, nISBBS(i)).Bar = .ISBBMain(i).Bar
                    ISBBS(i, nISBBS(i)).Reff = .ISBBMain(i).Reff

                End If

                If .ISBBspliceR2(i).Bar > 0 Then
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBspliceR2(i).X1
                    ISBBS(i, nISBBS(i)).Bar = .ISBBMain(i).Bar
                    ISBBS(i, nISBBS(i)).Reff = .ISBBMain(i).Reff
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBspliceR2(i).X2
                    ISBBS(i, nISBBS(i)).Bar = .ISBBspliceR1(i).Bar
                    ISBBS(i, nISBBS(i)).Reff = .ISBBspliceR1(i).Reff
                End If

                If .ISBBspliceR1(i).Bar > 0 Then
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBspliceR1(i).X1
                    If .ISBBspliceR2(i).Bar > 0 Then
                        ISBBS(i, nISBBS(i)).Bar = .ISBBspliceR2(i).Bar
                        ISBBS(i, nISBBS(i)).Reff = .ISBBspliceR2(i).Reff
                    Else
                        ISBBS(i, nISBBS(i)).Bar = .ISBBMain(i).Bar
                        ISBBS(i, nISBBS(i)).Reff = .ISBBMain(i).Reff
                    End If
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBspliceR1(i).X2
                    ISBBS(i, nISBBS(i)).Bar = .ISBBspliceR1(i).Bar
                    ISBBS(i, nISBBS(i)).Reff = .ISBBspliceR1(i).Reff
                End If

                ' The main bar's X1 entry takes the spliced bar when a left splice exists, and the
                ' main bar itself otherwise. X2 below follows the same rule on the right.
                If .ISBBspliceL1(i).Bar > 0 Then
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBMain(i).X1
                    If .ISBBspliceL2(i).Bar > 0 Then
                        ISBBS(i, nISBBS(i)).Bar = .ISBBspliceL2(i).Bar
                        ISBBS(i, nISBBS(i)).Reff = .ISBBspliceL2(i).Reff
                    Else
                        ISBBS(i, nISBBS(i)).Bar = .ISBBspliceL1(i).Bar
                        ISBBS(i, nISBBS(i)).Reff = .ISBBspliceL1(i).Reff
                    End If
                Else
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBMain(i).X1
                    ISBBS(i, nISBBS(i)).Bar = .ISBBMain(i).Bar
                    ISBBS(i, nISBBS(i)).Reff = .ISBBMain(i).Reff
                End If

                If .ISBBspliceR1(i).Bar > 0 Then
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBMain(i).X2
                    If .ISBBspliceR2(i).Bar > 0 Then
                        ISBBS(i, nISBBS(i)).Bar = .ISBBspliceR2(i).Bar
                        ISBBS(i, nISBBS(i)).Reff = .ISBBspliceR2(i).Reff
                    Else
                        ISBBS(i, nISBBS(i)).Bar = .ISBBspliceR1(i).Bar
                        ISBBS(i, nISBBS(i)).Reff = .ISBBspliceR1(i).Reff
                    End If
                Else
                    nISBBS(i) += 1
                    ISBBS(i, nISBBS(i)).X = .ISBBMain(i).X2
                    ISBBS(i, nISBBS(i)).Bar = .ISBBMain(i).Bar
                    ISBBS(i, nISBBS(i)).Reff = .ISBBMain(i).Reff
                End If

                ' Selection sort ascending on X. FoundP stays −1 unless a strictly smaller X is
                ' found later, so no swap happens when the current entry is already the smallest.
                For cx = 1 To nISBBS(i)
                    FoundX = ISBBS(i, cx).X
                    FoundP = -1
                    For nx = cx To nISBBS(i)
                        If ISBBS(i, nx).X < FoundX Then
                            FoundX = ISBBS(i, nx).X
                            FoundP = nx
                        End If
                    Next

                    If FoundP > 0 Then
                        Temp = ISBBS(i, cx)
                        ISBBS(i, cx) = ISBBS(i, FoundP)
                        ISBBS(i, FoundP) = Temp
                    End If

                Next
            End With
        Next i
    End Sub
    ''' <summary>
    ''' Returns the section data at position AtX of span i: provided steel AsP, spacing Sprov, and
    ''' AsR, Ms and Smax interpolated from the check positions. ISBBS must already be sorted by
    ''' setBottomBarSections_I.
    ''' </summary>
    Public Function getBottomSection_I(ByVal i As Integer, ByVal AtX As Single) As SectionCheckPoint
        Dim cx As Integer
        Dim Bar1 As Integer
        Dim Bar2 As Integer
        Dim BarM As Integer
        Dim BarCut As Integer
        Dim BarCorrection As Single
        Dim xp As Single
        Dim h As Single
        Dim d As Single
        Dim AsBBCut As Single
        Dim cr As Single
        getBottomSection_I.X = AtX
        AsBBCut = GetAsBBCut_I(i, AtX)
        ' When cut bars exist at AtX, the spacing is ISBspa. Without them, only the continuous
        ' bars remain, at twice that spacing.
        If AsBBCut > 0 Then
            BarCut = Br.ISBBcut(i).Bar
            getBottomSection_I.Sprov = Br.ISBspa
        Else
            BarCut = 0
            getBottomSection_I.Sprov = 2 * Br.ISBspa
        End If


        ' Scans consecutive pairs of sorted breakpoints. An exact hit on either end uses that
        ' single bar. A point strictly between uses both bars, with xp the fraction of the way
        ' from the lower X. The first matching pair wins.
        For cx = 1 To nISBBS(i) - 1
            If AtX = ISBBS(i, cx).X Then
                Bar1 = ISBBS(i, cx).Bar
                Bar2 = 0
                xp = 0
                Exit For
            ElseIf AtX = ISBBS(i, cx + 1).X Then
                Bar1 = ISBBS(i, cx + 1).Bar
                Bar2 = 0
                xp = 0
                Exit For
            ElseIf (AtX > ISBBS(i, cx).X And AtX < ISBBS(i, cx + 1).X) Then
                Bar1 = ISBBS(i, cx).Bar
                Bar2 = ISBBS(i, cx + 1).Bar
                xp = (AtX - ISBBS(i, cx).X) / (ISBBS(i, cx + 1).X - ISBBS(i, cx).X)
                Exit For
            End If

        Next

        ' BarM, the largest bar present, selects which series row of DE_I supplies depth and
        ' required steel below.
        BarM = Bar1
        If Bar2 > BarM Then BarM = Bar2
        If BarCut > BarM Then BarM = BarCut

        If Bar2 = 0 Then
            If BarCut = 0 Then
                BarCorrection = bardia(Bar1)
                ' 6/ISBspa equals 12/(2·ISBspa), the steel per 12 of width for bars at twice the
                ' base spacing. For example, bar area 0.31 at ISBspa = 6 gives AsP = 0.31.
                getBottomSection_I.AsP = AsBar(Bar1) * 6 / Br.ISBspa
            Else
                BarCorrection = (bardia(Bar1) + bardia(BarCut)) / 2
                getBottomSection_I.AsP = (AsBar(Bar1) + AsBBCut) * 6 / Br.ISBspa
            End If
        Else
            If BarCut = 0 Then
                BarCorrection = (1 - xp) * bardia(Bar1) + xp * bardia(Bar2)
                getBottomSection_I.AsP = ((1 - xp) * AsBar(Bar1) + xp * AsBar(Bar2)) * 6 / Br.ISBspa
            Else
                ' With both a transition and cut bars, the diameter passed to FindSmax averages
                ' the interpolated continuous-bar diameter with the cut-bar diameter.
                BarCorrection = ((1 - xp) * bardia(Bar1) + xp * bardia(Bar2) + bardia(BarCut)) / 2
                getBottomSection_I.AsP = ((1 - xp) * AsBar(Bar1) + xp * AsBar(Bar2) + AsBBCut) * 6 / Br.ISBspa
            End If

        End If

        ' Finds the check-position interval 0–14 that contains AtX and linearly interpolates h, d,
        ' AsR and Ms in it. Row BarM − 4 matches the series offset of bar number minus four used
        ' in CalculateEdgeSteel.
        For cx = 0 To 13
            If AtX >= SD(i, cx).x And AtX <= SD(i, cx + 1).x Then
                xp = (AtX - SD(i, cx).x) / (SD(i, cx + 1).x - SD(i, cx).x)
                h = SD(i, cx).h + xp * (SD(i, cx + 1).h - SD(i, cx).h)
                d = DE_I(BarM - 4, i, cx).dpos + xp * (DE_I(BarM - 4, i, cx + 1).dpos - DE_I(BarM - 4, i, cx).dpos)
                getBottomSection_I.AsR = DE_I(BarM - 4, i, cx).asp + xp * (DE_I(BarM - 4, i, cx + 1).asp - DE_I(BarM - 4, i, cx).asp)
                getBottomSection_I.Ms = DE_I_LS(i, cx).Mspos + xp * (DE_I_LS(i, cx + 1).Mspos - DE_I_LS(i, cx).Mspos)
                ' A negative service moment is passed as 0, so Smax then depends on how 0 compares
                ' with 800·Mcr(h) inside FindSmax.
                If getBottomSection_I.Ms < 0 Then
                    cr = 0
                Else
                    cr = getBottomSection_I.Ms
                End If

                getBottomSection_I.Smax = FindSmax(h, d, Br.lcc, cr, getBottomSection_I.AsP, BarCorrection, Br.BExposureFactor)
                Exit For
            End If
        Next
    End Function
End Module

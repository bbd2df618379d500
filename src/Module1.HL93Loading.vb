Partial Module Module1

    ''' <summary>
    ''' Fills the strip widths and every truck, tandem, two-truck and fatigue envelope, and the
    ''' reactions. Br, Dist and all arrays must be set and dimensioned first.
    ''' </summary>
    Sub findHL93Loading()


        Dim span As Integer, w As Integer
        Dim mpos As Single, mneg As Single, vmax As Single, vmin As Single
        Dim dummy As Single
        Dim BWidthUsed As Single, leftover As Single


        'Compute shortest span length (max 60 feet)

        Dim Smin As Single
        ' Spans are indexed from 1. The shortest span, capped at 60 ft, drives every strip width
        ' below.
        Smin = Br.l(1)

        With Br
            For span = 1 To .nspans
                If .l(span) < Smin Then Smin = .l(span)
            Next span
        End With
        If Smin > 60 Then Smin = 60

        If Br.NL = 1 Then
            BWidthUsed = 30         'Maximum width used for IS calc is 30 ft.
            If Br.Bwidth < 30 Then BWidthUsed = Br.Bwidth
            ' For example, Smin 40 and Bwidth 24 give 10 + 5*sqrt(960) = 164.9 in, or 13.74 ft.
            IS_Width = 10 + 5 * Math.Sqrt(Smin * BWidthUsed)   'Width of IS in inches
        Else
            BWidthUsed = 60         'Maximum width used for IS calc is 60 ft.
            If Br.Bwidth < 60 Then BWidthUsed = Br.Bwidth
            ' For example, Smin 40 and Bwidth 36 give 84 + 1.44*37.95 = 138.6 in. With NL = 3,
            ' leftover is 12*36/3 = 144 in, so no cap applies.
            IS_Width = 84 + 1.44 * Math.Sqrt(Smin * BWidthUsed)
            ' This is in inches, to match IS_Width before the conversion to feet.
            leftover = 12 * Br.Bwidth / Br.NL 'edge distance from first stringer
            If IS_Width > leftover Then IS_Width = leftover 'if IS calcd to go beyond fascia stringer then bring it to fascia stringer
        End If

        IS_Width = IS_Width / 12 'Width of IS in feet
        ' dummy keeps the calculated width in feet even when the user width replaces IS_Width. The
        ' edge strip below is therefore always based on the calculated interior width.
        dummy = IS_Width       'used if ES is calculated


        'If user has selected input IS Width then ignore calculated value

        If Br.ISUseCalcW = False Then
            IS_Width = Br.ISUserWidth
        End If

        'Calculate edge strip width if selected or use user input
        If Br.ESUseCalcW = True Then
            ES_Width = (Br.Bwidth - Br.Rwidth) / 2 + 1 'ES Width at lower bound. Assuming 6" curb and 18" blast wall.
            ES_Width = ES_Width + dummy / 4
            ' The edge strip is the overhang plus 1 ft plus a quarter of the calculated IS, capped
            ' at half the IS and at 6 ft. For example, Bwidth 40, Rwidth 36 and IS 12 give 2+1+3 =
            ' 6.
            If ES_Width > dummy / 2 Then ES_Width = dummy / 2
            If ES_Width > 6 Then ES_Width = 6
        Else
            ES_Width = Br.ESUserWidth
        End If
        ' Continuing that example, 6 - 2 gives 4 ft. A negative result is clipped to zero, so the
        ' lane term in the edge values then vanishes.
        edgetrib = ES_Width - (Br.Bwidth - Br.Rwidth) / 2 ' tributary width from exterior stringer to effective curb/blast wall.

        If edgetrib < 0 Then edgetrib = 0

        BWidthUsed = 30     'Maximum width used for fatigue IS calc is 30 ft.
        If Br.Bwidth < BWidthUsed Then BWidthUsed = Br.Bwidth
        ' Fatigue width uses the single-lane formula whatever NL is, then 1.2 times, in feet. With
        ' the same 40 and 24 this gives 164.9*1.2/12 = 16.49 ft.
        fatiguewidth = 10 + 5 * Math.Sqrt(Smin * BWidthUsed)   'Width of IS in inches
        fatiguewidth = 1.2 * fatiguewidth / 12    'fatiguewidth In feet


        ' Reaction arrays hold one entry per support, 1 to nspans+1. The NoDynamic arrays start at
        ' zero and only grow by max/min comparisons.
        For span = 1 To Br.nspans + 1

            'Add min and max to total reaction at each end

            Rumax(span) = 0
            Rumin(span) = 0
            RumaxNoDynamic(span) = 0
            RuminNoDynamic(span) = 0
            Rfmax(span) = 0
            Rfmin(span) = 0


        Next span

        'Initialize member variables for all real design cuts

        For span = 1 To Br.nspans
            ' Cuts 0 to 14 give 15 per span, so Load_Summary arrays need bounds of at least
            ' (nspans, 14).
            For w = 0 To 14
                EdgeSTD(span, w).mpos = 0
                EdgeSTD(span, w).mneg = 0
                EdgeSTD(span, w).vmax = 0
                EdgeSTD(span, w).vmin = 0

                EdgeFTK(span, w).mpos = 0
                EdgeFTK(span, w).mneg = 0
                EdgeFTK(span, w).vmax = 0
                EdgeFTK(span, w).vmin = 0
            Next w
        Next span

        For span = 1 To Br.nspans
            For w = 0 To 14
                Trk1(span, w).mpos = 0
                Trk1(span, w).mneg = 0
                Trk1(span, w).dflneg = 0
                Trk1(span, w).dflpos = 0
                Trk1(span, w).vlneg = 0
                Trk1(span, w).vlpos = 0
                Trk1(span, w).vrneg = 0
                Trk1(span, w).vrpos = 0
                Trk1(span, w).vmax = 0
                Trk1(span, w).vmin = 0
            Next w
        Next span


        For span = 1 To Br.nspans + 1    'Initialize member variables
            RTmax(span) = 0
            RTmin(span) = 0
        Next span

        'HL93 Design truck loading and lane load, extreme event limit state (use 1.33 multiplication factor)
        '*************************************************
        'find maximum positive and negative moment in each exterior and interior girder

        'Load live load trucks
        nwhls = 3                    'No of design truck axles each side of centreline
        pwhl(1) = 8                    'Forward and rear wheel loads (neg moment)
        pwhl(2) = 32
        pwhl(3) = 32
        wdist(1) = 0                   'First wheel at zero, then forward and rear axle spacing
        wdist(2) = 14
        ' span is reused as a counter here. wdist(3) runs 28 to 44, so the rear axle spacing runs
        ' 14 to 30 ft. All 17 calls write into the same Trk1, RTmax and RTmin.
        For span = 0 To 16             'Variable Rear axle spacing 14'-30' in 1' increments
            wdist(3) = 28 + span        '(the rear end truck must be lined up for each span examined
            wheel_loading(nwhls, pwhl, wdist, RTmax, RTmin, Trk1) 'move wheel truck along bridge; return most positive and negative lane moments in trk1
        Next span

        ' vmin is the more negative of the left and right negative shears, and vmax the larger of
        ' the positive ones.
        For span = 1 To Br.nspans    'Designate max and min shear envelope
            For w = 0 To 14                       'Trk1 is the downstream truck (most common)
                Trk1(span, w).vmin = Trk1(span, w).vrneg
                If Trk1(span, w).vlneg < Trk1(span, w).vmin Then Trk1(span, w).vmin = Trk1(span, w).vlneg
                Trk1(span, w).vmax = Trk1(span, w).vrpos
                If Trk1(span, w).vlpos > Trk1(span, w).vmax Then Trk1(span, w).vmax = Trk1(span, w).vlpos
            Next w
        Next span

        'Load live load tandem dual trucks
        For span = 1 To Br.nspans
            For w = 0 To 14
                Tdm1(span, w).mpos = 0
                Tdm1(span, w).mneg = 0
                Tdm1(span, w).dflneg = 0
                Tdm1(span, w).dflpos = 0
                Tdm1(span, w).vlneg = 0
                Tdm1(span, w).vlpos = 0
                Tdm1(span, w).vrneg = 0
                Tdm1(span, w).vrpos = 0
                Tdm1(span, w).vmax = 0
                Tdm1(span, w).vmin = 0
            Next w
        Next span

        For span = 1 To Br.nspans + 1    'Initialize member variables
            RTdmax(span) = 0
            RTdmin(span) = 0
        Next span

        nwhls = 2       'Number of truck axles on each side of the centreline
        pwhl(1) = 25       'Left and right wheels, 1.25 x 20 kip dual wheels
        pwhl(2) = 25       '1.25 x 20 kip dual wheels
        wdist(1) = 0       'Tandem axle spacing is 4'-0"
        wdist(2) = 4
        wheel_loading(nwhls, pwhl, wdist, RTdmax, RTdmin, Tdm1) 'move dual tandem wheel via wheel loading; return max and min lane moments for truck #1

        'Calculte maximum absolute shear enveloper

        For span = 1 To Br.nspans    'Designate max and min shear envelope
            For w = 0 To 14
                Tdm1(span, w).vmin = Tdm1(span, w).vrneg
                If Tdm1(span, w).vlneg < Tdm1(span, w).vmin Then Tdm1(span, w).vmin = Tdm1(span, w).vlneg
                Tdm1(span, w).vmax = Tdm1(span, w).vrpos
                If Tdm1(span, w).vlpos > Tdm1(span, w).vmax Then Tdm1(span, w).vmax = Tdm1(span, w).vlpos
            Next w
        Next span

        'Load Longitude Shear Lane TDual combination. tandem dual + lane
        For span = 1 To Br.nspans
            For w = 0 To 14
                TDual(span, w).mpos = 0
                TDual(span, w).mneg = 0
                TDual(span, w).dflneg = 0
                TDual(span, w).dflpos = 0
                TDual(span, w).vlneg = 0
                TDual(span, w).vlpos = 0
                TDual(span, w).vrneg = 0
                TDual(span, w).vrpos = 0
                TDual(span, w).vmin = 0
                TDual(span, w).vmax = 0
            Next w
        Next span

        For span = 1 To Br.nspans + 1     'Initialize member variables
            RDualmin(span) = 0
            RDualmax(span) = 0
        Next span

        'combine two design trucks and Lane Load to get maximum Moment and axle load distance for each span
        'Lane is already there from before

        nwhls = 6             'Number of truck axles on each side of the centreline
        pwhl(1) = 8             'Front axle of first truck = 8
        pwhl(2) = 32
        pwhl(3) = 32
        pwhl(4) = 8
        pwhl(5) = 32
        pwhl(6) = 32              'wheel load is HL93, 8, 32 , 32, for each truck
        ' The gap from the first truck's rear axle to the second truck's front axle is 78 - 28 =
        ' 50 ft.
        wdist(1) = 0             'Axle positions are 0, 14, 28 and 78, 92, 106.
        wdist(2) = 14             '50' from rear axle of first truck to front axle of second truck
        wdist(3) = 28
        wdist(4) = 78
        wdist(5) = 92
        wdist(6) = 106
        wheel_loading(nwhls, pwhl, wdist, RDualmax, RDualmin, TDual) 'move both trucks via wheel loading; return max and min lane moments in TDual

        'Calculte maximum absolute shear enveloper

        For span = 1 To Br.nspans    'Designate max and min shear envelope
            For w = 0 To 14
                TDual(span, w).vmin = TDual(span, w).vrneg
                If TDual(span, w).vlneg < TDual(span, w).vmin Then TDual(span, w).vmin = TDual(span, w).vlneg
                TDual(span, w).vmax = TDual(span, w).vrpos
                If TDual(span, w).vlpos > TDual(span, w).vmax Then TDual(span, w).vmax = TDual(span, w).vlpos
            Next w
        Next span

        'Load Fatigue Design truck spaced at 30 feet with IM of 15%
        '*************************************************
        For span = 1 To Br.nspans
            For w = 0 To 14
                FTK(span, w).mpos = 0
                FTK(span, w).mneg = 0
                FTK(span, w).dflneg = 0
                FTK(span, w).dflpos = 0
                FTK(span, w).vlneg = 0
                FTK(span, w).vlpos = 0
                FTK(span, w).vrneg = 0
                FTK(span, w).vrpos = 0
                FTK(span, w).vmin = 0
                FTK(span, w).vmax = 0
            Next w
        Next span

        nwhls = 3                    'No of design truck axles each side of centreline
        pwhl(1) = 8                    'Forward and rear wheel loads (neg moment)
        pwhl(2) = 32
        pwhl(3) = 32
        wdist(1) = 0                   'First wheel at zero, then forward and rear axle spacing
        wdist(2) = 14
        ' The rear axle at 44 fixes the rear spacing at 30 ft.
        wdist(3) = 44
        wheel_loading(nwhls, pwhl, wdist, Rfmax, Rfmin, FTK) 'move wheel truck along bridge; return most positive and negative lane moments in FTK

        For span = 1 To Br.nspans    'Designate max and min shear envelope
            For w = 0 To 14
                FTK(span, w).vmin = FTK(span, w).vrneg
                If FTK(span, w).vlneg < FTK(span, w).vmin Then FTK(span, w).vmin = FTK(span, w).vlneg
                FTK(span, w).vmax = FTK(span, w).vrpos
                If FTK(span, w).vlpos > FTK(span, w).vmax Then FTK(span, w).vmax = FTK(span, w).vlpos
            Next w
        Next span

        'Increase the girder moments by 1.15 Impact factor

        For span = 1 To Br.nspans
            For w = 0 To 14
                ' EdgeFTK is taken from FTK before FTK itself is scaled, so both end up at 1.15
                ' times the raw value. Moving the FTK lines first would apply 1.15 twice to the
                ' edge values.
                EdgeFTK(span, w).mpos = FTK(span, w).mpos * 1.15
                EdgeFTK(span, w).mneg = FTK(span, w).mneg * 1.15
                FTK(span, w).mpos = FTK(span, w).mpos * 1.15
                FTK(span, w).mneg = FTK(span, w).mneg * 1.15
                FTK(span, w).vmax = FTK(span, w).vmax * 1.15
                FTK(span, w).vmin = FTK(span, w).vmin * 1.15
            Next w
        Next span
        For span = 1 To Br.nspans + 1
            Rfmax(span) = Rfmax(span) * 1.15
            Rfmin(span) = Rfmin(span) * 1.15
        Next span

        'Design truck plus lane load
        '*************************************************
        For span = 1 To Br.nspans
            For w = 0 To 14
                TKL(span, w).mpos = 0
                TKL(span, w).mneg = 0
                TKL(span, w).dflneg = 0
                TKL(span, w).dflpos = 0
                TKL(span, w).vmin = 0
                TKL(span, w).vmax = 0
            Next w
        Next span


        For span = 1 To Br.nspans                      'Trk1 plus lane in TKL
            For w = 0 To 14
                'Envelope edge values
                mpos = 1.33 * Trk1(span, w).mpos / 2 + 0.64 * Dist(span, w).mpos * edgetrib / 10
                ' Edge values take half the truck result with 1.33 impact, plus lane scaled by
                ' edgetrib/10. For example, truck 100, lane 50 and edgetrib 4 give 66.5 + 12.8 =
                ' 79.3. EdgeSTD keeps the extreme over the truck, tandem and two-truck passes.
                If mpos > EdgeSTD(span, w).mpos Then EdgeSTD(span, w).mpos = mpos
                mneg = 1.33 * Trk1(span, w).mneg / 2 + 0.64 * Dist(span, w).mneg * edgetrib / 10
                If mneg < EdgeSTD(span, w).mneg Then EdgeSTD(span, w).mneg = mneg
                vmax = 1.33 * Trk1(span, w).vmax / 2 + 0.64 * Dist(span, w).vmax * edgetrib / 10
                If vmax > EdgeSTD(span, w).vmax Then EdgeSTD(span, w).vmax = vmax
                vmin = 1.33 * Trk1(span, w).vmin / 2 + 0.64 * Dist(span, w).vmin * edgetrib / 10
                If vmin < EdgeSTD(span, w).vmin Then EdgeSTD(span, w).vmin = vmin

                'Normal load values
                TKL(span, w).mpos = 1.33 * Trk1(span, w).mpos + 0.64 * Dist(span, w).mpos
                ' Dist is read but never filled in this method, so it must already hold the lane
                ' results before this is called.
                TKL(span, w).mneg = 1.33 * Trk1(span, w).mneg + 0.64 * Dist(span, w).mneg
                TKL(span, w).vmax = 1.33 * Trk1(span, w).vmax + 0.64 * Dist(span, w).vmax
                TKL(span, w).vmin = 1.33 * Trk1(span, w).vmin + 0.64 * Dist(span, w).vmin


            Next w
        Next span

        For span = 1 To Br.nspans + 1
            'Bound the reaction

            dummy = 1.75 * (RTmax(span) + 0.64 * RDmax(span))
            If dummy > RumaxNoDynamic(span) Then RumaxNoDynamic(span) = dummy
            dummy = 1.75 * (RTmin(span) + 0.64 * RDmin(span))
            If dummy < RuminNoDynamic(span) Then RuminNoDynamic(span) = dummy

            RTmax(span) = 1.33 * RTmax(span) + 0.64 * RDmax(span) 'Added in live load reactions

            RTmin(span) = 1.33 * RTmin(span) + 0.64 * RDmin(span)

        Next span

        For span = 1 To Br.nspans
            For w = 0 To 14
                TNL(span, w).mpos = 0
                TNL(span, w).mneg = 0
                TNL(span, w).dflneg = 0
                TNL(span, w).dflpos = 0
                TNL(span, w).vmin = 0
                TNL(span, w).vmax = 0
            Next w

        Next span

        For span = 1 To Br.nspans
            For w = 0 To 14

                mpos = 1.33 * Tdm1(span, w).mpos / 2 + 0.64 * Dist(span, w).mpos * edgetrib / 10
                If mpos > EdgeSTD(span, w).mpos Then EdgeSTD(span, w).mpos = mpos
                mneg = 1.33 * Tdm1(span, w).mneg / 2 + 0.64 * Dist(span, w).mneg * edgetrib / 10
                If mneg < EdgeSTD(span, w).mneg Then EdgeSTD(span, w).mneg = mneg
                vmax = 1.33 * Tdm1(span, w).vmax / 2 + 0.64 * Dist(span, w).vmax * edgetrib / 10
                If vmax > EdgeSTD(span, w).vmax Then EdgeSTD(span, w).vmax = vmax
                vmin = 1.33 * Tdm1(span, w).vmin / 2 + 0.64 * Dist(span, w).vmin * edgetrib / 10
                If vmin < EdgeSTD(span, w).vmin Then EdgeSTD(span, w).vmin = vmin

                'Normal load values
                TNL(span, w).mpos = 1.33 * Tdm1(span, w).mpos + 0.64 * Dist(span, w).mpos
                TNL(span, w).mneg = 1.33 * Tdm1(span, w).mneg + 0.64 * Dist(span, w).mneg
                TNL(span, w).vmax = 1.33 * Tdm1(span, w).vmax + 0.64 * Dist(span, w).vmax
                TNL(span, w).vmin = 1.33 * Tdm1(span, w).vmin + 0.64 * Dist(span, w).vmin
            Next w
        Next span

        For span = 1 To Br.nspans + 1

            'Bound the reaction

            dummy = 1.75 * (RTdmax(span) + 0.64 * RDmax(span))
            If dummy > RumaxNoDynamic(span) Then RumaxNoDynamic(span) = dummy
            dummy = 1.75 * (RTdmin(span) + 0.64 * RDmin(span))
            If dummy < RuminNoDynamic(span) Then RuminNoDynamic(span) = dummy

            RTdmax(span) = 1.33 * RTdmax(span) + 0.64 * RDmax(span) 'Added in live load reactions

            RTdmin(span) = 1.33 * RTdmin(span) + 0.64 * RDmin(span)

        Next span

        'NO TDual for fatigue, as TDual is only important at maximum shear. Fatigue is when the truck is in the center of the girders, which tandem dual does not do.

        'Initialize member variables for all real design cuts
        For span = 1 To Br.nspans
            For w = 0 To 14
                DTL(span, w).mpos = 0
                DTL(span, w).mneg = 0
                DTL(span, w).dflneg = 0
                DTL(span, w).dflpos = 0
                DTL(span, w).vmin = 0
                DTL(span, w).vmax = 0
            Next w
        Next span

        For span = 1 To Br.nspans                   'No DL in TDual
            For w = 0 To 14


                ' The 0.9 factor covers both truck and lane. For this combination only negative
                ' moment and shear are formed, and DTL mpos stays zero.
                mneg = 0.9 * (1.33 * TDual(span, w).mneg / 2 + 0.64 * Dist(span, w).mneg * edgetrib / 10)
                If mneg < EdgeSTD(span, w).mneg Then EdgeSTD(span, w).mneg = mneg
                DTL(span, w).mneg = 0.9 * (1.33 * TDual(span, w).mneg + 0.64 * Dist(span, w).mneg)
                DTL(span, w).vmax = 0.9 * (1.33 * TDual(span, w).vmax + 0.64 * Dist(span, w).vmax)
                DTL(span, w).vmin = 0.9 * (1.33 * TDual(span, w).vmin + 0.64 * Dist(span, w).vmin)
            Next w
        Next span
        'only add one dual plus lane to reaction when more than one span exists
        If Br.nspans > 1 Then
            For span = 2 To Br.nspans
                ' 1.575 is 0.9*1.75, with no 1.33 impact. This line must run before the next one
                ' replaces RDualmax with its factored value.
                dummy = 1.575 * (RDualmax(span) + 0.64 * RDmax(span))
                If dummy > RumaxNoDynamic(span) Then RumaxNoDynamic(span) = dummy
                RDualmax(span) = 0.9 * (1.33 * RDualmax(span) + 0.64 * RDmax(span))
            Next span
        End If

        'Initialize member variables for all real design cuts and add it to the cases
        For span = 1 To Br.nspans
            For w = 0 To 14
                HL93(span, w).mpos = 0
                HL93(span, w).mneg = 0
                HL93(span, w).dflneg = 0
                HL93(span, w).dflpos = 0
                HL93(span, w).vmin = 0
                HL93(span, w).vmax = 0
            Next w
        Next span

        ' Positive moment comes only from TKL and TNL. Negative moment also takes DTL, and shear
        ' takes TKL and TNL.
        For span = 1 To Br.nspans                               'HL93 is combination of TKL, TNL, DTL.
            For w = 0 To 14
                If TKL(span, w).mpos > HL93(span, w).mpos Then HL93(span, w).mpos = TKL(span, w).mpos
                If TNL(span, w).mpos > HL93(span, w).mpos Then HL93(span, w).mpos = TNL(span, w).mpos
                If TKL(span, w).mneg < HL93(span, w).mneg Then HL93(span, w).mneg = TKL(span, w).mneg
                If TNL(span, w).mneg < HL93(span, w).mneg Then HL93(span, w).mneg = TNL(span, w).mneg
                If DTL(span, w).mneg < HL93(span, w).mneg Then HL93(span, w).mneg = DTL(span, w).mneg
                If TKL(span, w).vmax > HL93(span, w).vmax Then HL93(span, w).vmax = TKL(span, w).vmax
                If TNL(span, w).vmax > HL93(span, w).vmax Then HL93(span, w).vmax = TNL(span, w).vmax
                If TKL(span, w).vmin < HL93(span, w).vmin Then HL93(span, w).vmin = TKL(span, w).vmin
                If TNL(span, w).vmin < HL93(span, w).vmin Then HL93(span, w).vmin = TNL(span, w).vmin

            Next w
        Next span

        For span = 1 To Br.nspans + 1
            ' With a zero start, the max envelope is never below zero and the min envelope never
            ' above it.
            RHL93max(span) = 0
            RHL93min(span) = 0
        Next span

        For span = 1 To Br.nspans + 1
            If RTmax(span) > RHL93max(span) Then RHL93max(span) = RTmax(span)
            If RTmin(span) < RHL93min(span) Then RHL93min(span) = RTmin(span)

            If RTdmax(span) > RHL93max(span) Then RHL93max(span) = RTdmax(span)
            If RTdmin(span) < RHL93min(span) Then RHL93min(span) = RTdmin(span)
            ' Only interior supports take the two-truck reaction, matching the supports factored
            ' above.
            If span > 1 And span < Br.nspans + 1 Then
                If RDualmax(span) > RHL93max(span) Then RHL93max(span) = RDualmax(span)
            End If

            'Store girder reactions from Vslab analysis and add truck and lane Reaction

            Rumax(span) = 1.75 * RHL93max(span)
            Rumin(span) = 1.75 * RHL93min(span)

        Next span
    End Sub


    ''' <summary>
    ''' Index 0 to 15 gives 1.75 - 0.05*index, so index 3 gives 1.6. Any other index returns 0.
    ''' </summary>
    Function get_LoadFactor(ByVal LFIndex) As Single

        Select Case LFIndex
            Case 0
                get_LoadFactor = 1.75
            Case 1
                get_LoadFactor = 1.7
            Case 2
                get_LoadFactor = 1.65
            Case 3
                get_LoadFactor = 1.6
            Case 4
                get_LoadFactor = 1.55
            Case 5
                get_LoadFactor = 1.5
            Case 6
                get_LoadFactor = 1.45
            Case 7
                get_LoadFactor = 1.4
            Case 8
                get_LoadFactor = 1.35
            Case 9
                get_LoadFactor = 1.3
            Case 10
                get_LoadFactor = 1.25
            Case 11
                get_LoadFactor = 1.2
            Case 12
                get_LoadFactor = 1.15
            Case 13
                get_LoadFactor = 1.1
            Case 14
                get_LoadFactor = 1.05
            Case 15
                get_LoadFactor = 1
        End Select

    End Function

End Module

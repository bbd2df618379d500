' Builds load effects at 15 points (indices 0 to 14) in each bridge span and folds them into
' design envelopes. FindSpecialVehicleLoading runs each special vehicle through wheel_loading,
' amplifies the results and fills SVLoading, EdgeSV, the reaction arrays and their running
' extremes. FindDesignLoading then reads SVLoading and EdgeSV, along with dead-load, line-load,
' HL93 and edge-truck arrays, to fill the interior and edge arrays DE_I_LS and DE_E_LS and to set
' WheelMax. FindDeflection combines truck and distributed deflections into LiveDfl and rescales
' DeadDfl in place. All state is module-level and shared, so FindSpecialVehicleLoading must run
' before FindDesignLoading for the vehicle terms to be current.
Option Strict Off
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Module Module1


    ''' <summary>
    ''' Computes each special vehicle's moment and shear envelope at every point, its edge-strip
    ''' share and its support reaction extremes, and keeps running maxima and minima across
    ''' vehicles. SVSummary, SVRmaxSum and SVRminSum start at zero, so a positive envelope never
    ''' ends below zero and a negative one never ends above it. Rumax, Rumin, RumaxNoDynamic and
    ''' RuminNoDynamic are only compared against here and are not zeroed, so the caller sets their
    ''' starting values.
    ''' </summary>
    Public Sub FindSpecialVehicleLoading()
        Dim i, j, k As Integer
        Dim RMin(21), RMax(21) As Single
        Dim DynL, DummySVR, RuFactor As Single
        ' wheel_loading fills SumLoad for one vehicle at a time. Its bounds hold spans 1 to 10 and
        ' points 0 to 14, so a Br.nspans above 10 falls outside it.
        Dim SumLoad(10, 15) As Load_Summary

        ' Index 0 is cleared along with vehicles 1 to Br.SVnum, although only index 1 onward is
        ' filled below.
        For k = 0 To Br.SVnum
            For j = 1 To Br.nspans
                For i = 0 To 14
                    SVLoading(k, j, i).mpos = 0
                    SVLoading(k, j, i).mneg = 0
                    SVLoading(k, j, i).vlneg = 0
                    SVLoading(k, j, i).vlpos = 0
                    SVLoading(k, j, i).vrneg = 0
                    SVLoading(k, j, i).vrpos = 0
                    SVLoading(k, j, i).vmin = 0
                    SVLoading(k, j, i).vmax = 0
                    EdgeSV(k, j, i).mpos = 0
                    EdgeSV(k, j, i).mneg = 0
                    EdgeSV(k, j, i).vmax = 0
                    EdgeSV(k, j, i).vmin = 0
                Next
            Next
            ' Reactions have one more entry than spans: one per support, from 1 to Br.nspans + 1.
            For j = 1 To Br.nspans + 1
                SVRmax(k, j) = 0
                SVRmin(k, j) = 0
            Next
        Next


        For j = 1 To Br.nspans + 1
            SVRmaxSum(j) = 0
            SVRminSum(j) = 0
        Next


        For j = 1 To Br.nspans
            For i = 0 To 14
                SVSummary(j, i).mpos = 0
                SVSummary(j, i).mneg = 0
                SVSummary(j, i).dflneg = 0
                SVSummary(j, i).dflpos = 0
                SVSummary(j, i).vlneg = 0
                SVSummary(j, i).vlpos = 0
                SVSummary(j, i).vrneg = 0
                SVSummary(j, i).vrpos = 0
                SVSummary(j, i).vmax = 0
                SVSummary(j, i).vmin = 0
            Next
        Next

        ' Each vehicle starts from a zeroed SumLoad, RMax and RMin, so nothing from the previous
        ' vehicle carries into this one's results.
        For k = 1 To Br.SVnum
            For j = 1 To Br.nspans
                For i = 0 To 14
                    SumLoad(j, i).mpos = 0
                    SumLoad(j, i).mneg = 0
                    SumLoad(j, i).vlneg = 0
                    SumLoad(j, i).vlpos = 0
                    SumLoad(j, i).vrneg = 0
                    SumLoad(j, i).vrpos = 0
                    SumLoad(j, i).vmax = 0
                    SumLoad(j, i).vmin = 0
                Next
            Next
            For j = 1 To Br.nspans + 1
                RMax(j) = 0
                RMin(j) = 0
            Next
            ' The module-level nwhls, pwhl and wdist are overwritten with this vehicle's wheel
            ' data before the call. Afterward they still hold the last vehicle's values.
            nwhls = SV(k).nwhls
            For i = 1 To nwhls
                pwhl(i) = SV(k).pwhl(i)
                wdist(i) = SV(k).wdist(i)
            Next
            'Call the loading function to calculate moments and shears
            'at the various specified points.  Results are put into summary
            'variables at each of these points.
            wheel_loading(nwhls, pwhl, wdist, RMax, RMin, SumLoad)
            ' Collapses left and right shears into one envelope. For example, vrneg -3, vlneg -5,
            ' vrpos 4 and vlpos 2 give vmin -5 and vmax 4.
            For j = 1 To Br.nspans
                For i = 0 To 14
                    SumLoad(j, i).vmin = SumLoad(j, i).vrneg
                    If SumLoad(j, i).vlneg < SumLoad(j, i).vmin Then SumLoad(j, i).vmin = SumLoad(j, i).vlneg
                    SumLoad(j, i).vmax = SumLoad(j, i).vrpos
                    If SumLoad(j, i).vlpos > SumLoad(j, i).vmax Then SumLoad(j, i).vmax = SumLoad(j, i).vlpos
                Next
            Next
            ' When SV(k).Lane is True, 0.64 times the Dist envelope is added to each effect;
            ' otherwise only the wheel effects count.
            If SV(k).Lane = True Then
                DynL = 0.64
            Else
                DynL = 0
            End If
            For j = 1 To Br.nspans
                For i = 0 To 14
                    ' Edge values take half the amplified wheel effect plus the Dist share scaled
                    ' by edgetrib / 10. With SumLoad.mpos 30, Dist.mpos 10, edgetrib 5 and Lane
                    ' on, this gives 1.33*30/2 + 0.64*10*5/10 = 19.95 + 3.2 = 23.15, against
                    ' 1.33*30 + 0.64*10 = 46.3 for the full SVLoading value.
                    EdgeSV(k, j, i).mpos = 1.33 * SumLoad(j, i).mpos / 2 + DynL * Dist(j, i).mpos * edgetrib / 10
                    EdgeSV(k, j, i).mneg = 1.33 * SumLoad(j, i).mneg / 2 + DynL * Dist(j, i).mneg * edgetrib / 10
                    EdgeSV(k, j, i).vmax = 1.33 * SumLoad(j, i).vmax / 2 + DynL * Dist(j, i).vmax * edgetrib / 10
                    EdgeSV(k, j, i).vmin = 1.33 * SumLoad(j, i).vmin / 2 + DynL * Dist(j, i).vmin * edgetrib / 10

                    SVLoading(k, j, i).mpos = 1.33 * SumLoad(j, i).mpos + DynL * Dist(j, i).mpos
                    SVLoading(k, j, i).mneg = 1.33 * SumLoad(j, i).mneg + DynL * Dist(j, i).mneg
                    SVLoading(k, j, i).vmax = 1.33 * SumLoad(j, i).vmax + DynL * Dist(j, i).vmax
                    SVLoading(k, j, i).vmin = 1.33 * SumLoad(j, i).vmin + DynL * Dist(j, i).vmin
                Next
            Next


            ' SVSummary keeps the extreme over all vehicles processed so far, without load
            ' factors.
            For j = 1 To Br.nspans
                For i = 0 To 14
                    If SVLoading(k, j, i).vmin < SVSummary(j, i).vmin Then SVSummary(j, i).vmin = SVLoading(k, j, i).vmin
                    If SVLoading(k, j, i).vmax > SVSummary(j, i).vmax Then SVSummary(j, i).vmax = SVLoading(k, j, i).vmax
                    If SVLoading(k, j, i).mneg < SVSummary(j, i).mneg Then SVSummary(j, i).mneg = SVLoading(k, j, i).mneg
                    If SVLoading(k, j, i).mpos > SVSummary(j, i).mpos Then SVSummary(j, i).mpos = SVLoading(k, j, i).mpos
                Next
            Next

            ' Reactions get the same 1.33 and DynL treatment, with RDmax and RDmin as the added
            ' terms. SVRmaxSum and SVRminSum track unfactored extremes, while Rumax and Rumin
            ' track extremes after each vehicle's strength factor.
            For j = 1 To Br.nspans + 1
                ' The factor depends only on the vehicle, so it is the same for every support j.
                RuFactor = get_LoadFactor(SV(k).strength)
                SVRmax(k, j) = 1.33 * RMax(j) + DynL * RDmax(j)
                SVRmin(k, j) = 1.33 * RMin(j) + DynL * RDmin(j)
                If SVRmax(k, j) > SVRmaxSum(j) Then SVRmaxSum(j) = SVRmax(k, j)
                If SVRmin(k, j) < SVRminSum(j) Then SVRminSum(j) = SVRmin(k, j)
                ' DummySVR drops the 1.33 on the wheel reaction. For example, RMax 50, RDmax 10,
                ' Lane on and a factor of 1.35 give 1.35*(50+6.4) = 76.14 here, against
                ' 1.35*(66.5+6.4) = 98.415 for Rumax.
                DummySVR = RuFactor * (RMax(j) + DynL * RDmax(j))
                If DummySVR > RumaxNoDynamic(j) Then RumaxNoDynamic(j) = DummySVR
                DummySVR = RuFactor * (RMin(j) + DynL * RDmin(j))
                If DummySVR < RuminNoDynamic(j) Then RuminNoDynamic(j) = DummySVR
                If RuFactor * SVRmax(k, j) > Rumax(j) Then Rumax(j) = RuFactor * SVRmax(k, j)
                If RuFactor * SVRmin(k, j) < Rumin(j) Then Rumin(j) = RuFactor * SVRmin(k, j)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Sets LiveDfl to whichever of two live deflection cases has the larger magnitude, and
    ''' converts DeadDfl in place by 12 / Br.Ed. Because DeadDfl is rescaled where it sits, each
    ''' call needs freshly computed dead deflections, or the factor is applied twice.
    ''' </summary>
    Public Sub FindDeflection()
        Dim i, j As Integer
        Dim length, El As Single

        Dim DF3, DF2 As Single
        ' Each case is divided by El * length, where length is Br.Bwidth / Br.NL.
        length = Br.Bwidth / Br.NL
        El = Br.El

        For j = 1 To Br.nspans
            For i = 0 To 14
                ' DF3 is 12 * 1.33 (15.96) times Trk1 alone. DF2 uses Trk1 at 0.3325 (1.33 * 0.25)
                ' plus 0.64 of Dist. For example, Trk1 -2, Dist -1 and El*length 10 give DF3 =
                ' -3.192 and DF2 = 12*(-0.665 - 0.64)/10 = -1.566, so DF3 is kept.
                DF3 = 15.96 * (Trk1(j, i).dflneg) / (El * length)
                DF2 = 12 * (0.3325 * Trk1(j, i).dflneg + 0.64 * Dist(j, i).dflneg) / (El * length)
                LiveDfl(j, i) = DF3
                ' On a tie DF3 is kept, because only a strictly larger DF2 replaces it. The sign
                ' of the kept value is preserved.
                If Abs(DF3) < Abs(DF2) Then
                    LiveDfl(j, i) = DF2
                End If
            Next
        Next
        ' Dead deflection divides by Br.Ed in place of Br.El.
        El = Br.Ed
        'dead load deflection is converted into inches

        For j = 1 To Br.nspans
            For i = 0 To 14
                DeadDfl(j, i) = 12 * DeadDfl(j, i) / El
            Next
        Next
    End Sub
    ''' <summary>
    ''' Fills the interior array DE_I_LS, then the edge array DE_E_LS, point by point. It writes
    ''' factored moments and shears (Mu, Vu), service moments (Ms) and fatigue moments (Mf), then
    ''' sets WheelMax. Each value is built from dead load, rail and wearing-surface weights,
    ''' optional line loads and the governing vehicle, so SVLoading, EdgeSV, HL93, EdgeSTD, FTK,
    ''' EdgeFTK, Dist, DeadM and DeadV must already be filled.
    ''' </summary>
    Public Sub FindDesignLoading()
        Dim i, j, k As Integer
        Dim ISRailFactor, ISFWS, ISSVLF, ISTruckLoadFactor As Single
        Dim ESRailFactor, ESFWS, ESSVLF, ESTruckLoadFactor As Single
        Dim M3neg As Single, M3pos As Single
        Dim M1neg As Single, M1pos As Single, V1min As Single, V1max As Single
        ' The percentage Br.RailBar splits the rail weight: the interior share is the remaining
        ' fraction of twice Br.rail over Br.Bwidth. For example, RailBar 40, rail 500 and Bwidth
        ' 40 give 0.6 * 1.0 / 40 = 0.015.
        ISRailFactor = (1 - Br.RailBar / 100) * (2 * Br.rail / 1000) / Br.Bwidth
        ISFWS = Br.fws / 1000
        ' ISSVLF factors only the line load; each vehicle uses its own factor below.
        ISSVLF = get_LoadFactor(Br.ISLF)
        For j = 1 To Br.nspans
            For i = 0 To 14

                ' Dead load has a single sign, so positive and negative start equal. 1.25 applies
                ' to the slab and rails and 1.5 to the wearing surface. Kips become pounds, as the
                ' line and vehicle terms below are.
                DE_I_LS(j, i).Mupos = 1000 * (1.25 * (DeadM(j, i) + ISRailFactor * Dist(j, i).mfull) + 1.5 * ISFWS * Dist(j, i).mfull)
                DE_I_LS(j, i).Muneg = 1000 * (1.25 * (DeadM(j, i) + ISRailFactor * Dist(j, i).mfull) + 1.5 * ISFWS * Dist(j, i).mfull)
                DE_I_LS(j, i).Vumax = 1000 * (1.25 * (DeadV(j, i) + ISRailFactor * Dist(j, i).vfull) + 1.5 * ISFWS * Dist(j, i).vfull)
                DE_I_LS(j, i).Vumin = 1000 * (1.25 * (DeadV(j, i) + ISRailFactor * Dist(j, i).vfull) + 1.5 * ISFWS * Dist(j, i).vfull)

                DE_I_LS(j, i).Mspos = 1000 * (DeadM(j, i) + ISRailFactor * Dist(j, i).mfull + ISFWS * Dist(j, i).mfull)
                DE_I_LS(j, i).Msneg = 1000 * (DeadM(j, i) + ISRailFactor * Dist(j, i).mfull + ISFWS * Dist(j, i).mfull)


                ' Fatigue moments are the dead and superimposed loads plus FTK divided by
                ' fatiguewidth, with 1.75 or 0.8 chosen by Br.DE_Fatigue. A value of 0 zeroes
                ' them, and any other value leaves them unassigned in this pass.
                If Br.DE_Fatigue = 0 Then
                    DE_I_LS(j, i).Mfpos = 0
                    DE_I_LS(j, i).Mfneg = 0

                ElseIf Br.DE_Fatigue = 1 Then
                    'for the replaceable wearing surface, overload factor is 1.75/fw
                    DE_I_LS(j, i).Mfpos = 1000 * (DeadM(j, i) + ISRailFactor * Dist(j, i).mfull + ISFWS * Dist(j, i).mfull + 1.75 * FTK(j, i).mpos / fatiguewidth)
                    DE_I_LS(j, i).Mfneg = 1000 * (DeadM(j, i) + ISRailFactor * Dist(j, i).mfull + ISFWS * Dist(j, i).mfull + 1.75 * FTK(j, i).mneg / fatiguewidth)

                ElseIf Br.DE_Fatigue = 2 Then
                    'for the latex overlay
                    DE_I_LS(j, i).Mfpos = 1000 * (DeadM(j, i) + ISRailFactor * Dist(j, i).mfull + ISFWS * Dist(j, i).mfull + 0.8 * FTK(j, i).mpos / fatiguewidth)
                    DE_I_LS(j, i).Mfneg = 1000 * (DeadM(j, i) + ISRailFactor * Dist(j, i).mfull + ISFWS * Dist(j, i).mfull + 0.8 * FTK(j, i).mneg / fatiguewidth)

                End If

                ' With ISFullLoad, the line load uses the full-span effects (mfull, vfull) for
                ' both signs. Otherwise each sign takes its own envelope value, so negative totals
                ' pick up the negative envelope.
                If Br.DE_ISLine = True Then
                    If Br.ISFullLoad = True Then
                        DE_I_LS(j, i).Mupos = DE_I_LS(j, i).Mupos + ISSVLF * Br.ISLineLoad * Dist(j, i).mfull
                        DE_I_LS(j, i).Muneg = DE_I_LS(j, i).Muneg + ISSVLF * Br.ISLineLoad * Dist(j, i).mfull
                        DE_I_LS(j, i).Vumax = DE_I_LS(j, i).Vumax + ISSVLF * Br.ISLineLoad * Dist(j, i).vfull
                        DE_I_LS(j, i).Vumin = DE_I_LS(j, i).Vumin + ISSVLF * Br.ISLineLoad * Dist(j, i).vfull

                        DE_I_LS(j, i).Mspos = DE_I_LS(j, i).Mspos + Br.ISLineLoad * Dist(j, i).mfull
                        DE_I_LS(j, i).Msneg = DE_I_LS(j, i).Msneg + Br.ISLineLoad * Dist(j, i).mfull
                        DE_I_LS(j, i).Mfpos = DE_I_LS(j, i).Mfpos + Br.ISLineLoad * Dist(j, i).mfull
                        DE_I_LS(j, i).Mfneg = DE_I_LS(j, i).Mfneg + Br.ISLineLoad * Dist(j, i).mfull
                    Else
                        DE_I_LS(j, i).Mupos = DE_I_LS(j, i).Mupos + ISSVLF * Br.ISLineLoad * Dist(j, i).mpos
                        DE_I_LS(j, i).Muneg = DE_I_LS(j, i).Muneg + ISSVLF * Br.ISLineLoad * Dist(j, i).mneg
                        DE_I_LS(j, i).Vumax = DE_I_LS(j, i).Vumax + ISSVLF * Br.ISLineLoad * Dist(j, i).vmax
                        DE_I_LS(j, i).Vumin = DE_I_LS(j, i).Vumin + ISSVLF * Br.ISLineLoad * Dist(j, i).vmin
                        DE_I_LS(j, i).Mspos = DE_I_LS(j, i).Mspos + Br.ISLineLoad * Dist(j, i).mpos
                        DE_I_LS(j, i).Msneg = DE_I_LS(j, i).Msneg + Br.ISLineLoad * Dist(j, i).mneg
                        DE_I_LS(j, i).Mfpos = DE_I_LS(j, i).Mfpos + Br.ISLineLoad * Dist(j, i).mpos
                        DE_I_LS(j, i).Mfneg = DE_I_LS(j, i).Mfneg + Br.ISLineLoad * Dist(j, i).mneg
                    End If
                End If

                ' The vehicle extremes start at zero, so a vehicle can only push a minimum down or
                ' a maximum up. With neither HL93 nor special vehicles selected, nothing is added.
                V1min = 0
                V1max = 0
                M1pos = 0
                M1neg = 0
                M3pos = 0
                M3neg = 0
                ' M1 is the factored envelope and M3 the unfactored one, and they can come from
                ' different vehicles. For example, HL93 mpos 20 gives 35 after 1.75, while a
                ' special vehicle with mpos 30 and a factor of 1.35 gives 40.5; so M1pos = 40.5
                ' and M3pos = 30.
                If Br.DE_HL93 = True Then
                    ISTruckLoadFactor = 1.75
                    If ISTruckLoadFactor * HL93(j, i).vmin < V1min Then V1min = ISTruckLoadFactor * HL93(j, i).vmin
                    If ISTruckLoadFactor * HL93(j, i).vmax > V1max Then V1max = ISTruckLoadFactor * HL93(j, i).vmax
                    If ISTruckLoadFactor * HL93(j, i).mneg < M1neg Then M1neg = ISTruckLoadFactor * HL93(j, i).mneg
                    If ISTruckLoadFactor * HL93(j, i).mpos > M1pos Then M1pos = ISTruckLoadFactor * HL93(j, i).mpos

                    If HL93(j, i).mneg < M3neg Then M3neg = HL93(j, i).mneg
                    If HL93(j, i).mpos > M3pos Then M3pos = HL93(j, i).mpos

                End If

                If Br.DE_SV = True Then
                    For k = 1 To Br.SVnum
                        ISTruckLoadFactor = get_LoadFactor(SV(k).strength)
                        If ISTruckLoadFactor * SVLoading(k, j, i).vmin < V1min Then V1min = ISTruckLoadFactor * SVLoading(k, j, i).vmin
                        If ISTruckLoadFactor * SVLoading(k, j, i).vmax > V1max Then V1max = ISTruckLoadFactor * SVLoading(k, j, i).vmax
                        If ISTruckLoadFactor * SVLoading(k, j, i).mneg < M1neg Then M1neg = ISTruckLoadFactor * SVLoading(k, j, i).mneg
                        If ISTruckLoadFactor * SVLoading(k, j, i).mpos > M1pos Then M1pos = ISTruckLoadFactor * SVLoading(k, j, i).mpos
                        If SVLoading(k, j, i).mneg < M3neg Then M3neg = SVLoading(k, j, i).mneg
                        If SVLoading(k, j, i).mpos > M3pos Then M3pos = SVLoading(k, j, i).mpos
                    Next
                End If
                ' The governing vehicle result is scaled by 1000 and spread over IS_Width. Fatigue
                ' moments get no vehicle term here, because FTK is already in them.
                DE_I_LS(j, i).Mupos = DE_I_LS(j, i).Mupos + 1000 * M1pos / IS_Width
                DE_I_LS(j, i).Muneg = DE_I_LS(j, i).Muneg + 1000 * M1neg / IS_Width
                DE_I_LS(j, i).Vumax = DE_I_LS(j, i).Vumax + 1000 * V1max / IS_Width
                DE_I_LS(j, i).Vumin = DE_I_LS(j, i).Vumin + 1000 * V1min / IS_Width

                DE_I_LS(j, i).Mspos = DE_I_LS(j, i).Mspos + 1000 * M3pos / IS_Width
                DE_I_LS(j, i).Msneg = DE_I_LS(j, i).Msneg + 1000 * M3neg / IS_Width

                ' Only the moments are multiplied by 12 and DErFactor; the Vu shears stay as
                ' computed.
                DE_I_LS(j, i).Mupos = DE_I_LS(j, i).Mupos * 12 * DErFactor
                DE_I_LS(j, i).Muneg = DE_I_LS(j, i).Muneg * 12 * DErFactor
                DE_I_LS(j, i).Mspos = DE_I_LS(j, i).Mspos * 12 * DErFactor
                DE_I_LS(j, i).Msneg = DE_I_LS(j, i).Msneg * 12 * DErFactor
                DE_I_LS(j, i).Mfpos = DE_I_LS(j, i).Mfpos * 12 * DErFactor
                DE_I_LS(j, i).Mfneg = DE_I_LS(j, i).Mfneg * 12 * DErFactor

            Next
        Next
        ' The edge strip carries the interior rail share plus Br.RailBar percent of one Br.rail
        ' over ES_Width, e.g. 0.015 + 0.4 * 0.5 / 5 = 0.055 with ES_Width 5. The wearing surface
        ' is scaled by edgetrib / ES_Width.
        ESRailFactor = ISRailFactor + Br.RailBar / 100 * (Br.rail / 1000) / ES_Width
        ESFWS = Br.fws / 1000 * edgetrib / ES_Width

        ESSVLF = get_LoadFactor(Br.ESLF)
        For j = 1 To Br.nspans
            For i = 0 To 14
                If j = 2 Then
                    j = 2
                End If


                ' Same dead-load build as the interior strip, using the edge rail and
                ' wearing-surface factors.
                DE_E_LS(j, i).Mupos = 1000 * (1.25 * (DeadM(j, i) + ESRailFactor * Dist(j, i).mfull) + 1.5 * ESFWS * Dist(j, i).mfull)
                DE_E_LS(j, i).Muneg = 1000 * (1.25 * (DeadM(j, i) + ESRailFactor * Dist(j, i).mfull) + 1.5 * ESFWS * Dist(j, i).mfull)
                DE_E_LS(j, i).Vumax = 1000 * (1.25 * (DeadV(j, i) + ESRailFactor * Dist(j, i).vfull) + 1.5 * ESFWS * Dist(j, i).vfull)
                DE_E_LS(j, i).Vumin = 1000 * (1.25 * (DeadV(j, i) + ESRailFactor * Dist(j, i).vfull) + 1.5 * ESFWS * Dist(j, i).vfull)

                DE_E_LS(j, i).Mspos = 1000 * (DeadM(j, i) + ESRailFactor * Dist(j, i).mfull + ESFWS * Dist(j, i).mfull)
                DE_E_LS(j, i).Msneg = 1000 * (DeadM(j, i) + ESRailFactor * Dist(j, i).mfull + ESFWS * Dist(j, i).mfull)

                If Br.DE_Fatigue = 0 Then
                    DE_E_LS(j, i).Mfpos = 0
                    DE_E_LS(j, i).Mfneg = 0

                ElseIf Br.DE_Fatigue = 1 Then
                    'for the replaceable wearing surface
                    DE_E_LS(j, i).Mfpos = 1000 * (DeadM(j, i) + ESRailFactor * Dist(j, i).mfull + ESFWS * Dist(j, i).mfull + 1.75 * EdgeFTK(j, i).mpos / fatiguewidth)
                    DE_E_LS(j, i).Mfneg = 1000 * (DeadM(j, i) + ESRailFactor * Dist(j, i).mfull + ESFWS * Dist(j, i).mfull + 1.75 * EdgeFTK(j, i).mneg / fatiguewidth)

                ElseIf Br.DE_Fatigue = 2 Then
                    DE_E_LS(j, i).Mfpos = 1000 * (DeadM(j, i) + ESRailFactor * Dist(j, i).mfull + ESFWS * Dist(j, i).mfull + 0.8 * EdgeFTK(j, i).mpos / fatiguewidth)
                    DE_E_LS(j, i).Mfneg = 1000 * (DeadM(j, i) + ESRailFactor * Dist(j, i).mfull + ESFWS * Dist(j, i).mfull + 0.8 * EdgeFTK(j, i).mneg / fatiguewidth)

                End If

                If Br.DE_ESLine = True Then
                    If Br.ESFullLoad = True Then
                        DE_E_LS(j, i).Mupos = DE_E_LS(j, i).Mupos + ESSVLF * Br.ESLineLoad * Dist(j, i).mfull
                        DE_E_LS(j, i).Muneg = DE_E_LS(j, i).Muneg + ESSVLF * Br.ESLineLoad * Dist(j, i).mfull
                        DE_E_LS(j, i).Vumax = DE_E_LS(j, i).Vumax + ESSVLF * Br.ESLineLoad * Dist(j, i).vfull
                        DE_E_LS(j, i).Vumin = DE_E_LS(j, i).Vumin + ESSVLF * Br.ESLineLoad * Dist(j, i).vfull
                        DE_E_LS(j, i).Mspos = DE_E_LS(j, i).Mspos + Br.ESLineLoad * Dist(j, i).mfull
                        DE_E_LS(j, i).Msneg = DE_E_LS(j, i).Msneg + Br.ESLineLoad * Dist(j, i).mfull
                        DE_E_LS(j, i).Mfpos = DE_E_LS(j, i).Mfpos + Br.ESLineLoad * Dist(j, i).mfull
                        DE_E_LS(j, i).Mfneg = DE_E_LS(j, i).Mfneg + Br.ESLineLoad * Dist(j, i).mfull
                    Else
                        DE_E_LS(j, i).Mupos = DE_E_LS(j, i).Mupos + ESSVLF * Br.ESLineLoad * Dist(j, i).mpos
                        DE_E_LS(j, i).Muneg = DE_E_LS(j, i).Muneg + ESSVLF * Br.ESLineLoad * Dist(j, i).mneg
                        DE_E_LS(j, i).Vumax = DE_E_LS(j, i).Vumax + ESSVLF * Br.ESLineLoad * Dist(j, i).vmax
                        DE_E_LS(j, i).Vumin = DE_E_LS(j, i).Vumin + ESSVLF * Br.ESLineLoad * Dist(j, i).vmin
                        DE_E_LS(j, i).Mspos = DE_E_LS(j, i).Mspos + Br.ESLineLoad * Dist(j, i).mpos
                        DE_E_LS(j, i).Msneg = DE_E_LS(j, i).Msneg + Br.ESLineLoad * Dist(j, i).mneg
                        DE_E_LS(j, i).Mfpos = DE_E_LS(j, i).Mfpos + Br.ESLineLoad * Dist(j, i).mpos
                        DE_E_LS(j, i).Mfneg = DE_E_LS(j, i).Mfneg + Br.ESLineLoad * Dist(j, i).mneg
                    End If
                End If

                ' An extra edge dead line load Br.ESDL is added over the full span. It is factored
                ' by 1.25 for strength and left unfactored for service and fatigue.
                If Br.DE_ESDeadLine = True Then
                    DE_E_LS(j, i).Mupos = DE_E_LS(j, i).Mupos + 1.25 * Br.ESDL * Dist(j, i).mfull
                    DE_E_LS(j, i).Muneg = DE_E_LS(j, i).Muneg + 1.25 * Br.ESDL * Dist(j, i).mfull
                    DE_E_LS(j, i).Vumax = DE_E_LS(j, i).Vumax + 1.25 * Br.ESDL * Dist(j, i).vfull
                    DE_E_LS(j, i).Vumin = DE_E_LS(j, i).Vumin + 1.25 * Br.ESDL * Dist(j, i).vfull
                    DE_E_LS(j, i).Mspos = DE_E_LS(j, i).Mspos + Br.ESDL * Dist(j, i).mfull
                    DE_E_LS(j, i).Msneg = DE_E_LS(j, i).Msneg + Br.ESDL * Dist(j, i).mfull
                    DE_E_LS(j, i).Mfpos = DE_E_LS(j, i).Mfpos + Br.ESDL * Dist(j, i).mfull
                    DE_E_LS(j, i).Mfneg = DE_E_LS(j, i).Mfneg + Br.ESDL * Dist(j, i).mfull
                End If

                V1min = 0
                V1max = 0
                M1pos = 0
                M1neg = 0
                M3pos = 0
                M3neg = 0
                ' Br.DE_NoESVehicle removes every vehicle term from the edge strip, leaving the
                ' zeros set above.
                If Br.DE_NoESVehicle = False Then
                    If Br.DE_HL93 = True Then
                        ESTruckLoadFactor = 1.75
                        If ESTruckLoadFactor * EdgeSTD(j, i).vmin < V1min Then V1min = ESTruckLoadFactor * EdgeSTD(j, i).vmin
                        If ESTruckLoadFactor * EdgeSTD(j, i).vmax > V1max Then V1max = ESTruckLoadFactor * EdgeSTD(j, i).vmax
                        If ESTruckLoadFactor * EdgeSTD(j, i).mneg < M1neg Then M1neg = ESTruckLoadFactor * EdgeSTD(j, i).mneg
                        If ESTruckLoadFactor * EdgeSTD(j, i).mpos > M1pos Then M1pos = ESTruckLoadFactor * EdgeSTD(j, i).mpos
                        If EdgeSTD(j, i).mneg < M3neg Then M3neg = EdgeSTD(j, i).mneg
                        If EdgeSTD(j, i).mpos > M3pos Then M3pos = EdgeSTD(j, i).mpos
                    End If

                    ' Edge special vehicles use EdgeSV, which already holds half the amplified
                    ' wheel effect plus the scaled Dist share.
                    If Br.DE_SV = True Then
                        For k = 1 To Br.SVnum
                            ESTruckLoadFactor = get_LoadFactor(SV(k).strength)
                            If ESTruckLoadFactor * EdgeSV(k, j, i).vmin < V1min Then V1min = ESTruckLoadFactor * EdgeSV(k, j, i).vmin
                            If ESTruckLoadFactor * EdgeSV(k, j, i).vmax > V1max Then V1max = ESTruckLoadFactor * EdgeSV(k, j, i).vmax
                            If ESTruckLoadFactor * EdgeSV(k, j, i).mneg < M1neg Then M1neg = ESTruckLoadFactor * EdgeSV(k, j, i).mneg
                            If ESTruckLoadFactor * EdgeSV(k, j, i).mpos > M1pos Then M1pos = ESTruckLoadFactor * EdgeSV(k, j, i).mpos
                            If EdgeSV(k, j, i).mneg < M3neg Then M3neg = EdgeSV(k, j, i).mneg
                            If EdgeSV(k, j, i).mpos > M3pos Then M3pos = EdgeSV(k, j, i).mpos
                        Next
                    End If
                End If
                ' Same per-width conversion and moment scaling as the interior strip, using
                ' ES_Width.
                DE_E_LS(j, i).Mupos = DE_E_LS(j, i).Mupos + 1000 * M1pos / ES_Width
                DE_E_LS(j, i).Muneg = DE_E_LS(j, i).Muneg + 1000 * M1neg / ES_Width
                DE_E_LS(j, i).Vumax = DE_E_LS(j, i).Vumax + 1000 * V1max / ES_Width
                DE_E_LS(j, i).Vumin = DE_E_LS(j, i).Vumin + 1000 * V1min / ES_Width
                DE_E_LS(j, i).Mspos = DE_E_LS(j, i).Mspos + 1000 * M3pos / ES_Width
                DE_E_LS(j, i).Msneg = DE_E_LS(j, i).Msneg + 1000 * M3neg / ES_Width
                DE_E_LS(j, i).Mupos = DE_E_LS(j, i).Mupos * 12 * DErFactor
                DE_E_LS(j, i).Muneg = DE_E_LS(j, i).Muneg * 12 * DErFactor
                DE_E_LS(j, i).Mspos = DE_E_LS(j, i).Mspos * 12 * DErFactor
                DE_E_LS(j, i).Msneg = DE_E_LS(j, i).Msneg * 12 * DErFactor
                DE_E_LS(j, i).Mfpos = DE_E_LS(j, i).Mfpos * 12 * DErFactor
                DE_E_LS(j, i).Mfneg = DE_E_LS(j, i).Mfneg * 12 * DErFactor
            Next
        Next
        'Find maximum wheel load
        WheelMax = 16
        ' WheelMax starts at 16 and is raised to half the largest pwhl entry of any special
        ' vehicle when Br.DE_SV is set; for example, pwhl 40 gives 20. Without Br.DE_SV it stays
        ' 16.
        If Br.DE_SV = True Then
            For i = 1 To Br.SVnum
                For j = 1 To SV(i).nwhls
                    If SV(i).pwhl(j) / 2 > WheelMax Then WheelMax = SV(i).pwhl(j) / 2
                Next
            Next
        End If

    End Sub
End Module

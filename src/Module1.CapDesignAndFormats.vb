' Sizes reinforcement for the cap at one support and also holds the module's number formatting,
' string file I/O and save/convert routines. DesignCap builds uniform and point loads from Br and
' Support(s), then moves the point-load group across the pile spacing through the getMneg, getV,
' getMpos, getVSimple and getMposSimple helpers to find peak moments and shears, and passes them
' to FindAreaSteel. Its results go straight into Support(s) fields, and its return value is only
' True or False. The strs/stri helpers turn numbers into fixed-width text, putstr and getstr write
' and read length-prefixed strings, SaveVSlab serializes Br, SV and Support in one fixed order,
' and Convert_20_Data fills Br from a V_Slab_Data record before DefaultLoadApplication applies
' stored settings.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Math

Partial Module Module1

    ''' <summary>
    ''' Designs support s, which indexes Support, and writes Mucant, Vucant, Muneg, Vu, Mupos, the
    ''' three steel areas, AspMcr, AsnMcr, Avcant, Av and Avmin into Support(s). It returns False as
    ''' soon as one steel check fails. When that happens, the fields after that point keep whatever
    ''' values they held before the call.
    ''' </summary>
    Function DesignCap(ByVal s As Integer)
        Dim s1, s2, s3, X As Single
        Dim P, j, i, k As Integer
        Dim w As Single
        Dim spa(7) As Single
        Dim WheelSpa, TruckSpa As Single
        Dim Lspan As Single
        Dim CantSpa As Single
        Dim sc As Single
        Dim Mneg As Single
        Dim sdl, ELD, ELL, RDI, ISL, WheelOut, Wheel, ContactL As Single
        Dim Beta, Minarea As Single
        Dim Fr, kr, Mcr, rho As Single
        Dim Bv As Single
        Dim CriticalS As SteelCalc
        Dim Fint As Single
        Dim ds As Single

        ' Cos(skew*3.14159/180) converts the skew in degrees to radians: skew 0 gives a factor of
        ' 1 and skew 60 gives about 0.5. s1 spreads the (1 - RailBar/100) share of two rail loads
        ' over Bwidth, and sdl below takes the remaining RailBar/100 share of one rail.
        s1 = (1 - Br.RailBar / 100) * (2 * Br.rail / 1000) / Br.Bwidth * Cos(Br.skew * 3.14159 / 180)
        ' Lspan grows with skew, and everything below compares it with the cantilever length
        ' CantSpa.
        Lspan = ES_Width / Cos(Br.skew * 3.14159 / 180)
        sdl = Br.RailBar / 100 * (Br.rail / 1000) / Lspan
        s2 = Br.fws / 1000 * Br.Rwidth / Br.Bwidth * Cos(Br.skew * 3.14159 / 180)
        ' w is the position of the first Wheel load, measured against CantSpa. For example, Bwidth
        ' 30, Rwidth 26 and skew 0 give (2 + 1) / 1 = 3.
        w = ((Br.Bwidth - Br.Rwidth) / 2 + 1) / Cos(Br.skew * 3.14159 / 180)
        WheelSpa = 6 / Cos(Br.skew * 3.14159 / 180)
        TruckSpa = 4 / Cos(Br.skew * 3.14159 / 180)

        Wheel = 2.3275 * WheelMax
        ' Combines feet and inches into one length: PileSpaFt 10 and PileSpaIn 6 give 10.5. This
        ' length is the span L passed to every influence helper.
        ContactL = Support(s).PileSpaFt + Support(s).PileSpaIn / 12

        CantSpa = Support(s).Overhang
        ' ISL and ELL use RDfull when their FullLoad flag is set and RDmax otherwise. ELD always
        ' uses RDfull with a fixed 1.25 factor.
        If Br.ISFullLoad Then
            ISL = get_LoadFactor(Br.ISLF) * (Br.ISLineLoad * RDfull(s) / 1000) * Cos(Br.skew * 3.14159 / 180)
        Else
            ISL = get_LoadFactor(Br.ISLF) * (Br.ISLineLoad * RDmax(s) / 1000) * Cos(Br.skew * 3.14159 / 180)
        End If
        If Br.ESFullLoad Then
            ELL = get_LoadFactor(Br.ESLF) * (Br.ESLineLoad * RDfull(s) / 1000) * Cos(Br.skew * 3.14159 / 180)
        Else
            ELL = get_LoadFactor(Br.ESLF) * (Br.ESLineLoad * RDmax(s) / 1000) * Cos(Br.skew * 3.14159 / 180)
        End If
        ELD = 1.25 * (Br.ESDL * RDfull(s) / 1000) * Cos(Br.skew * 3.14159 / 180)


        ' The end supports (s = 1 and s = nspans + 1) add half of Bneg times the adjoining slab
        ' thickness plus PavementDL. Interior supports count only the CapDrop part. sc is reused
        ' further down as the moving load position, so its value here only matters for RDI.
        If s = 1 Then
            sc = Br.Cuwt * (Support(s).Bneg / 2 * Br.tslab(s) + Support(s).Bneg * Support(s).CapDrop) / 144
            RDI = 1.25 * RDead(s) * Cos(Br.skew * 3.14159 / 180) + RDfull(s) * (1.5 * s2 + 1.25 * s1) + 1.25 * (Support(s).PavementDL + sc)
        ElseIf s = Br.nspans + 1 Then
            sc = Br.Cuwt * (Support(s).Bneg / 2 * Br.tslab(Br.nspans) + Support(s).Bneg * Support(s).CapDrop) / 144
            RDI = 1.25 * RDead(s) * Cos(Br.skew * 3.14159 / 180) + RDfull(s) * (1.5 * s2 + 1.25 * s1) + 1.25 * (Support(s).PavementDL + sc)
        Else
            sc = Br.Cuwt * (Support(s).Bneg * Support(s).CapDrop) / 144
            RDI = 1.25 * RDead(s) * Cos(Br.skew * 3.14159 / 180) + RDfull(s) * (1.5 * s2 + 1.25 * s1) + 1.25 * sc
        End If

        ' Removes two Wheel loads from Rumax(s) and spreads the rest, scaled by Br.NL, over
        ' SkewWidth() as the uniform load WheelOut.
        WheelOut = Br.NL * (Rumax(s) - 2 * Wheel) / SkewWidth()

        ' Cumulative offsets of the point loads. At skew 0 they are 0, 6, 10, 16, 20 and 26. j
        ' below decides whether 2, 4 or 6 of them are used, based on Br.NL being 1, 2 or anything
        ' else.
        spa(1) = 0
        spa(2) = WheelSpa
        spa(3) = spa(2) + TruckSpa
        spa(4) = spa(3) + WheelSpa
        spa(5) = spa(4) + TruckSpa
        spa(6) = spa(5) + WheelSpa

        'now find Mcant
        If Br.NL = 1 Then
            j = 2
        ElseIf Br.NL = 2 Then
            j = 4
        Else
            j = 6
        End If

        ' Uniform load over the cantilever: moment wL²/2 and shear wL. For example, a load of 2
        ' over CantSpa 3 gives M = 9 and V = 6.
        Support(s).Mucant = (WheelOut + RDI) * CantSpa * CantSpa / 2
        Support(s).Vucant = (WheelOut + RDI) * CantSpa

        'add in all the extra dead loads at the cantilever
        X = RDfull(s) * 1.25 * sdl
        If Lspan > CantSpa Then 'if not then there will be no load from the wheel anywhere else
            Support(s).Mucant = Support(s).Mucant + (X + ELD + ELL) * CantSpa * CantSpa / 2
            Support(s).Vucant = Support(s).Vucant + (X + ELD + ELL) * CantSpa
        Else 'now its on the cantilever too
            ' Here the X, ELD and ELL load covers only the first Lspan of the cantilever, acting
            ' at arm CantSpa - Lspan/2. ISL covers the remaining CantSpa - Lspan.
            Support(s).Mucant = Support(s).Mucant + (X + ELD + ELL) * Lspan * (CantSpa - Lspan / 2) + ISL * (CantSpa - Lspan) * (CantSpa - Lspan) / 2
            Support(s).Vucant = Support(s).Vucant + (X + ELD + ELL) * Lspan + ISL * (CantSpa - Lspan)
        End If

        ' Each Wheel counts only if it lands inside the cantilever, with arm CantSpa minus its
        ' position. With CantSpa 4 and w 3 the first wheel adds 1*Wheel to the moment, and the
        ' second wheel at 9 is skipped.
        If w < CantSpa Then
            Support(s).Mucant = Support(s).Mucant + Wheel * (CantSpa - w)
            Support(s).Vucant = Support(s).Vucant + Wheel
        End If
        If w + WheelSpa < CantSpa Then
            Support(s).Mucant = Support(s).Mucant + Wheel * (CantSpa - (w + WheelSpa))
            Support(s).Vucant = Support(s).Vucant + Wheel
        End If
        ' Only the moment is multiplied by 12000, and only after every term has been added. Vucant
        ' stays unscaled, so moments and shears leave this method on different scales.
        Support(s).Mucant = 12 * 1000 * Support(s).Mucant

        'first put 2 different wheel on the slab and calculate the moment and shear over the pile
        If Support(s).nSpa > 1 Then
            Support(s).Muneg = 0
            For k = 1 To 19
                sc = ContactL * k / 10
                For i = 1 To j
                    Mneg = 0
                    For P = 1 To j
                        Mneg = Mneg + getMneg(Wheel, sc + (spa(i) - spa(P)), ContactL)
                    Next
                    If Mneg > Support(s).Muneg Then
                        Support(s).Muneg = Mneg
                    End If
                Next
            Next 'continuous beam
            ' Adds the uniform-load negative moment 0.1·w·L² to the peak point-load moment, then
            ' applies the 12000 scale.
            Support(s).Muneg = 12 * 1000 * (Support(s).Muneg + 0.1 * (WheelOut + RDI + ISL) * ContactL * ContactL)

            Support(s).Vu = 0
            For k = 1 To 19
                sc = ContactL * k / 10
                For i = 1 To j
                    Mneg = 0
                    For P = 1 To j
                        Mneg = Mneg + getV(Wheel, sc + (spa(i) - spa(P)), ContactL)
                    Next
                    If Mneg > Support(s).Vu Then
                        Support(s).Vu = Mneg
                    End If
                Next
            Next
            ' Adds 5wL/8 for the uniform load. Mneg is reused as the running shear sum in this
            ' loop.
            Support(s).Vu = Support(s).Vu + 5 * (WheelOut + RDI + ISL) * ContactL / 8
        Else
            ' Simple case. The negative moment is taken from the already scaled cantilever moment.
            ' The shear loop starts at k = 0, and getVSimple returns the full P for a load at a =
            ' 0.
            Support(s).Muneg = Support(s).Mucant
            Support(s).Vu = 0
            For k = 0 To 9
                sc = ContactL * k / 10
                For i = 1 To j
                    Mneg = 0
                    For P = 1 To j
                        Mneg = Mneg + getVSimple(Wheel, sc + (spa(i) - spa(P)), ContactL)
                    Next
                    If Mneg > Support(s).Vu Then
                        Support(s).Vu = Mneg
                    End If
                Next
            Next
            ' Adds wL/2 for the uniform load, then the loads carried over from the cantilever
            ' side.
            Support(s).Vu += (WheelOut + RDI + ISL) * ContactL / 2
            If Lspan > CantSpa Then 'if not then there will be no load from the wheel anywhere else
                Support(s).Vu += (X + ELD + ELL) * (Lspan - CantSpa) + ISL * (ContactL / 2 + CantSpa - Lspan)
            Else
                Support(s).Vu += ISL * ContactL / 2
            End If
        End If



        'calculate the moment and shear on the positive side of the slab
        If Support(s).nSpa > 1 Then
            Support(s).Mupos = 0
            For k = 1 To 9
                sc = ContactL * k / 10
                For i = 1 To j
                    Mneg = 0
                    For P = 1 To j
                        Mneg = Mneg + getMpos(Wheel, sc + (spa(i) - spa(P)), ContactL)
                    Next
                    If Mneg > Support(s).Mupos Then
                        Support(s).Mupos = Mneg
                    End If
                Next
            Next 'continuous beam
            Support(s).Mupos = 12 * 1000 * (Support(s).Mupos + 0.1 * (WheelOut + RDI + ISL) * ContactL * ContactL)
        Else
            Support(s).Mupos = 0
            For k = 1 To 9
                sc = ContactL * k / 10
                For i = 1 To j
                    Mneg = 0
                    For P = 1 To j
                        Mneg = Mneg + getMposSimple(Wheel, sc + (spa(i) - spa(P)), ContactL)
                    Next
                    If Mneg > Support(s).Mupos Then
                        Support(s).Mupos = Mneg
                    End If
                Next
            Next
            ' Simple-span uniform moment wL²/8 minus the cantilever moment w·CantSpa²/2 of the
            ' same load. For example, w 2, L 10 and CantSpa 3 give 25 - 9 = 16 before scaling.
            Support(s).Mupos = 12 * 1000 * (Support(s).Mupos + (WheelOut + RDI + ISL) * (ContactL * ContactL / 8 - CantSpa * CantSpa / 2))
        End If

        ' Beta drops linearly from 0.85 at Fc 4 to 0.65 at Fc 8 and is held constant outside that
        ' range. For example, Fc 6 gives 0.85 - 0.1 = 0.75.
        If Br.Fc <= 4 Then
            Beta = 0.85
        ElseIf Br.Fc >= 8 Then
            Beta = 0.65
        Else
            Beta = 0.85 - 0.05 * (Br.Fc - 4)
        End If

        'rebar for cantilever
        CriticalS = FindAreaSteel(Support(s).Mucant, Support(s).Bneg, Support(s).dneg)
        Support(s).Ascant = CriticalS.AsCalc

        ' X equals 0.003·(d/c - 1) with c = As·Fy/(0.85·Beta·Fc·B), and it must reach 0.005. A
        ' ratio term of 3 gives 0.006 and passes; a term of 2 gives 0.003 and fails. Writing Not
        ' (X >= 0.005) makes a NaN result fail as well.
        X = 0.003 * (0.85 * Beta * Br.Fc * Support(s).Bneg * Support(s).dneg / (Support(s).Ascant * Br.Fy) - 1)
        If Not (X >= 0.005) Then
            DesignCap = False
            Exit Function
        End If

        'now do negative steel
        CriticalS = FindAreaSteel(Support(s).Muneg, Support(s).Bneg, Support(s).dneg)
        Support(s).Asneg = CriticalS.AsCalc

        X = 0.003 * (0.85 * Beta * Br.Fc * Support(s).Bneg * Support(s).dneg / (Support(s).Asneg * Br.Fy) - 1)
        If Not (X >= 0.005) Then
            DesignCap = False
            Exit Function
        End If

        'now positive steel
        CriticalS = FindAreaSteel(Support(s).Mupos, Support(s).Bpos, Support(s).dpos)
        Support(s).Aspos = CriticalS.AsCalc

        X = 0.003 * (0.85 * Beta * Br.Fc * Support(s).Bpos * Support(s).dpos / (Support(s).Aspos * Br.Fy) - 1)
        If Not (X >= 0.005) Then
            DesignCap = False
            Exit Function
        End If

        ' s3 is the full depth: CapDrop plus the adjoining slab thickness at the end supports, or
        ' plus SD(s, 0).h at interior supports. Both cracking-moment steps below use it.
        If s = 1 Then
            'this is the overriding h
            s3 = Support(s).CapDrop + Br.tslab(1)
        ElseIf s = Br.nspans + 1 Then
            s3 = Support(s).CapDrop + Br.tslab(Br.nspans)
        Else 'find depth of cap
            s3 = Support(s).CapDrop + SD(s, 0).h
        End If

        ' Fy up to 75 gives 1.2, above 75 up to 80 gives 1.28, and above 80 gives 1.072.
        If Br.Fy <= 75 Then
            Fr = 1.2
        ElseIf Br.Fy > 75 And Br.Fy <= 80 Then
            Fr = 1.28
        ElseIf Br.Fy > 80 Then
            Fr = 1.072
        End If


        Fint = 0.24 * Sqrt(Br.Fc) * Fr
        ' Bpos/6·s3² is the elastic section modulus of a rectangle. kr normalizes Mcr by
        ' 0.9·Fc·B·d², and rho comes from a closed-form root. When 6.78·kr exceeds 2.873 the Sqrt
        ' argument is negative and Sqrt returns NaN, which then flows into AspMcr.
        Mcr = 1.2 * Fint * (Support(s).Bpos / 6) * s3 ^ 2
        kr = Mcr / 0.9 / (Br.Fc * Support(s).Bpos * Support(s).dpos ^ 2)
        rho = CSng((1.695 - Sqrt(2.873 - 6.78 * kr)) / 2) * Br.Fc / Br.Fy
        Support(s).AspMcr = rho * Support(s).Bpos * Support(s).dpos

        ' Repeats the cracking-moment steel for the negative face with Bneg and dneg but the same
        ' s3.
        Mcr = 1.2 * Fint * (Support(s).Bneg / 6) * s3 ^ 2
        kr = Mcr / 0.9 / (Br.Fc * Support(s).Bneg * Support(s).dneg ^ 2)
        rho = CSng((1.695 - Sqrt(2.873 - 6.78 * kr)) / 2) * Br.Fc / Br.Fy
        Support(s).AsnMcr = rho * Support(s).Bneg * Support(s).dneg

        ' With UseFb set, the shear width is the smaller of Bpos and Bneg; otherwise the stored Bv
        ' is used. UseFd below picks the depth the same way.
        If Support(s).UseFb Then
            If Support(s).Bpos < Support(s).Bneg Then
                Bv = Support(s).Bpos
            Else
                Bv = Support(s).Bneg
            End If
        Else
            Bv = Support(s).Bv
        End If

        If Support(s).UseFd Then
            If Support(s).dpos < Support(s).dneg Then
                ds = Support(s).dpos
            Else
                ds = Support(s).dneg
            End If
        Else
            ds = Support(s).dv
        End If

        ' Minarea is a shear value compared against Vucant and Vu, not an area. Stirrup area
        ' covers only the excess. For example, V 30, Minarea 20, Fy 60 and ds 10 give 12·10/540 ≈
        ' 0.222; when Minarea exceeds the shear, the result is 0.
        Minarea = 0.9 * 0.0632 * Bv * ds * Sqrt(Br.Fc)
        If Minarea > Support(s).Vucant Then
            Support(s).Avcant = 0
        Else
            Support(s).Avcant = 12 * (Support(s).Vucant - Minarea) / (0.9 * Br.Fy * ds)
        End If

        If Minarea > Support(s).Vu Then
            Support(s).Av = 0
        Else
            Support(s).Av = 12 * (Support(s).Vu - Minarea) / (0.9 * Br.Fy * ds)
        End If
        ' Avmin depends only on Bv, Fc and Fy, not on the shear demand.
        Support(s).Avmin = 0.0316 * 12 * Bv * Sqrt(Br.Fc) / Br.Fy        'per code 5.8.2.4

        DesignCap = True
    End Function
    ''' <summary>
    ''' Midspan moment of a simple span for a point load at a, valid only for 0 &lt; a &lt; L. For
    ''' example, P 10, L 10 and a 5 give 25.
    ''' </summary>
    Function getMposSimple(ByVal P As Single, ByVal a As Single, ByVal L As Single) As Single
        'calculates the positive moment in a simple span for a point load
        Dim x1 As Single
        Select Case a
            Case Is <= 0
                x1 = 0

            Case Is < L
                x1 = P * a * (L - a) / L
            Case Else
                x1 = 0
        End Select
        getMposSimple = x1

    End Function
    ''' <summary>
    ''' Returns the end reaction P(L - a)/L for 0 ≤ a &lt; L, so a load at a = 0 returns the whole
    ''' P. This differs from getMposSimple, which returns 0 at a = 0.
    ''' </summary>
    Function getVSimple(ByVal P As Single, ByVal a As Single, ByVal L As Single) As Single
        'calculates the shear in a simple span for a point load
        Dim x1 As Single
        Select Case a
            Case Is < 0
                x1 = 0

            Case Is < L
                x1 = P * (L - a) / L
            Case Else
                x1 = 0
        End Select
        getVSimple = x1


    End Function
    ''' <summary>
    ''' Two equal spans of length L with a measured from the outer end. B mirrors a load in the
    ''' second span back to the first. For example, P 1, L 10, a 5 gives 25·325/4000 ≈ 2.03, while a
    ''' 15 (B 5) gives -0.9375, so far-span loads lower the summed positive moment.
    ''' </summary>
    Function getMpos(ByVal P As Single, ByVal a As Single, ByVal L As Single) As Single
        'utility routine to calculate the positive moment on a continuous beam for point loads
        Dim x1 As Single
        Dim B As Single
        B = 2 * L - a

        Select Case a
            Case Is <= 0
                x1 = 0
            Case Is < L
                x1 = P * a * (L - a) * (4 * L * L - a * (L + a)) / (4 * L * L * L)
            Case Is < 2 * L
                x1 = -P * B * (L - B) * (L + B) / (4 * L * L)
            Case Else
                x1 = 0
        End Select
        getMpos = x1
    End Function
    ''' <summary>
    ''' Both ranges give the same positive value for a and its mirror 2L - a. For example, P 1, L 10
    ''' gives 5·5·15/400 = 0.9375 at both a 5 and a 15.
    ''' </summary>
    Function getMneg(ByVal P As Single, ByVal a As Single, ByVal L As Single) As Single
        'utility routine to calculate the negative moment on a continuous beam for point loads
        Dim x1 As Single
        Dim B As Single
        B = 2 * L - a

        Select Case a
            Case Is <= 0
                x1 = 0
            Case Is < L
                x1 = P * a * (L - a) * (L + a) / (4 * L * L)
            Case Is < 2 * L
                x1 = P * B * (L - B) * (L + B) / (4 * L * L)
            Case Else
                x1 = 0
        End Select
        getMneg = x1

    End Function
    ''' <summary>
    ''' The first range includes a = L, where the result is exactly P. Traced: P 1, L 10, a 5 gives
    ''' 5·475/4000 ≈ 0.594, and a 15 (B 5) gives 0.09375.
    ''' </summary>
    Function getV(ByVal P As Single, ByVal a As Single, ByVal L As Single) As Single
        'utility routine to calculate the shear on a continuous beam for point loads
        Dim x1 As Single
        Dim B As Single
        B = 2 * L - a

        Select Case a
            Case Is <= 0
                x1 = 0
            Case Is <= L
                x1 = P * a * (4 * L * L + (L - a) * (L + a)) / (4 * L * L * L)
            Case Is < 2 * L
                x1 = P * B * (L - B) * (L + B) / (4 * L * L * L)
            Case Else
                x1 = 0
        End Select
        getV = x1
    End Function

    ''' <summary>
    ''' At a = L the result is P. The second range is the mirror of the first through B = 2L - a.
    ''' DesignCap does not call it.
    ''' </summary>
    Function getR(ByVal P As Single, ByVal a As Single, ByVal L As Single) As Single
        'utility routine to calculate the reaction on a continuous beam for point loads
        Dim x1 As Single
        Dim B As Single
        B = 2 * L - a

        Select Case a
            Case Is <= 0
                x1 = 0
            Case Is < L
                x1 = P * a * (2 * L * L + (L - a) * (L + a)) / (2 * L * L * L)
            Case Is < 2 * L
                x1 = P * B * (2 * L * L + (L - B) * (L + B)) / (2 * L * L * L)
            Case Else
                x1 = 0
        End Select
        getR = x1

    End Function

    ''' <summary>
    ''' Formats with three decimals and left-pads with spaces to 9 characters. For example, 12.5
    ''' becomes "12.500" (6 characters) plus 3 spaces. Longer results are returned unpadded, and a
    ''' minus sign counts toward the width.
    ''' </summary>
    Public Function strs53(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim i As Single
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "####0.000")
        i = Len(ss)
        X1 = 9 - i
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs53 = str10
    End Function
    ''' <summary>
    ''' Same padding scheme as strs53 with a width of 8.
    ''' </summary>
    Public Function strs43(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim i As Single
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "###0.000")
        i = Len(ss)
        X1 = 8 - i
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs43 = str10
    End Function
    ''' <summary>
    ''' No decimals, padded to 9 characters. For example, 1234.6 rounds to "1235", which gets 5
    ''' spaces.
    ''' </summary>
    Public Function strs90(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim i As Single
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "########0")
        i = Len(ss)
        X1 = 9 - i
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs90 = str10
    End Function
    ''' <summary>
    ''' One decimal, padded to 11 characters.
    ''' </summary>
    Public Function strs91(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim i As Single
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "########0.0")
        i = Len(ss)
        X1 = 11 - i
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs91 = str10
    End Function
    ''' <summary>
    ''' Includes a group separator, which counts toward the width of 7. For example, 12345 gives
    ''' "12,345" with one space.
    ''' </summary>
    Public Function strs60(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim i As Single
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "###,##0")
        i = Len(ss)
        X1 = 7 - i
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs60 = str10
    End Function

    Public Function strs50(ByVal num As Single) As String
        ' The literal leading space in the pattern always adds one character; there is no further
        ' padding.
        strs50 = Format(num, " ####0")
    End Function
    Public Function strs12(ByVal num As Single) As String
        strs12 = Format(num, "0.00")
    End Function
    Public Function strs13(ByVal num As Single) As String
        strs13 = Format(num, "0.000")
    End Function
    ''' <summary>
    ''' Two decimals, padded to 5 characters. Values of 10 or more already fill the width.
    ''' </summary>
    Public Function strs22(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim i As Single
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "#0.00")
        i = Len(ss)
        X1 = 5 - i
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs22 = str10
    End Function
    ''' <summary>
    ''' Three decimals, padded to 6 characters.
    ''' </summary>
    Public Function strs23(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim i As Single
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "#0.000")
        i = Len(ss)
        X1 = 6 - i
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs23 = str10
    End Function
    ''' <summary>
    ''' Two decimals, padded to 7 characters.
    ''' </summary>
    Public Function strs42(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim i As Single
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "###0.00")
        i = Len(ss)
        X1 = 7 - i
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs42 = str10
    End Function
    ''' <summary>
    ''' Two decimals, padded to 6 characters. X1 first holds the length and then the pad count.
    ''' </summary>
    Public Function strs32(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "##0.00")
        X1 = Len(ss)
        X1 = 6 - X1
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs32 = str10
    End Function
    ''' <summary>
    ''' Three decimals, padded to 7 characters.
    ''' </summary>
    Public Function strs33(ByVal num As Single) As String
        'returns the formatted number right-aligned with leading spaces
        Dim str10 As String
        Dim X1 As Single
        Dim ss As String
        ss = Format(num, "##0.000")
        X1 = Len(ss)
        X1 = 7 - X1
        If X1 > 0 Then
            str10 = Space(X1) & ss
        Else
            str10 = ss
        End If
        strs33 = str10
    End Function
    Public Function stri3(ByVal num As Single) As String
        stri3 = Format(num, "##0")
    End Function
    Public Function stri2(ByVal num As Single) As String
        stri2 = Format(num, " #0")
    End Function
    Public Function stri1(ByVal num As Single) As String
        stri1 = Format(num, "0")
    End Function

    ''' <summary>
    ''' Writes the Integer length first and then each character in its own FilePut call. getstr
    ''' reads them back in exactly this order. stbuf is replaced by ToCharArray, so strings longer
    ''' than 101 characters still fit, and an empty string writes only a length of 0.
    ''' </summary>
    Public Sub putstr(ByVal fnum As Integer, ByVal st As String)
        Dim i As Integer
        Dim lenst As Integer
        Dim stbuf(100) As Char
        lenst = st.Length
        stbuf = st.ToCharArray
        FilePut(fnum, lenst)  'put up str length 
        For i = 0 To lenst - 1      'put up char1,2,...
            FilePut(fnum, stbuf(i))
        Next
    End Sub

    ''' <summary>
    ''' Mirror of putstr: reads the length and then that many single characters. A stored length of
    ''' 0 leaves st empty.
    ''' </summary>
    Public Sub getstr(ByVal fnum As Integer, ByRef st As String)
        Dim i As Integer
        Dim lenst As Integer
        Dim stbuf As Char
        st = ""
        FileGet(fnum, lenst)    'get str length
        For i = 0 To lenst - 1   'get char1,2...
            FileGet(fnum, stbuf)
            st = st & stbuf
        Next
    End Sub

    ''' <summary>
    ''' Returns 1 when saved, 3 when the dialog is cancelled, 2 when no file name is given, and 0
    ''' for any other dialog result or any exception. The writes form a fixed layout: six header
    ''' characters, version, subver, Br, SV(1..SVnum), then Support(1..nspans+1).
    ''' </summary>
    Public Function SaveVSlab() As Int32
        Dim dlg As New SaveFileDialog
        Dim header() As Char = "V_Slab"
        Dim version, subver As Integer
        Dim res As DialogResult
        Dim i As Integer
        version = 5
        subver = 0
        Try

            ' Starts the dialog on the last saved name. Only the file name is kept in SaveFile;
            ' the folder goes to My.Settings.SavePath.
            If SaveFile <> "" Then
                dlg.FileName = SaveFile
            End If
            dlg.DefaultExt = "*.Vsb"
            dlg.Filter = "V Slab - Vsb Files|*.Vsb"
            dlg.RestoreDirectory = True
            dlg.OverwritePrompt = True
            dlg.AddExtension = True

            If My.Settings.SavePath <> "" Then dlg.InitialDirectory = My.Settings.SavePath
            res = dlg.ShowDialog()
            If (res = Windows.Forms.DialogResult.OK) And (dlg.FileName.Length > 0) Then
                My.Settings.SavePath = System.IO.Path.GetDirectoryName(dlg.FileName)
                SaveFile = System.IO.Path.GetFileName(dlg.FileName)
            ElseIf res = Windows.Forms.DialogResult.Cancel Then
                Return 3
            ElseIf dlg.FileName.Length = 0 Then
                Return 2
            Else
                Return 0
            End If

        Catch
            Return 0
        End Try


        Dim fs As System.IO.FileStream = Nothing
        Try
            fs = New System.IO.FileStream(dlg.FileName, System.IO.FileMode.Create)
            Dim formatter As New BinaryFormatter

            ' Each header character is serialized as a separate object, not as one string.
            For i = 0 To 5
                formatter.Serialize(fs, header(i))
            Next
            formatter.Serialize(fs, version)
            formatter.Serialize(fs, subver)
            formatter.Serialize(fs, Br)
            If Br.SVnum <> 0 Then
                For i = 1 To Br.SVnum
                    formatter.Serialize(fs, SV(i))
                Next
            End If
            ' One record per support, from 1 to nspans + 1, matching the end supports that
            ' DesignCap treats separately.
            For i = 1 To Br.nspans + 1
                formatter.Serialize(fs, Support(i))
            Next
            fs.Close()
            fs = Nothing
            formatter = Nothing
        Catch
            ' FileMode.Create has already created or truncated the file, so a failed save can
            ' leave a partial file behind.
            If fs IsNot Nothing Then fs.Close()
            Return 0
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Copies a V_Slab_Data record into Br. Per-span arrays are copied for 1..nspans, and sslab for
    ''' 1..nspans + 1. Fields the record lacks get fixed values: Cuwt 0.15, line loads and factors
    ''' 0, full-load and calculated-width flags True. Br fields not assigned here keep their
    ''' previous values.
    ''' </summary>
    Public Sub Convert_20_Data(ByVal Br_20 As V_Slab_Data)
        Dim Index, i As Integer
        Br.job = Br_20.job
        Br.nspans = Br_20.nspans
        Br.curspan = Br_20.curspan
        Br.curhaunch = Br_20.curhaunch
        Br.slabtype = Br_20.slabtype
        Br.Bwidth = Br_20.Bwidth
        Br.Rwidth = Br_20.Rwidth
        Br.NL = Br_20.NL
        Br.skew = Br_20.skew
        Br.ucc = Br_20.ucc
        Br.lcc = Br_20.lcc
        Br.twd = Br_20.twd
        Br.TExposureFactor = Br_20.TExposureFactor
        Br.BExposureFactor = Br_20.BExposureFactor


        For Index = 1 To Br.nspans
            Br.l(Index) = Br_20.l(Index)
            Br.tslab(Index) = Br_20.tslab(Index)
            Br.transL(Index) = Br_20.transL(Index)
            Br.transR(Index) = Br_20.transR(Index)
            Br.offsetL(Index) = Br_20.offsetL(Index)
            Br.offsetR(Index) = Br_20.offsetR(Index)
        Next
        For Index = 1 To Br.nspans + 1
            Br.sslab(Index) = Br_20.sslab(Index)
        Next
        Br.Fy = Br_20.Fy
        Br.Fc = Br_20.Fc
        Br.Cuwt = 0.15
        Br.EpoxyTop = Br_20.EpoxyTop
        Br.ELO = Br_20.ELO
        Br.Els = Br_20.Els
        Br.EDO = Br_20.EDO
        Br.Eds = Br_20.Eds
        Br.rail = Br_20.rail
        Br.RailBar = Br_20.RailBar
        Br.fws = Br_20.fws
        Br.ISLineLoad = 0
        Br.ISLF = 0
        Br.ISFullLoad = True
        Br.ISUseCalcW = True
        Br.ISUserWidth = 0
        Br.ESLineLoad = 0
        Br.ESLF = 0
        Br.ESFullLoad = True
        Br.ESUseCalcW = True
        Br.ESUserWidth = 0
        Br.ESDL = 0
        Br.SVnum = Br_20.SVnum
        Br.IsFirstPass = True

        ' The single TSpa and Bspa values are copied into both the IS and ES pairs.
        Br.ISTSpa = Br_20.TSpa
        Br.ISBspa = Br_20.Bspa
        Br.ESTSpa = Br_20.TSpa
        Br.ESBspa = Br_20.Bspa

        Br.UserDevelopment = My.Settings.UserDevelopment
        Br.LdBarEnd = My.Settings.LdBarEnd
        Br.TopSpliceA = My.Settings.TopSpliceA
        Br.BotSpliceA = My.Settings.BotSpliceA


        ' Rows 4 to 11 of LdSplice supply the bar tables: columns 0 to 3 map to LdTop, SpliceTop,
        ' LdBottom and SpliceBottom.
        For i = 4 To 11
            Br.LdTop(i) = LdSplice(i, 0)
            Br.SpliceTop(i) = LdSplice(i, 1)
            Br.LdBottom(i) = LdSplice(i, 2)
            Br.SpliceBottom(i) = LdSplice(i, 3)
        Next


        ' Called last so that the load application flags come from the stored settings.
        DefaultLoadApplication()

    End Sub

    ''' <summary>
    ''' The project takes the stored Loading Application defaults, DVLoadAppl's settings.
    ''' </summary>
    Public Sub DefaultLoadApplication()
        ' Overwrites every DE_ and LR_ flag in Br. DE_rFactor is read from Use_rfactor, and
        ' LR_PhiCPhis from LR_PhicPhis.
        Br.DE_HL93 = My.Settings.DE_HL93
        Br.DE_rFactor = My.Settings.Use_rfactor
        Br.DE_SV = My.Settings.DE_SV
        Br.DE_ISLine = My.Settings.DE_ISLine
        Br.DE_ESLine = My.Settings.DE_ESLine
        Br.DE_ESDeadLine = My.Settings.DE_ESDeadLine
        Br.DE_NoESVehicle = My.Settings.DE_NoESVehicle
        Br.DE_Fatigue = My.Settings.DE_Fatigue
        Br.LR_HL93 = My.Settings.LR_HL93
        Br.LR_rFactor = My.Settings.LR_rFactor
        Br.LR_SV = My.Settings.LR_SV
        Br.LR_ISLine = My.Settings.LR_ISLine
        Br.LR_ESLine = My.Settings.LR_ESLine
        Br.LR_ESDeadLine = My.Settings.LR_ESDeadLine
        Br.LR_NoESVehicle = My.Settings.LR_NoESVehicle
        Br.LR_Fatigue = My.Settings.LR_Fatigue
        Br.LR_FWS = My.Settings.LR_FWS
        Br.LR_PhiCPhis = My.Settings.LR_PhicPhis
    End Sub
End Module

' Computes fixed-end forces for single members and moving-wheel envelopes for a multi-span beam,
' using shared arrays (mem, Br, SD, IL, IR, bridgel, gaussS, gaussW) that must already be filled.
' find_FEF gives end shears and moments of a member fixed at both ends under a uniform load of one
' per unit length, either in closed form or by Gauss quadrature of flexibility integrals over a
' varying inertia. wheel_loading moves a wheel group over every station of every span, first in
' the given order and then reversed. It reads influence ordinates IL and IR, interpolating through
' find_location for wheels between stations, and keeps the extremes in tk, Rmx and Rmn.
Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.Rendering
Imports MigraDoc.DocumentObjectModel.Styles
Imports MigraDoc.DocumentObjectModel.Fields
Imports MigraDoc.DocumentObjectModel.Tables
Imports VB = Microsoft.VisualBasic

Partial Module Module1

    ''' <summary>
    ''' Returns v1, m1 at the first end and v2, m2 at the second end of member n, as magnitudes, for
    ''' a load of one per unit length.
    ''' </summary>
    Function find_FEF(n As Integer) As FEF
        Dim L1, a2, A, w, x, y1, y2, h, b, c1 As Double
        Dim a0, a1, em As Single

        L1 = mem(n).l

        'go through sections getting f, g, and s at beginning and end
        em = 1.0 'modulus of elasticity is cancelled out above and below
        Dim FEF_segment As New FEF

        'for uniform section
        If mem(n).type = 1 Then
            ' Prismatic member: each end takes half the total load and the textbook moment L²/12,
            ' e.g. L1 = 6 gives v = 3 and m = 3.
            FEF_segment.v1 = L1 / 2.0 : FEF_segment.m1 = (L1 ^ 2) / 12.0
            FEF_segment.v2 = L1 / 2.0 : FEF_segment.m2 = (L1 ^ 2) / 12.0
            GoTo find_FEFexit
        End If

        ' Six flexibility sums of the form weight·f(x)/(E·I(x)); they must start at zero because
        ' the loop only adds to them.
        y1 = 0 : y2 = 0 : h = 0 : b = 0
        A = 0 : c1 = 0

        'use gauss points to integrate
        a0 = 0.0
        a1 = L1
        a2 = (a1 - a0) / 2.0

        ' Five-point rule: gaussS and gaussW supply abscissas and weights for indexes 0 to 4.
        For i = 0 To 4

            ' Maps abscissa s from [-1, 1] onto the member: s = -1 gives 0, s = 1 gives L1, and L1
            ' = 10 with s = 0.5 gives x = 7.5.
            x = 0.5 * (a0 * (1 - gaussS(i)) + a1 * (1 + gaussS(i))) 'coordinate
            ' Inertia is sampled at each Gauss point, so a section that varies along the member
            ' enters every integrand.
            w = find_inertia(n, x) 'inertia
            y1 = y1 + gaussW(i) * ((x ^ 2) / L1 - x) / (em * w)
            y2 = y2 + gaussW(i) * (1 - x / L1) / (em * w)
            h = h + gaussW(i) * ((x ^ 2) - (x ^ 3) / L1) / (2 * em * w)
            b = b + gaussW(i) * ((x ^ 2) / L1) / (em * w)
            A = A + gaussW(i) * (-x / L1) / (em * w)
            c1 = c1 + gaussW(i) * (-(x ^ 3) / L1) / (2 * em * w)
        Next i

        'calculate Force Matrix
        y1 = y1 * a2
        ' Each sum is scaled by the half-length a2, the Jacobian of the mapping from [-1, 1] to
        ' [0, L1].
        y2 = y2 * a2
        h = h * a2
        b = b * a2
        A = A * a2
        c1 = c1 * a2

        'calculate member end forces
        FEF_segment.m1 = (h * b - c1 * y1) / (A * y1 - b * y2)
        ' m1 and v1 solve by elimination the pair y1·v1 + y2·m1 + h = 0 and b·v1 + A·m1 + c1 = 0;
        ' a zero y1 or a zero A·y1 − b·y2 yields infinite or NaN values rather than an error.
        FEF_segment.v1 = -(y2 / y1) * FEF_segment.m1 - (h / y1)
        ' Vertical equilibrium: the two end shears add up to the total load L1.
        FEF_segment.v2 = L1 - FEF_segment.v1
        ' Moment equilibrium about the second end, with total load L1 acting at L1/2 giving L1²/2;
        ' after this, all four values pass through Math.Abs, so signs are lost.
        FEF_segment.m2 = L1 * FEF_segment.v1 - FEF_segment.m1 - (L1 ^ 2) / 2

        'reverse signs on jt1 moment and shear
        FEF_segment.m1 = Math.Abs(FEF_segment.m1) : FEF_segment.v1 = Math.Abs(FEF_segment.v1)

        'correct sign for shear on jt2
        FEF_segment.v2 = Math.Abs(FEF_segment.v2) : FEF_segment.m2 = Math.Abs(FEF_segment.m2)
find_FEFexit:   Return FEF_segment
    End Function

    ''' <summary>
    ''' For each span A and station c, places each wheel d on every station of every span and adds
    ''' the other wheels at their spacings. It keeps the largest and smallest moment, deflection and
    ''' shears in tk(A, c), and the reactions at supports A and A + 1 in Rmx and Rmn; wheels use
    ''' indexes 1 to nw.
    ''' </summary>
    Public Sub wheel_loading(nw As Integer, p() As Single, wd() As Single, ByRef Rmx() As Single, ByRef Rmn() As Single, ByRef tk(,) As Load_Summary)
        ' Work copies of spacings and loads, reordered for the reverse pass; only indexes up to 13
        ' exist, so nw may not exceed 13.
        Dim tempd(13), tempp(13) As Single
        Dim A, b, c, d, e, f As Integer
        Dim sd1, Mx, dfl, vr, vl, dist, temp1, temp2, T11, r1 As Single
        Dim at As wheelat

        'do loading from left to right
        For A = 1 To nw
            tempd(A) = wd(A) : tempp(A) = p(A)
        Next A

        For A = 1 To Br.nspans
            ' Station c (0 to 14) of span A is the point whose envelope is being built.
            For c = 0 To 14
                sd1 = 0
                ' sd1 accumulates Br.l(0) through Br.l(f − 1), the same sums find_location uses
                ' for span starts.
                For f = 1 To Br.nspans 'find distance from
                    sd1 = sd1 + Br.l(f - 1) ' left end of bridge to
                    'start of current span
                    For b = 0 To 14
                        ' Absolute position of wheel d, measured from the left end, when it sits
                        ' on station b of span f.
                        dist = sd1 + SD(f, b).x
                        For d = 1 To nw
                            ' Wheel d lies exactly on station b, so its ordinates are read
                            ' directly without interpolation.
                            Mx = IL(A, c, f, b).m * tempp(d)
                            dfl = IL(A, c, f, b).dfl * tempp(d)
                            ' Right-side shear is not taken at the last station and left-side
                            ' shear not at the first; those stay zero.
                            If c <> 14 Then vr = IL(A, c, f, b).vr * tempp(d) Else vr = 0
                            If c <> 0 Then vl = IL(A, c, f, b).vl * tempp(d) Else vl = 0
                            ' r1 and temp2 collect the reactions at supports A and A + 1.
                            r1 = IR(A, f, b) * tempp(d)
                            temp2 = IR(A + 1, f, b) * tempp(d)

                            For e = 1 To nw
                                'don't include same load twice
                                If d <> e Then
                                    'find location of this load e
                                    at = find_location(dist + (tempd(d) - tempd(e)))
                                    ' Wheel e sits at dist + tempd(d) − tempd(e); with dist 20,
                                    ' tempd(d) 4 and tempd(e) 10 it lands at 14. Wheels off the
                                    ' bridge add nothing.
                                    If at.onbridge = 1 Then
                                        temp1 = IL(A, c, at.span, at.tenth).m
                                        ' Linear interpolation between bracketing stations:
                                        ' ordinates 0.4 and 0.6 with btwn 0.25 give 0.4 + 0.25 ×
                                        ' 0.2 = 0.45; the same pattern serves every quantity
                                        ' below.
                                        T11 = at.btwn * (IL(A, c, at.span, at.tenth + 1).m - IL(A, c, at.span, at.tenth).m)
                                        Mx = Mx + (temp1 + T11) * tempp(e)
                                        'DFL
                                        temp1 = IL(A, c, at.span, at.tenth).dfl
                                        T11 = at.btwn * (IL(A, c, at.span, at.tenth + 1).dfl - IL(A, c, at.span, at.tenth).dfl)
                                        dfl = dfl + (temp1 + T11) * tempp(e)
                                        'vr
                                        If c <> 14 Then
                                            temp1 = IL(A, c, at.span, at.tenth).vr
                                            T11 = at.btwn * (IL(A, c, at.span, at.tenth + 1).vr - IL(A, c, at.span, at.tenth).vr)
                                            vr = vr + (temp1 + T11) * tempp(e)
                                        End If
                                        'vl
                                        If c <> 0 Then
                                            temp1 = IL(A, c, at.span, at.tenth).vl
                                            T11 = at.btwn * (IL(A, c, at.span, at.tenth + 1).vl - IL(A, c, at.span, at.tenth).vl)
                                            vl = vl + (temp1 + T11) * tempp(e)
                                        End If
                                        temp1 = IR(A, at.span, at.tenth)
                                        T11 = at.btwn * (IR(A, at.span, at.tenth + 1) - IR(A, at.span, at.tenth))
                                        r1 = r1 + (temp1 + T11) * tempp(e)
                                        temp1 = IR(A + 1, at.span, at.tenth)
                                        T11 = at.btwn * (IR(A + 1, at.span, at.tenth + 1) - IR(A + 1, at.span, at.tenth))
                                        temp2 = temp2 + (temp1 + T11) * tempp(e)

                                    End If
                                End If
                            Next e
                            ' Only values beyond the stored extremes replace them, so tk, Rmx and
                            ' Rmn must be seeded by the caller and keep accumulating across both
                            ' passes.
                            If Mx > tk(A, c).mpos Then tk(A, c).mpos = Mx
                            If Mx < tk(A, c).mneg Then tk(A, c).mneg = Mx
                            If dfl > tk(A, c).dflpos Then tk(A, c).dflpos = dfl
                            If dfl < tk(A, c).dflneg Then tk(A, c).dflneg = dfl
                            If vr > tk(A, c).vrpos Then tk(A, c).vrpos = vr
                            If vr < tk(A, c).vrneg Then tk(A, c).vrneg = vr
                            If vl > tk(A, c).vlpos Then tk(A, c).vlpos = vl
                            If vl < tk(A, c).vlneg Then tk(A, c).vlneg = vl
                            If r1 > Rmx(A) Then Rmx(A) = r1
                            If r1 < Rmn(A) Then Rmn(A) = r1
                            If temp2 > Rmx(A + 1) Then Rmx(A + 1) = temp2
                            If temp2 < Rmn(A + 1) Then Rmn(A + 1) = temp2
                        Next d
                    Next b
                Next f
            Next c
        Next A

        'do loading from right to left
        For A = 1 To nw
            ' Reverses the wheel group: with wd(1..3) = 0, 4, 10, tempd becomes 0, 6, 10 and the
            ' loads run p(3), p(2), p(1).
            tempd(A) = wd(nw) - wd(nw + 1 - A) : tempp(A) = p(nw + 1 - A)
        Next A
        ' Same sweep as the first pass with the reversed group, so unsymmetric axle layouts are
        ' enveloped travelling either way.
        For A = 1 To Br.nspans
            For c = 0 To 14
                sd1 = 0
                For f = 1 To Br.nspans 'find distance from
                    sd1 = sd1 + Br.l(f - 1) ' left end of bridge to
                    'start of current span
                    For b = 0 To 14
                        dist = sd1 + SD(f, b).x
                        For d = 1 To nw
                            Mx = IL(A, c, f, b).m * tempp(d)
                            dfl = IL(A, c, f, b).dfl * tempp(d)
                            If c <> 14 Then vr = IL(A, c, f, b).vr * tempp(d) Else vr = 0
                            If c <> 0 Then vl = IL(A, c, f, b).vl * tempp(d) Else vl = 0
                            r1 = IR(A, f, b) * tempp(d)
                            temp2 = IR(A + 1, f, b) * tempp(d)

                            For e = 1 To nw
                                'don't include same load twice
                                If d <> e Then
                                    'find location of this load e
                                    at = find_location(dist + (tempd(d) - tempd(e)))
                                    If at.onbridge = 1 Then
                                        temp1 = IL(A, c, at.span, at.tenth).m
                                        T11 = at.btwn * (IL(A, c, at.span, at.tenth + 1).m - IL(A, c, at.span, at.tenth).m)
                                        Mx = Mx + (temp1 + T11) * tempp(e)
                                        'DFL
                                        temp1 = IL(A, c, at.span, at.tenth).dfl
                                        T11 = at.btwn * (IL(A, c, at.span, at.tenth + 1).dfl - IL(A, c, at.span, at.tenth).dfl)
                                        dfl = dfl + (temp1 + T11) * tempp(e)
                                        'vr
                                        If c <> 14 Then
                                            temp1 = IL(A, c, at.span, at.tenth).vr
                                            T11 = at.btwn * (IL(A, c, at.span, at.tenth + 1).vr - IL(A, c, at.span, at.tenth).vr)
                                            vr = vr + (temp1 + T11) * tempp(e)
                                        End If
                                        'vl
                                        If c <> 0 Then
                                            temp1 = IL(A, c, at.span, at.tenth).vl
                                            T11 = at.btwn * (IL(A, c, at.span, at.tenth + 1).vl - IL(A, c, at.span, at.tenth).vl)
                                            vl = vl + (temp1 + T11) * tempp(e)
                                        End If
                                        temp1 = IR(A, at.span, at.tenth)
                                        T11 = at.btwn * (IR(A, at.span, at.tenth + 1) - IR(A, at.span, at.tenth))
                                        r1 = r1 + (temp1 + T11) * tempp(e)
                                        temp1 = IR(A + 1, at.span, at.tenth)
                                        T11 = at.btwn * (IR(A + 1, at.span, at.tenth + 1) - IR(A + 1, at.span, at.tenth))
                                        temp2 = temp2 + (temp1 + T11) * tempp(e)
                                    End If
                                End If
                            Next e
                            If Mx > tk(A, c).mpos Then tk(A, c).mpos = Mx
                            If Mx < tk(A, c).mneg Then tk(A, c).mneg = Mx
                            If dfl > tk(A, c).dflpos Then tk(A, c).dflpos = dfl
                            If dfl < tk(A, c).dflneg Then tk(A, c).dflneg = dfl
                            If vr > tk(A, c).vrpos Then tk(A, c).vrpos = vr
                            If vr < tk(A, c).vrneg Then tk(A, c).vrneg = vr
                            If vl > tk(A, c).vlpos Then tk(A, c).vlpos = vl
                            If vl < tk(A, c).vlneg Then tk(A, c).vlneg = vl
                            If r1 > Rmx(A) Then Rmx(A) = r1
                            If r1 < Rmn(A) Then Rmn(A) = r1
                            If temp2 > Rmx(A + 1) Then Rmx(A + 1) = temp2
                            If temp2 < Rmn(A + 1) Then Rmn(A + 1) = temp2
                        Next d
                    Next b
                Next f
            Next c
        Next A
    End Sub

    ''' <summary>
    ''' Converts a distance from the left end into span number, segment index and the fraction btwn
    ''' between the two stations that bracket it.
    ''' </summary>
    Private Function find_location(loc As Single) As wheelat
        Dim at As New wheelat
        Dim asum, bsum, dist As Single
        Dim span, tenth As Integer
        ' Outside 0 to bridgel the result carries onbridge 0 and no span data, which callers test
        ' before reading it.
        If loc < 0 Or loc > bridgel Then at.onbridge = 0 : Return at
        at.onbridge = 1
        asum = 0 : bsum = 0
        For span = 1 To Br.nspans
            asum = asum + Br.l(span - 1)
            ' asum runs over Br.l(0) to Br.l(span − 1) and bsum over Br.l(1) to Br.l(span), giving
            ' the start and end of this span.
            bsum = bsum + Br.l(span)
            ' At a support shared by two spans the earlier span matches first, placing the point
            ' at its right end.
            If loc >= asum And loc <= bsum Then
                at.span = span
                dist = loc - asum
                ' Segments 0 to 13 each pair a station with the next one, so tenth + 1 never goes
                ' past station 14.
                For tenth = 0 To 13

                    If dist >= SD(span, tenth).x And dist <= SD(span, tenth + 1).x Then
                        at.tenth = tenth
                        ' Fraction of the way across the segment: stations at 2.0 and 3.0 with
                        ' dist 2.25 give btwn 0.25.
                        at.btwn = (dist - SD(span, tenth).x) / (SD(span, tenth + 1).x - SD(span, tenth).x)
                        Return at
                    End If
                Next tenth
            End If
        Next span
    End Function

End Module

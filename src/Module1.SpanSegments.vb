Option Strict Off
Option Explicit On

Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.DocumentObjectModel.Styles
Imports MigraDoc.Rendering
Imports MigraDoc.DocumentObjectModel.Tables
Imports System.Security.Cryptography

Partial Module Module1


#Region "Beam Bar Arrangement Record"

    ''' <summary>
    ''' For span i, stores in SD(i, a).IBB and SD(i, a).ITB the largest bar number among the
    ''' I-records covering each sample point a (0 to 14). A record covers a point when the point's x
    ''' lies in the record's interval.
    ''' </summary>
    Public Sub SpanSegmentData_I(ByVal i As Integer)

        Dim a As Integer
        ' Every point starts at bar 4, and the checks below only ever raise that value. So IBB is
        ' never below 4, and neither is ITB, except in the single-span case further down, which
        ' overwrites it.
        For a = 0 To 14
            SD(i, a).IBB = 4
            SD(i, a).ITB = 4
        Next


        ' Each bottom record raises IBB only when its bar is larger, so IBB ends up as the maximum
        ' over the covering records and the order of the tests does not change it. For example, a
        ' point at x = 2.0 inside Main (Bar 6, 0 to 10) and spliceL1 (Bar 8, 1 to 3) ends with IBB
        ' = 8.
        For a = 0 To 14


            If SD(i, a).x >= Br.ISBBcut(i).X1 And SD(i, a).x <= Br.ISBBcut(i).X2 Then
                If SD(i, a).IBB < Br.ISBBcut(i).Bar Then SD(i, a).IBB = Br.ISBBcut(i).Bar


            End If


            If SD(i, a).x >= Br.ISBBcut(i).X1 And SD(i, a).x <= Br.ISBBcut(i).X2 Then
                If SD(i, a).IBB < Br.ISBBcut(i).Bar Then SD(i, a).IBB = Br.ISBBcut(i).Bar


            End If


            ' Splice records with Bar 0 are skipped outright. Main and cut records are not
            ' filtered, but a Bar of 0 can never beat the starting value of 4.
            If Br.ISBBspliceL1(i).Bar > 0 AndAlso SD(i, a).x >= Br.ISBBspliceL1(i).X1 And SD(i, a).x <= Br.ISBBspliceL1(i).X2 Then
                If SD(i, a).IBB < Br.ISBBspliceL1(i).Bar Then SD(i, a).IBB = Br.ISBBspliceL1(i).Bar


            End If


            If Br.ISBBspliceL2(i).Bar > 0 AndAlso SD(i, a).x >= Br.ISBBspliceL2(i).X1 And SD(i, a).x <= Br.ISBBspliceL2(i).X2 Then
                If SD(i, a).IBB < Br.ISBBspliceL2(i).Bar Then SD(i, a).IBB = Br.ISBBspliceL2(i).Bar


            End If


            If SD(i, a).x >= Br.ISBBMain(i).X1 And SD(i, a).x <= Br.ISBBMain(i).X2 Then
                If SD(i, a).IBB < Br.ISBBMain(i).Bar Then SD(i, a).IBB = Br.ISBBMain(i).Bar

            End If


            If Br.ISBBspliceR1(i).Bar > 0 AndAlso SD(i, a).x >= Br.ISBBspliceR1(i).X1 And SD(i, a).x <= Br.ISBBspliceR1(i).X2 Then
                If SD(i, a).IBB < Br.ISBBspliceR1(i).Bar Then SD(i, a).IBB = Br.ISBBspliceR1(i).Bar


            End If


            If Br.ISBBspliceR2(i).Bar > 0 AndAlso SD(i, a).x >= Br.ISBBspliceR2(i).X1 And SD(i, a).x <= Br.ISBBspliceR2(i).X2 Then
                If SD(i, a).IBB < Br.ISBBspliceR2(i).Bar Then SD(i, a).IBB = Br.ISBBspliceR2(i).Bar

            End If


        Next


        ' With one span, the top value ignores x and is set at every point to the larger bar of
        ' record i + 1's Main and cut. It is assigned directly, so a value below 4 replaces the
        ' default.
        If Br.nspans = 1 Then
            For a = 0 To 14
                If Br.ISTBMain(i + 1).Bar < Br.ISTBcut(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBcut(i + 1).Bar
                Else
                    SD(i, a).ITB = Br.ISTBMain(i + 1).Bar
                End If

            Next

            Exit Sub
        End If


        ' The first span looks only at record i + 1, the one at its right end. That record's X1 is
        ' in this span's coordinates, so the coverage test is x >= X1, and only the L splices sit
        ' here.
        If i = 1 Then
            For a = 0 To 14

                If SD(i, a).x >= Br.ISTBMain(i + 1).X1 AndAlso SD(i, a).ITB < Br.ISTBMain(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBMain(i + 1).Bar
                End If


                If SD(i, a).x >= Br.ISTBcut(i + 1).X1 AndAlso SD(i, a).ITB < Br.ISTBcut(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBcut(i + 1).Bar
                End If


                If Br.ISTBspliceL1(i + 1).Bar > 0 AndAlso SD(i, a).x >= Br.ISTBspliceL1(i + 1).X1 And SD(i, a).x <= Br.ISTBspliceL1(i + 1).X2 AndAlso SD(i, a).ITB < Br.ISTBspliceL1(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBspliceL1(i + 1).Bar
                End If


                If Br.ISTBspliceL2(i + 1).Bar > 0 AndAlso SD(i, a).x >= Br.ISTBspliceL2(i + 1).X1 And SD(i, a).x <= Br.ISTBspliceL2(i + 1).X2 AndAlso SD(i, a).ITB < Br.ISTBspliceL2(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBspliceL2(i + 1).Bar
                End If

            Next


        ElseIf i = Br.nspans Then

            ' The last span looks only at record i, at its left end. That record's X2 is in this
            ' span's coordinates, so the test is x <= X2, and only the R splices of that record
            ' apply.
            For a = 0 To 14

                If SD(i, a).x <= Br.ISTBMain(i).X2 AndAlso SD(i, a).ITB < Br.ISTBMain(i).Bar Then
                    SD(i, a).ITB = Br.ISTBMain(i).Bar
                End If


                If SD(i, a).x <= Br.ISTBcut(i).X2 AndAlso SD(i, a).ITB < Br.ISTBcut(i).Bar Then
                    SD(i, a).ITB = Br.ISTBcut(i).Bar
                End If


                If Br.ISTBspliceR1(i).Bar > 0 AndAlso SD(i, a).x >= Br.ISTBspliceR1(i).X1 And SD(i, a).x <= Br.ISTBspliceR1(i).X2 AndAlso SD(i, a).ITB < Br.ISTBspliceR1(i).Bar Then
                    SD(i, a).ITB = Br.ISTBspliceR1(i).Bar
                End If


                If Br.ISTBspliceR2(i).Bar > 0 AndAlso SD(i, a).x >= Br.ISTBspliceR2(i).X1 And SD(i, a).x <= Br.ISTBspliceR2(i).X2 AndAlso SD(i, a).ITB < Br.ISTBspliceR2(i).Bar Then
                    SD(i, a).ITB = Br.ISTBspliceR2(i).Bar
                End If

            Next

        Else

            ' An interior span combines both ends: the R splices and the x <= X2 tests of record
            ' i, then the L splices and the x >= X1 tests of record i + 1. ITB keeps the largest
            ' of all of them.
            For a = 0 To 14

                If SD(i, a).x <= Br.ISTBMain(i).X2 AndAlso SD(i, a).ITB < Br.ISTBMain(i).Bar Then
                    SD(i, a).ITB = Br.ISTBMain(i).Bar
                End If


                If SD(i, a).x <= Br.ISTBcut(i).X2 AndAlso SD(i, a).ITB < Br.ISTBcut(i).Bar Then
                    SD(i, a).ITB = Br.ISTBcut(i).Bar
                End If


                If Br.ISTBspliceR1(i).Bar > 0 AndAlso SD(i, a).x >= Br.ISTBspliceR1(i).X1 And SD(i, a).x <= Br.ISTBspliceR1(i).X2 AndAlso SD(i, a).ITB < Br.ISTBspliceR1(i).Bar Then
                    SD(i, a).ITB = Br.ISTBspliceR1(i).Bar
                End If


                If Br.ISTBspliceR2(i).Bar > 0 AndAlso SD(i, a).x >= Br.ISTBspliceR2(i).X1 And SD(i, a).x <= Br.ISTBspliceR2(i).X2 AndAlso SD(i, a).ITB < Br.ISTBspliceR2(i).Bar Then
                    SD(i, a).ITB = Br.ISTBspliceR2(i).Bar
                End If


                If SD(i, a).x >= Br.ISTBMain(i + 1).X1 AndAlso SD(i, a).ITB < Br.ISTBMain(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBMain(i + 1).Bar
                End If


                If SD(i, a).x >= Br.ISTBcut(i + 1).X1 AndAlso SD(i, a).ITB < Br.ISTBcut(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBcut(i + 1).Bar
                End If


                If Br.ISTBspliceL1(i + 1).Bar > 0 AndAlso SD(i, a).x >= Br.ISTBspliceL1(i + 1).X1 And SD(i, a).x <= Br.ISTBspliceL1(i + 1).X2 AndAlso SD(i, a).ITB < Br.ISTBspliceL1(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBspliceL1(i + 1).Bar
                End If


                If Br.ISTBspliceL2(i + 1).Bar > 0 AndAlso SD(i, a).x >= Br.ISTBspliceL2(i + 1).X1 And SD(i, a).x <= Br.ISTBspliceL2(i + 1).X2 AndAlso SD(i, a).ITB < Br.ISTBspliceL2(i + 1).Bar Then
                    SD(i, a).ITB = Br.ISTBspliceL2(i + 1).Bar
                End If

            Next

        End If


    End Sub

    ''' <summary>
    ''' Same procedure as SpanSegmentData_I, applied to the E-prefixed records and written to SD(i,
    ''' a).EBB and SD(i, a).ETB.
    ''' </summary>
    Public Sub SpanSegmentData_E(ByVal i As Integer)

        Dim a As Integer
        For a = 0 To 14
            SD(i, a).EBB = 4
            SD(i, a).ETB = 4
        Next


        For a = 0 To 14

            If SD(i, a).x >= Br.ESBBMain(i).X1 And SD(i, a).x <= Br.ESBBMain(i).X2 Then
                If SD(i, a).EBB < Br.ESBBMain(i).Bar Then SD(i, a).EBB = Br.ESBBMain(i).Bar
            End If

            If SD(i, a).x >= Br.ESBBcut(i).X1 And SD(i, a).x <= Br.ESBBcut(i).X2 Then
                If SD(i, a).EBB < Br.ESBBcut(i).Bar Then SD(i, a).EBB = Br.ESBBcut(i).Bar
            End If

            If SD(i, a).x >= Br.ESBBcut(i).X1 And SD(i, a).x <= Br.ESBBcut(i).X2 Then
                If SD(i, a).EBB < Br.ESBBcut(i).Bar Then SD(i, a).EBB = Br.ESBBcut(i).Bar
            End If


            If Br.ESBBspliceL1(i).Bar > 0 AndAlso SD(i, a).x >= Br.ESBBspliceL1(i).X1 And SD(i, a).x <= Br.ESBBspliceL1(i).X2 Then
                If SD(i, a).EBB < Br.ESBBspliceL1(i).Bar Then SD(i, a).EBB = Br.ESBBspliceL1(i).Bar
            End If


            If Br.ESBBspliceL2(i).Bar > 0 AndAlso SD(i, a).x >= Br.ESBBspliceL2(i).X1 And SD(i, a).x <= Br.ESBBspliceL2(i).X2 Then
                If SD(i, a).EBB < Br.ESBBspliceL2(i).Bar Then SD(i, a).EBB = Br.ESBBspliceL2(i).Bar
            End If

            If Br.ESBBspliceR1(i).Bar > 0 AndAlso SD(i, a).x >= Br.ESBBspliceR1(i).X1 And SD(i, a).x <= Br.ESBBspliceR1(i).X2 Then
                If SD(i, a).EBB < Br.ESBBspliceR1(i).Bar Then SD(i, a).EBB = Br.ESBBspliceR1(i).Bar
            End If

            If Br.ESBBspliceR2(i).Bar > 0 AndAlso SD(i, a).x >= Br.ESBBspliceR2(i).X1 And SD(i, a).x <= Br.ESBBspliceR2(i).X2 Then
                If SD(i, a).EBB < Br.ESBBspliceR2(i).Bar Then SD(i, a).EBB = Br.ESBBspliceR2(i).Bar
            End If
        Next

        ' Single span: ETB at every point is the larger bar of record i + 1's Main and cut,
        ' assigned directly rather than raised from 4.
        If Br.nspans = 1 Then

            For a = 0 To 14

                If Br.ESTBMain(i + 1).Bar < Br.ESTBcut(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBcut(i + 1).Bar
                Else
                    SD(i, a).ETB = Br.ESTBMain(i + 1).Bar
                End If

            Next
            Exit Sub
        End If


        If i = 1 Then
            For a = 0 To 14

                If SD(i, a).x >= Br.ESTBMain(i + 1).X1 AndAlso SD(i, a).ETB < Br.ESTBMain(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBMain(i + 1).Bar
                End If

                If SD(i, a).x >= Br.ESTBcut(i + 1).X1 AndAlso SD(i, a).ETB < Br.ESTBcut(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBcut(i + 1).Bar
                End If

                If Br.ESTBspliceL1(i + 1).Bar > 0 AndAlso SD(i, a).x >= Br.ESTBspliceL1(i + 1).X1 And SD(i, a).x <= Br.ESTBspliceL1(i + 1).X2 AndAlso SD(i, a).ETB < Br.ESTBspliceL1(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBspliceL1(i + 1).Bar
                End If

                If Br.ESTBspliceL2(i + 1).Bar > 0 AndAlso SD(i, a).x >= Br.ESTBspliceL2(i + 1).X1 And SD(i, a).x <= Br.ESTBspliceL2(i + 1).X2 AndAlso SD(i, a).ETB < Br.ESTBspliceL2(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBspliceL2(i + 1).Bar
                End If

            Next

        ElseIf i = Br.nspans Then

            For a = 0 To 14
                If SD(i, a).x <= Br.ESTBMain(i).X2 AndAlso SD(i, a).ETB < Br.ESTBMain(i).Bar Then
                    SD(i, a).ETB = Br.ESTBMain(i).Bar
                End If

                If SD(i, a).x <= Br.ESTBcut(i).X2 AndAlso SD(i, a).ETB < Br.ESTBcut(i).Bar Then
                    SD(i, a).ETB = Br.ESTBcut(i).Bar
                End If

                If Br.ESTBspliceR1(i).Bar > 0 AndAlso SD(i, a).x >= Br.ESTBspliceR1(i).X1 And SD(i, a).x <= Br.ESTBspliceR1(i).X2 AndAlso SD(i, a).ETB < Br.ESTBspliceR1(i).Bar Then
                    SD(i, a).ETB = Br.ESTBspliceR1(i).Bar
                End If

                If Br.ESTBspliceR2(i).Bar > 0 AndAlso SD(i, a).x >= Br.ESTBspliceR2(i).X1 And SD(i, a).x <= Br.ESTBspliceR2(i).X2 AndAlso SD(i, a).ETB < Br.ESTBspliceR2(i).Bar Then
                    SD(i, a).ETB = Br.ESTBspliceR2(i).Bar
                End If
            Next

        Else

            For a = 0 To 14

                If SD(i, a).x <= Br.ESTBMain(i).X2 AndAlso SD(i, a).ETB < Br.ESTBMain(i).Bar Then
                    SD(i, a).ETB = Br.ESTBMain(i).Bar
                End If

                If SD(i, a).x <= Br.ESTBcut(i).X2 AndAlso SD(i, a).ETB < Br.ESTBcut(i).Bar Then
                    SD(i, a).ETB = Br.ESTBcut(i).Bar
                End If

                If Br.ESTBspliceR1(i).Bar > 0 AndAlso SD(i, a).x >= Br.ESTBspliceR1(i).X1 And SD(i, a).x <= Br.ESTBspliceR1(i).X2 AndAlso SD(i, a).ETB < Br.ESTBspliceR1(i).Bar Then
                    SD(i, a).ETB = Br.ESTBspliceR1(i).Bar
                End If

                If Br.ESTBspliceR2(i).Bar > 0 AndAlso SD(i, a).x >= Br.ESTBspliceR2(i).X1 And SD(i, a).x <= Br.ESTBspliceR2(i).X2 AndAlso SD(i, a).ETB < Br.ESTBspliceR2(i).Bar Then
                    SD(i, a).ETB = Br.ESTBspliceR2(i).Bar
                End If

                If SD(i, a).x >= Br.ESTBMain(i + 1).X1 AndAlso SD(i, a).ETB < Br.ESTBMain(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBMain(i + 1).Bar
                End If

                If SD(i, a).x >= Br.ESTBcut(i + 1).X1 AndAlso SD(i, a).ETB < Br.ESTBcut(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBcut(i + 1).Bar
                End If

                If Br.ESTBspliceL1(i + 1).Bar > 0 AndAlso SD(i, a).x >= Br.ESTBspliceL1(i + 1).X1 And SD(i, a).x <= Br.ESTBspliceL1(i + 1).X2 AndAlso SD(i, a).ETB < Br.ESTBspliceL1(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBspliceL1(i + 1).Bar
                End If

                If Br.ESTBspliceL2(i + 1).Bar > 0 AndAlso SD(i, a).x >= Br.ESTBspliceL2(i + 1).X1 And SD(i, a).x <= Br.ESTBspliceL2(i + 1).X2 AndAlso SD(i, a).ETB < Br.ESTBspliceL2(i + 1).Bar Then
                    SD(i, a).ETB = Br.ESTBspliceL2(i + 1).Bar
                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Looks up the bottom-bar Ld only for bar numbers 4 to 11. Any other number, such as 3 or 12,
    ''' returns 0 without touching Br.LdBottom.
    ''' </summary>
    Public Function GetBB_Ld(ByVal bar As Integer) As Single
        If bar < 4 Or bar > 11 Then
            GetBB_Ld = 0
        Else
            GetBB_Ld = Br.LdBottom(bar)
        End If
    End Function

    ''' <summary>
    ''' Same range rule as GetBB_Ld, reading Br.LdTop instead.
    ''' </summary>
    Public Function GetTB_Ld(ByVal bar As Integer) As Single
        If bar < 4 Or bar > 11 Then
            GetTB_Ld = 0
        Else
            GetTB_Ld = Br.LdTop(bar)
        End If
    End Function

    ''' <summary>
    ''' Returns the area a cut bottom bar of span i supplies at x. It rises linearly from x1 to x1 +
    ''' Ld, stays at full AsBar(Bar) in the middle, and falls linearly to x2.
    ''' </summary>
    Public Function GetAsBBCut_I(ByVal i As Integer, ByVal x As Single) As Single
        Dim Ast, Astt, xx1, xx2 As Single, x1, xLd1, xLd2, x2 As Single

        ' A point inside the ext zones at either end, or within 0.0001 of their edge, gets no
        ' area, whatever LdBarEnd says.
        xx1 = Br.ISBBcut(i).X1 + Br.ISBBcut(i).ext1 + 0.0001
        xx2 = Br.ISBBcut(i).X2 - Br.ISBBcut(i).ext2 - 0.0001
        If x <= xx1 Or x >= xx2 Then GetAsBBCut_I = 0 : Exit Function

        ' With LdBarEnd the ramps are measured from the bar's physical ends, so they start inside
        ' the zero zone. For example, with X1 = 0, ext1 = 1 and Ld = 3, a point at x = 1.5 already
        ' gets AsBar * 0.5.
        If Br.LdBarEnd Then
            x1 = Br.ISBBcut(i).X1
            x2 = Br.ISBBcut(i).X2

        Else
            x1 = Br.ISBBcut(i).X1 + Br.ISBBcut(i).ext1
            x2 = Br.ISBBcut(i).X2 - Br.ISBBcut(i).ext2

        End If

        ' Both ramps span exactly Ld: (x - x1)/(xLd1 - x1) equals (x - x1)/Ld, and the falling
        ' form equals (x2 - x)/Ld.
        xLd1 = x1 + Br.ISBBcut(i).Ld
        xLd2 = x2 - Br.ISBBcut(i).Ld

        ' Both conditions reduce to x2 - x1 < Ld, so a bar shorter than Ld contributes nothing
        ' anywhere.
        If xLd2 < x1 Or xLd1 > x2 Then GetAsBBCut_I = 0 : Exit Function

        ' The bar length is between Ld and 2Ld, so the ramps overlap and the bar never reaches
        ' full area. The result is the lower of the two ramps, which is the rising ramp left of
        ' xLd2 and the falling ramp right of xLd1.
        If xLd2 < xLd1 Then
            If x < xLd2 Then
                GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (x - x1) / (xLd1 - x1)
            ElseIf x > xLd1 Then
                GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (1 - (x - xLd2) / (x2 - xLd2))
            Else
                Ast = AsBar(Br.ISBBcut(i).Bar) * (x - x1) / (xLd1 - x1)
                Astt = AsBar(Br.ISBBcut(i).Bar) * (1 - (x - xLd2) / (x2 - xLd2))
                If Ast > Astt Then
                    GetAsBBCut_I = Astt
                Else
                    GetAsBBCut_I = Ast
                End If

            End If

        Else
            ' Normal case, for example x1 = 0, x2 = 10, Ld = 3: x = 1.5 gives 0.5 * AsBar, x = 5
            ' gives the full AsBar, and x = 8.5 gives 0.5 * AsBar.
            If x < xLd1 Then
                GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (x - x1) / (xLd1 - x1)
            ElseIf x > xLd2 Then
                GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (1 - (x - xLd2) / (x2 - xLd2))
            Else
                GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar)
            End If

        End If

    End Function

    ''' <summary>
    ''' Returns the area a cut top bar over a support supplies at x in span i. It uses the record of
    ''' the nearer support and the same linear ramp over Ld.
    ''' </summary>
    Public Function GetAsTBCut_I(ByVal i As Integer, ByVal x As Single) As Single
        Dim XX1, XX2, x1 As Single, x2 As Single
        Dim Ast, Astt As Single
        ' GoLeft means the support at the span's left end and GoRight the one at its right end.
        ' tout is an Integer, so it holds the converted Booleans, -1 and 0, and the later
        ' comparison works on those numbers.
        Dim GoRight As Boolean = False
        Dim GoLeft As Boolean = True
        Dim tout As Integer
        Dim span As Single
        Ast = 0
        ' The first span always uses the support to its right and the last span the one to its
        ' left. Interior spans choose by whether x is before or after midspan l(i) / 2. The record
        ' index is span, kept in a Single.
        If i = 1 Then
            span = 2
            tout = GoRight
        ElseIf i = Br.nspans Then
            span = i
            tout = GoLeft
        ElseIf x < Br.l(i) / 2 Then
            span = i
            tout = GoLeft
        Else
            span = i + 1
            tout = GoRight
        End If

        ' Record span straddles the support between spans span - 1 and span. Adding l(span - 1)
        ' puts its X2, which is in span coordinates, into the frame starting at span - 1, where X1
        ' already lies.
        XX1 = Br.ISTBcut(span).X1 + Br.ISTBcut(span).ext1
        XX2 = Br.l(span - 1) + Br.ISTBcut(span).X2 - Br.ISTBcut(span).ext2

        ' Unlike the bottom version, the ramps always start at the ext-trimmed ends XX1 and XX2.
        ' Here LdBarEnd only moves the full-area points. For example, X1 = 2, ext1 = 0.5, Ld = 3
        ' and x = 4 give 0.5 * AsBar without LdBarEnd (x1 = 5.5), but 0.6 * AsBar with it (x1 =
        ' 5).
        If Br.LdBarEnd Then
            x1 = Br.ISTBcut(span).X1 + Br.ISTBcut(span).Ld
            x2 = Br.l(span - 1) + Br.ISTBcut(span).X2 - Br.ISTBcut(span).Ld

        Else
            x1 = Br.ISTBcut(span).X1 + Br.ISTBcut(span).ext1 + Br.ISTBcut(span).Ld
            x2 = Br.l(span - 1) + Br.ISTBcut(span).X2 - Br.ISTBcut(span).ext2 - Br.ISTBcut(span).Ld

        End If


        ' Only the bar end that lies in span i is checked. For a left support, x is first shifted
        ' by l(span - 1) into the record's frame. The change to x stays local because it is passed
        ' ByVal.
        If tout = GoRight Then
            If x <= XX1 + 0.0001 Then GetAsTBCut_I = 0 : Exit Function
        Else
            x = x + Br.l(span - 1)
            If x >= XX2 - 0.0001 Then GetAsTBCut_I = 0 : Exit Function

        End If

        ' The full-area points have crossed, so the area is the lower of the rising and falling
        ' ramps.
        If x2 < x1 Then
            If x < x2 Then
                GetAsTBCut_I = AsBar(Br.ISTBcut(span).Bar) * (x - XX1) / (x1 - XX1)
            ElseIf x > x1 Then
                GetAsTBCut_I = AsBar(Br.ISTBcut(span).Bar) * (1 - (x - x2) / (XX2 - x2))
            Else
                Ast = AsBar(Br.ISTBcut(span).Bar) * (x - XX1) / (x1 - XX1)
                Astt = AsBar(Br.ISTBcut(span).Bar) * (1 - (x - x2) / (XX2 - x2))
                If Ast > Astt Then
                    GetAsTBCut_I = Astt
                Else
                    GetAsTBCut_I = Ast
                End If

            End If

        Else
            ' Below x1 the area rises from XX1, above x2 it falls to XX2, and in between it is the
            ' full AsBar of the record's bar.
            If x < x1 Then
                GetAsTBCut_I = AsBar(Br.ISTBcut(span).Bar) * (x - XX1) / (x1 - XX1)
            ElseIf x > x2 Then
                GetAsTBCut_I = AsBar(Br.ISTBcut(span).Bar) * (1 - (x - x2) / (XX2 - x2))
            Else
                GetAsTBCut_I = AsBar(Br.ISTBcut(span).Bar)
            End If
        End If

    End Function

    ''' <summary>
    ''' Same computation as GetAsBBCut_I, on the E-prefixed bottom cut records.
    ''' </summary>
    Public Function GetAsBBCut_E(ByVal i As Integer, ByVal x As Single) As Single
        Dim Ast, Astt, xx1, xx2 As Single, x1, xLd1, xLd2, x2 As Single

        xx1 = Br.ESBBcut(i).X1 + Br.ESBBcut(i).ext1 + 0.0001
        xx2 = Br.ESBBcut(i).X2 - Br.ESBBcut(i).ext2 - 0.0001
        If x <= xx1 Or x >= xx2 Then GetAsBBCut_E = 0 : Exit Function

        If Br.LdBarEnd Then
            x1 = Br.ESBBcut(i).X1
            x2 = Br.ESBBcut(i).X2

        Else
            x1 = Br.ESBBcut(i).X1 + Br.ESBBcut(i).ext1
            x2 = Br.ESBBcut(i).X2 - Br.ESBBcut(i).ext2

        End If

        xLd1 = x1 + Br.ESBBcut(i).Ld
        xLd2 = x2 - Br.ESBBcut(i).Ld

        If xLd2 < x1 Or xLd1 > x2 Then GetAsBBCut_E = 0 : Exit Function

        If xLd2 < xLd1 Then
            If x < xLd2 Then
                GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (x - x1) / (xLd1 - x1)
            ElseIf x > xLd1 Then
                GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (1 - (x - xLd2) / (x2 - xLd2))
            Else
                Ast = AsBar(Br.ESBBcut(i).Bar) * (x - x1) / (xLd1 - x1)
                Astt = AsBar(Br.ESBBcut(i).Bar) * (1 - (x - xLd2) / (x2 - xLd2))
                If Ast > Astt Then
                    GetAsBBCut_E = Astt
                Else
                    GetAsBBCut_E = Ast
                End If

            End If

        Else
            If x < xLd1 Then
                GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (x - x1) / (xLd1 - x1)
            ElseIf x > xLd2 Then
                GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (1 - (x - xLd2) / (x2 - xLd2))
            Else
                GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar)
            End If

        End If

    End Function

    ''' <summary>
    ''' Same computation as GetAsTBCut_I, on the E-prefixed top cut records.
    ''' </summary>
    Public Function GetAsTBCut_E(ByVal i As Integer, ByVal x As Single) As Single
        Dim XX1, XX2, x1 As Single, x2 As Single
        Dim Ast, Astt As Single
        Dim GoRight As Boolean = False
        Dim GoLeft As Boolean = True
        Dim tout As Integer
        Dim span As Single
        Ast = 0
        If i = 1 Then
            span = 2
            tout = GoRight
        ElseIf i = Br.nspans Then
            span = i
            tout = GoLeft
        ElseIf x < Br.l(i) / 2 Then
            span = i
            tout = GoLeft
        Else
            span = i + 1
            tout = GoRight
        End If

        XX1 = Br.ESTBcut(span).X1 + Br.ESTBcut(span).ext1
        XX2 = Br.l(span - 1) + Br.ESTBcut(span).X2 - Br.ESTBcut(span).ext2

        If Br.LdBarEnd Then
            x1 = Br.ESTBcut(span).X1 + Br.ESTBcut(span).Ld
            x2 = Br.l(span - 1) + Br.ESTBcut(span).X2 - Br.ESTBcut(span).Ld

        Else
            x1 = Br.ESTBcut(span).X1 + Br.ESTBcut(span).ext1 + Br.ESTBcut(span).Ld
            x2 = Br.l(span - 1) + Br.ESTBcut(span).X2 - Br.ESTBcut(span).ext2 - Br.ESTBcut(span).Ld

        End If


        If tout = GoRight Then
            If x <= XX1 + 0.0001 Then GetAsTBCut_E = 0 : Exit Function
        Else
            x = x + Br.l(span - 1)
            If x >= XX2 - 0.0001 Then GetAsTBCut_E = 0 : Exit Function

        End If

        If x2 < x1 Then
            If x < x2 Then
                GetAsTBCut_E = AsBar(Br.ESTBcut(span).Bar) * (x - XX1) / (x1 - XX1)
            ElseIf x > x1 Then
                GetAsTBCut_E = AsBar(Br.ESTBcut(span).Bar) * (1 - (x - x2) / (XX2 - x2))
            Else
                Ast = AsBar(Br.ESTBcut(span).Bar) * (x - XX1) / (x1 - XX1)
                Astt = AsBar(Br.ESTBcut(span).Bar) * (1 - (x - x2) / (XX2 - x2))
                If Ast > Astt Then
                    GetAsTBCut_E = Astt
                Else
                    GetAsTBCut_E = Ast
                End If

            End If

        Else
            If x < x1 Then
                GetAsTBCut_E = AsBar(Br.ESTBcut(span).Bar) * (x - XX1) / (x1 - XX1)
            ElseIf x > x2 Then
                GetAsTBCut_E = AsBar(Br.ESTBcut(span).Bar) * (1 - (x - x2) / (XX2 - x2))
            Else
                GetAsTBCut_E = AsBar(Br.ESTBcut(span).Bar)
            End If
        End If

    End Function

    ''' <summary>
    ''' Sorts span i's bottom check points ISBSCP(i, 1 to nISBSCP(i)) in place by ascending X using
    ''' selection sort. Index 0 is not touched, and a count of 0 leaves the array as it is.
    ''' </summary>
    Public Sub SortBottomSpanSection_I(ByVal i As Integer)

        Dim j, k, m As Integer
        Dim a As Single
        Dim temp As SectionCheckPoint

        For j = 1 To nISBSCP(i)
            a = ISBSCP(i, j).X
            ' m stays -1 unless a later entry has a strictly smaller X. Ties therefore cause no
            ' swap, and an already-minimal entry stays where it is.
            m = -1
            For k = j To nISBSCP(i)
                If ISBSCP(i, k).X < a Then
                    a = ISBSCP(i, k).X
                    m = k
                End If
            Next

            ' Any index found by the scan is at least j, which is at least 1, so m > 0 means a
            ' smaller entry was found and must be swapped into position j.
            If m > 0 Then
                temp = ISBSCP(i, j)
                ISBSCP(i, j) = ISBSCP(i, m)
                ISBSCP(i, m) = temp
            End If

        Next

    End Sub
    ''' <summary>
    ''' Same selection sort, applied to the top check points ISTSCP(i, 1 to nISTSCP(i)).
    ''' </summary>
    Public Sub SortTopSpanSection_I(ByVal i As Integer)

        Dim j, k, m As Integer
        Dim a As Single
        Dim temp As SectionCheckPoint

        For j = 1 To nISTSCP(i)
            a = ISTSCP(i, j).X
            m = -1
            For k = j To nISTSCP(i)
                If ISTSCP(i, k).X < a Then
                    a = ISTSCP(i, k).X
                    m = k
                End If
            Next

            If m > 0 Then
                temp = ISTSCP(i, j)
                ISTSCP(i, j) = ISTSCP(i, m)
                ISTSCP(i, m) = temp
            End If

        Next

    End Sub

    ''' <summary>
    ''' Same selection sort, applied to the E-prefixed bottom check points ESBSCP.
    ''' </summary>
    Public Sub SortBottomSpanSection_E(ByVal i As Integer)

        Dim j, k, m As Integer
        Dim a As Single
        Dim temp As SectionCheckPoint

        For j = 1 To nESBSCP(i)
            a = ESBSCP(i, j).X
            m = -1
            For k = j To nESBSCP(i)
                If ESBSCP(i, k).X < a Then
                    a = ESBSCP(i, k).X
                    m = k
                End If
            Next

            If m > 0 Then
                temp = ESBSCP(i, j)
                ESBSCP(i, j) = ESBSCP(i, m)
                ESBSCP(i, m) = temp
            End If

        Next

    End Sub
    ''' <summary>
    ''' Same selection sort, applied to the E-prefixed top check points ESTSCP.
    ''' </summary>
    Public Sub SortTopSpanSection_E(ByVal i As Integer)

        Dim j, k, m As Integer
        Dim a As Single
        Dim temp As SectionCheckPoint

        For j = 1 To nESTSCP(i)
            a = ESTSCP(i, j).X
            m = -1
            For k = j To nESTSCP(i)
                If ESTSCP(i, k).X < a Then
                    a = ESTSCP(i, k).X
                    m = k
                End If
            Next

            If m > 0 Then
                temp = ESTSCP(i, j)
                ESTSCP(i, j) = ESTSCP(i, m)
                ESTSCP(i, m) = temp
            End If

        Next

    End Sub

#End Region


End Module

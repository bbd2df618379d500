' Builds, for every span, a list of positions where the top (ISTBS) or bottom (ESBBS)
' reinforcement changes bar size, sorted by X, and then answers section checks at a given X from
' those lists. setTopBarSections_I and setBottomBarSections_E fill the shared module arrays
' ISTBS/nISTBS and ESBBS/nESBBS from the main-bar and splice records in Br. getTopSection_I and
' getBottomSection_E read those arrays, so the set routine for a face must run before its get
' routine. Each get call blends the bar sizes on either side of X and adds any cut-bar area. It
' then interpolates depth, required steel and service moment over the SD mesh and passes them to
' FindSmax for the spacing limit. The top path uses negative moments and the bottom path uses
' positive ones.
Imports PdfiumViewer
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.Rendering
Imports MigraDoc.DocumentObjectModel.Tables
Imports System.Math


Partial Module Module1

    'rebar variables


    'top rebar
    Public Sub setTopBarSections_I()
        ' Each span gets its own list, restarted at a count of zero. The entries are (X, Bar,
        ' Reff) breakpoints, appended by the blocks below and sorted by X at the end of the
        ' iteration. Apart from ties, the order of the blocks only decides which entries exist,
        ' not where they end up.
        For i = 1 To Br.nspans
            nISTBS(i) = 0

            ' The first span only describes the bars reaching into it from the next span, so its
            ' splice and main-bar records are read at index i + 1 and no entry at X = 0 is added.
            ' With a single span, this branch is the only one taken.
            If i = 1 Then
                ' A first-layer splice adds two points. Its start carries the splice bar, and its
                ' end carries whatever continues past it: the second splice if there is one,
                ' otherwise the main bar.
                If Br.ISTBspliceL1(i + 1).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceL1(i + 1).X1
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL1(i + 1).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL1(i + 1).Reff

                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceL1(i + 1).X2
                    If Br.ISTBspliceL2(i + 1).Bar > 0 Then
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL2(i + 1).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL2(i + 1).Reff
                    Else
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i + 1).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i + 1).Reff
                    End If
                End If

                ' The second splice starts on the first splice's bar and hands over to the main
                ' bar at its end.
                If Br.ISTBspliceL2(i + 1).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceL2(i + 1).X1
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL1(i + 1).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL1(i + 1).Reff

                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceL2(i + 1).X2
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i + 1).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i + 1).Reff
                End If

                ' The main bar's start still carries a splice bar (L2 before L1) when splices
                ' exist, so the size changes gradually up to the splice end. Example: l(1) = 10,
                ' L1 from 6 to 8, main starting at 7 and no L2 give sorted points 6 (L1), 7 (L1),
                ' 8 (main), 10 (main). At X = 7.5, getTopSection_I weighs the L1 and main bars
                ' half and half.
                If Br.ISTBspliceL1(i + 1).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBMain(i + 1).X1
                    If Br.ISTBspliceL2(i + 1).Bar > 0 Then
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL2(i + 1).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL2(i + 1).Reff
                    Else
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL1(i + 1).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL1(i + 1).Reff
                    End If
                Else
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBMain(i + 1).X1
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i + 1).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i + 1).Reff
                End If
                ' The closing entry at the span length means that positions up to Br.l(i) fall
                ' between two breakpoints.
                nISTBS(i) += 1
                ISTBS(i, nISTBS(i)).X = Br.l(i)
                ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i + 1).Bar
                ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i + 1).Reff


            ElseIf i = Br.nspans Then
                nISTBS(i) += 1
                ISTBS(i, nISTBS(i)).X = 0
                ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i).Bar
                ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i).Reff

                ' R2 mirrors L2: it carries the main bar at its start and R1's bar at its end.
                If Br.ISTBspliceR2(i).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceR2(i).X1
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i).Reff

                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceR2(i).X2
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR1(i).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR1(i).Reff
                End If

                ' R1 starts on R2's bar if R2 exists, otherwise on the main bar, and ends on its
                ' own bar.
                If Br.ISTBspliceR1(i).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceR1(i).X1
                    If Br.ISTBspliceR2(i).Bar > 0 Then
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR2(i).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR2(i).Reff
                    Else
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i).Reff
                    End If

                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceR1(i).X2
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR1(i).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR1(i).Reff
                End If

                ' At the main bar's end, the splice bar is carried again (R2 before R1) when a
                ' splice exists.
                If Br.ISTBspliceR1(i).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBMain(i).X2
                    If Br.ISTBspliceR2(i).Bar > 0 Then
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR2(i).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR2(i).Reff
                    Else
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR1(i).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR1(i).Reff
                    End If
                Else
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBMain(i).X2
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i).Reff
                End If
            Else
                'initial bars
                nISTBS(i) += 1
                ' Interior spans combine both groups. The left group comes from span i's main bar
                ' and right splices, starting at X = 0. The right group comes from span i + 1's
                ' main bar and left splices, ending at Br.l(i).
                ISTBS(i, nISTBS(i)).X = 0
                ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i).Bar
                ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i).Reff


                If Br.ISTBspliceR2(i).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceR2(i).X1
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i).Reff

                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceR2(i).X2
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR1(i).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR1(i).Reff
                End If

                If Br.ISTBspliceR1(i).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceR1(i).X1
                    If Br.ISTBspliceR2(i).Bar > 0 Then
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR2(i).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR2(i).Reff
                    Else
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i).Reff
                    End If

                    nISTBS(i) += 1
                    ' This 1/1000 shift, and the matching shifts below, pull the left group's end
                    ' down and push the right group's start up. If both groups land on the same X,
                    ' their points therefore stay distinct and the left group's point sorts first.
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceR1(i).X2 - 1 / 1000
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR1(i).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR1(i).Reff
                End If

                If Br.ISTBspliceR1(i).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBMain(i).X2
                    If Br.ISTBspliceR2(i).Bar > 0 Then
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR2(i).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR2(i).Reff
                    Else
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceR1(i).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceR1(i).Reff
                    End If
                Else
                    nISTBS(i) += 1
                    ' Same downward shift as the R1 end above, used when there is no right splice.
                    ISTBS(i, nISTBS(i)).X = Br.ISTBMain(i).X2 - 1 / 1000
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i).Reff
                End If

                'initial bars
                If Br.ISTBspliceL1(i + 1).Bar > 0 Then
                    nISTBS(i) += 1
                    ' Upward shift that pairs with the downward shifts on the left group's end.
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceL1(i + 1).X1 + 1 / 1000
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL1(i + 1).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL1(i + 1).Reff

                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceL1(i + 1).X2
                    If Br.ISTBspliceL2(i + 1).Bar > 0 Then
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL2(i + 1).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL2(i + 1).Reff
                    Else
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i + 1).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i + 1).Reff
                    End If
                End If

                If Br.ISTBspliceL2(i + 1).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceL2(i + 1).X1
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL1(i + 1).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL1(i + 1).Reff

                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBspliceL2(i + 1).X2
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i + 1).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i + 1).Reff
                End If


                If Br.ISTBspliceL1(i + 1).Bar > 0 Then
                    nISTBS(i) += 1
                    ISTBS(i, nISTBS(i)).X = Br.ISTBMain(i + 1).X1
                    If Br.ISTBspliceL2(i + 1).Bar > 0 Then
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL2(i + 1).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL2(i + 1).Reff
                    Else
                        ISTBS(i, nISTBS(i)).Bar = Br.ISTBspliceL1(i + 1).Bar
                        ISTBS(i, nISTBS(i)).Reff = Br.ISTBspliceL1(i + 1).Reff
                    End If
                Else
                    nISTBS(i) += 1
                    ' Upward shift for the right group's start when span i + 1 has no left splice.
                    ISTBS(i, nISTBS(i)).X = Br.ISTBMain(i + 1).X1 + 1 / 1000
                    ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i + 1).Bar
                    ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i + 1).Reff
                End If
                nISTBS(i) += 1
                ' Closing entry at the span length, carrying span i + 1's main bar.
                ISTBS(i, nISTBS(i)).X = Br.l(i)
                ISTBS(i, nISTBS(i)).Bar = Br.ISTBMain(i + 1).Bar
                ISTBS(i, nISTBS(i)).Reff = Br.ISTBMain(i + 1).Reff

            End If

            'sort the bar sections
            Dim k As Integer
            Dim j As Integer
            Dim min As Single
            Dim minj As Integer
            Dim temp As BarSection

            ' Selection sort on X. Because the test is <=, the scan from k = j always sets minj to
            ' at least j, so a swap happens on every pass, sometimes with itself. Among equal X
            ' values, the one with the highest index is moved forward, so ties can change their
            ' appended order.
            For j = 1 To nISTBS(i)
                min = ISTBS(i, j).X
                minj = -1
                For k = j To nISTBS(i)
                    If ISTBS(i, k).X <= min Then
                        min = ISTBS(i, k).X
                        minj = k
                    End If
                Next k
                If minj > 0 Then
                    temp = ISTBS(i, j)
                    ISTBS(i, j) = ISTBS(i, minj)
                    ISTBS(i, minj) = temp
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Builds a top-face check point for span i at position AtX; cbar is the bar size used when
    ''' cut-off bars are present there. The result carries the provided steel AsP, spacing Sprov,
    ''' required steel AsR, service moment Ms and the limit Smax. It reads ISTBS and nISTBS, which
    ''' setTopBarSections_I must already have filled for span i.
    ''' </summary>
    Public Function getTopSection_I(i As Integer, cbar As Integer, AtX As Single) As SectionCheckPoint
        getTopSection_I.X = AtX

        Dim j As Integer
        Dim bar1 As Integer
        Dim bar2 As Integer
        Dim xr As Single
        Dim bar3 As Integer
        Dim bar As Integer

        Dim h As Single
        Dim dn As Single
        Dim xt As Single


        Dim Al As Single
        Dim AtBCut As Integer

        ' Al is the extra area from cut-off bars at AtX. A positive value brings in the cut bar
        ' and gives Sprov = ISTSpa; otherwise Sprov is 2 * ISTSpa.
        Al = GetAsTBCut_I(i, AtX)

        If Al > 0 Then
            AtBCut = cbar
            getTopSection_I.Sprov = Br.ISTSpa
        Else
            AtBCut = 0
            getTopSection_I.Sprov = 2 * Br.ISTSpa
        End If

        Dim Ac As Single
        Dim As1 As Single

        ' Finds the first pair of neighbouring breakpoints around AtX. An exact hit on either
        ' point uses that bar alone. A position strictly between them uses both bars, with xr as
        ' the fraction of the way across: points at 6 and 8 with AtX = 6.5 give xr = 0.25. If AtX
        ' lies outside the list, or the list has fewer than two entries, nothing matches and bar1,
        ' bar2 and xr stay 0.
        For j = 1 To nISTBS(i) - 1
            If AtX = ISTBS(i, j).X Then
                bar1 = ISTBS(i, j).Bar
                bar2 = 0
                xr = 0
                Exit For
            ElseIf AtX = ISTBS(i, j + 1).X Then
                bar1 = ISTBS(i, j + 1).Bar
                bar2 = 0
                xr = 0
                Exit For
            ElseIf AtX > ISTBS(i, j).X And AtX < ISTBS(i, j + 1).X Then
                bar1 = ISTBS(i, j).Bar
                bar2 = ISTBS(i, j + 1).Bar
                xr = (AtX - ISTBS(i, j).X) / (ISTBS(i, j + 1).X - ISTBS(i, j).X)
                Exit For
            End If
        Next j

        ' bar is the largest of the two neighbouring sizes and the cut bar. It selects the DE_I
        ' row below, where size 4 is stored at row 0.
        bar3 = bar1
        If bar2 > bar3 Then bar3 = bar2
        If AtBCut > bar3 Then bar3 = AtBCut
        bar = bar3

        ' Ac averages bar diameters, and As1 adds bar areas scaled by 6 / ISTSpa. With a cut bar,
        ' the diameter is averaged with the cut bar's and Al is added to the area. With
        ' hypothetical areas 0.31 and 0.44, xr = 0.25 and ISTSpa = 12: (0.75 * 0.31 + 0.25 * 0.44)
        ' * 6 / 12 = 0.17125.
        If bar2 = 0 Then
            If AtBCut = 0 Then
                As1 = AsBar(bar1) * 6 / Br.ISTSpa
                Ac = bardia(bar1)
            Else
                Ac = (bardia(bar1) + bardia(AtBCut)) / 2
                As1 = (AsBar(bar1) + Al) * 6 / Br.ISTSpa
            End If
        Else
            If AtBCut = 0 Then
                Ac = (1 - xr) * bardia(bar1) + (xr) * bardia(bar2)
                As1 = ((1 - xr) * AsBar(bar1) + (xr) * AsBar(bar2)) * 6 / Br.ISTSpa
            Else
                Ac = ((1 - xr) * bardia(bar1) + (xr) * bardia(bar2) + bardia(AtBCut)) / 2
                As1 = ((1 - xr) * AsBar(bar1) + (xr) * AsBar(bar2) + Al) * 6 / Br.ISTSpa
            End If
        End If

        getTopSection_I.AsP = As1

        Dim asn As Single
        Dim Ms As Single
        Dim Msn As Single
        Dim ta As Single
        Dim tb As Single
        Dim te As Single
        Dim Smax As Single

        ' SD holds 15 mesh points per span, giving 14 segments. The first segment whose closed
        ' range contains AtX is used, so a point on a shared boundary takes the left segment. If
        ' AtX lies beyond the mesh, AsR, Ms and Smax are never assigned.
        For j = 0 To 13
            'determine the correct mesh segment
            If AtX >= SD(i, j).x And AtX <= SD(i, j + 1).x Then
                ' xr is reused here, now measured within the mesh segment rather than between bar
                ' breakpoints.
                xr = (AtX - SD(i, j).x) / (SD(i, j + 1).x - SD(i, j).x)
                h = SD(i, j).h + xr * (SD(i, j + 1).h - SD(i, j).h)
                ' Depth, required steel and service moment are each interpolated linearly between
                ' the segment's two mesh points, using the DE_I row chosen by bar.
                dn = DE_I(bar - 4, i, j).dneg + xr * (DE_I(bar - 4, i, j + 1).dneg - DE_I(bar - 4, i, j).dneg)
                getTopSection_I.AsR = DE_I(bar - 4, i, j).asn + xr * (DE_I(bar - 4, i, j + 1).asn - DE_I(bar - 4, i, j).asn)
                getTopSection_I.Ms = DE_I_LS(i, j).Msneg + xr * (DE_I_LS(i, j + 1).Msneg - DE_I_LS(i, j).Msneg)

                ' For the top face, only a negative moment counts: it is passed on as a positive
                ' magnitude, and a positive moment becomes 0.
                If getTopSection_I.Ms < 0 Then
                    Msn = -getTopSection_I.Ms
                Else
                    Msn = 0
                End If

                ' FindSmax receives the top cover ucc and the top exposure factor, with AsP and Ac
                ' taken from the bar blend above.
                getTopSection_I.Smax = FindSmax(h, dn, Br.ucc, Msn, getTopSection_I.AsP, Ac, Br.TExposureFactor)

                Exit For
            End If
        Next j

    End Function

    'bottom rebar
    Public Sub setBottomBarSections_E()
        ' Unlike the top list, each span uses only its own splice and main-bar records at index i.
        ' There are no entries at 0 or Br.l(i), so the bars' own X1/X2 bound the list.
        For i = 1 To Br.nspans
            nESBBS(i) = 0

            'initial bars

            If Br.ESBBspliceL1(i).Bar > 0 Then
                ' The left splices follow the top pattern: the start carries the splice bar, and
                ' the end hands over to L2 or the main bar.
                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBspliceL1(i).X1
                ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceL1(i).Bar
                ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceL1(i).Reff

                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBspliceL1(i).X2
                If Br.ESBBspliceL2(i).Bar > 0 Then
                    ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceL2(i).Bar
                    ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceL2(i).Reff
                Else
                    ESBBS(i, nESBBS(i)).Bar = Br.ESBBMain(i).Bar
                    ESBBS(i, nESBBS(i)).Reff = Br.ESBBMain(i).Reff
                End If
            End If

            ' L2 starts on L1's bar and hands over to the main bar at its end.
            If Br.ESBBspliceL2(i).Bar > 0 Then
                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBspliceL2(i).X1
                ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceL1(i).Bar
                ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceL1(i).Reff

                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBspliceL2(i).X2
                ESBBS(i, nESBBS(i)).Bar = Br.ESBBMain(i).Bar
                ESBBS(i, nESBBS(i)).Reff = Br.ESBBMain(i).Reff
            End If

            ' The right splices mirror the left. R2 starts on the main bar and ends on R1's bar;
            ' R1 starts on R2's bar or the main bar and ends on its own. No 1/1000 shifts are
            ' applied, so coinciding left and right positions keep equal X.
            If Br.ESBBspliceR2(i).Bar > 0 Then
                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBspliceR2(i).X1
                ESBBS(i, nESBBS(i)).Bar = Br.ESBBMain(i).Bar
                ESBBS(i, nESBBS(i)).Reff = Br.ESBBMain(i).Reff

                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBspliceR2(i).X2
                ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceR1(i).Bar
                ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceR1(i).Reff
            End If


            If Br.ESBBspliceR1(i).Bar > 0 Then
                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBspliceR1(i).X1
                If Br.ESBBspliceR2(i).Bar > 0 Then
                    ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceR2(i).Bar
                    ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceR2(i).Reff
                Else
                    ESBBS(i, nESBBS(i)).Bar = Br.ESBBMain(i).Bar
                    ESBBS(i, nESBBS(i)).Reff = Br.ESBBMain(i).Reff
                End If

                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBspliceR1(i).X2
                ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceR1(i).Bar
                ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceR1(i).Reff
            End If

            'initial bars
            If Br.ESBBspliceL1(i).Bar > 0 Then
                ' The main bar's start carries a left-splice bar (L2 before L1) when one exists,
                ' so the size blends toward the main bar across the lap.
                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBMain(i).X1
                If Br.ESBBspliceL2(i).Bar > 0 Then
                    ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceL2(i).Bar
                    ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceL2(i).Reff
                Else
                    ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceL1(i).Bar
                    ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceL1(i).Reff
                End If
            Else
                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBMain(i).X1
                ESBBS(i, nESBBS(i)).Bar = Br.ESBBMain(i).Bar
                ESBBS(i, nESBBS(i)).Reff = Br.ESBBMain(i).Reff
            End If

            ' The main bar's end carries a right-splice bar (R2 before R1) when one exists,
            ' otherwise the main bar itself.
            If Br.ESBBspliceR1(i).Bar > 0 Then
                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBMain(i).X2
                If Br.ESBBspliceR2(i).Bar > 0 Then
                    ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceR2(i).Bar
                    ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceR2(i).Reff
                Else
                    ESBBS(i, nESBBS(i)).Bar = Br.ESBBspliceR1(i).Bar
                    ESBBS(i, nESBBS(i)).Reff = Br.ESBBspliceR1(i).Reff
                End If
            Else
                nESBBS(i) += 1
                ESBBS(i, nESBBS(i)).X = Br.ESBBMain(i).X2
                ESBBS(i, nESBBS(i)).Bar = Br.ESBBMain(i).Bar
                ESBBS(i, nESBBS(i)).Reff = Br.ESBBMain(i).Reff
            End If

            'sort the bar sections
            Dim k As Integer
            Dim j As Integer
            Dim min As Single
            Dim minj As Integer
            Dim temp As BarSection

            ' Same selection sort as the top, but with a strict <. When position j already holds
            ' the minimum, minj stays -1 and no swap is made, so equal X values keep their
            ' appended order.
            For j = 1 To nESBBS(i)
                min = ESBBS(i, j).X
                minj = -1
                For k = j To nESBBS(i)
                    If ESBBS(i, k).X < min Then
                        min = ESBBS(i, k).X
                        minj = k
                    End If

                Next k
                If minj > 0 Then
                    temp = ESBBS(i, j)
                    ESBBS(i, j) = ESBBS(i, minj)
                    ESBBS(i, minj) = temp
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Bottom-face counterpart of getTopSection_I for span i at AtX. The cut-bar size comes from
    ''' Br.ESBBcut(i) instead of a parameter, and ESBBS must already have been filled by
    ''' setBottomBarSections_E.
    ''' </summary>
    Public Function getBottomSection_E(i As Integer, AtX As Single) As SectionCheckPoint
        getBottomSection_E.X = AtX

        Dim j As Integer
        Dim bar1 As Integer
        Dim bar2 As Integer
        Dim xr As Single
        Dim bar3 As Integer
        Dim bar As Integer

        Dim h As Single
        Dim dp As Single
        Dim xt As Single

        Dim Al As Single
        Dim AtBCut As Integer

        ' A positive cut-bar area brings in ESBBcut's bar and gives Sprov = ESBspa; without it,
        ' Sprov is 2 * ESBspa.
        Al = GetAsBBCut_E(i, AtX)
        If Al > 0 Then
            AtBCut = Br.ESBBcut(i).Bar
            getBottomSection_E.Sprov = Br.ESBspa
        Else
            AtBCut = 0
            getBottomSection_E.Sprov = 2 * Br.ESBspa
        End If


        Dim Ac As Single
        Dim As1 As Single

        ' Same neighbour search as the top face. An exact hit uses one bar, a position strictly
        ' between two points blends both by xr, and no match leaves everything at 0.
        For j = 1 To nESBBS(i) - 1
            If AtX = ESBBS(i, j).X Then
                bar1 = ESBBS(i, j).Bar
                bar2 = 0
                xr = 0
                Exit For
            ElseIf AtX = ESBBS(i, j + 1).X Then
                bar1 = ESBBS(i, j + 1).Bar
                bar2 = 0
                xr = 0
                Exit For
            ElseIf AtX > ESBBS(i, j).X And AtX < ESBBS(i, j + 1).X Then
                bar1 = ESBBS(i, j).Bar
                bar2 = ESBBS(i, j + 1).Bar
                xr = (AtX - ESBBS(i, j).X) / (ESBBS(i, j + 1).X - ESBBS(i, j).X)
                Exit For
            End If
        Next j

        ' The largest of the neighbouring sizes and the cut bar selects the DE_E row, with size 4
        ' at row 0.
        bar3 = bar1
        If bar2 > bar3 Then bar3 = bar2
        If AtBCut > bar3 Then bar3 = AtBCut
        bar = bar3

        ' Same diameter averaging and area sum as the top face, scaled by 6 / ESBspa.
        If bar2 = 0 Then
            If AtBCut = 0 Then
                As1 = AsBar(bar1) * 6 / Br.ESBspa
                Ac = bardia(bar1)
            Else
                Ac = (bardia(bar1) + bardia(AtBCut)) / 2
                As1 = (AsBar(bar1) + Al) * 6 / Br.ESBspa
            End If
        Else
            If AtBCut = 0 Then
                Ac = (1 - xr) * bardia(bar1) + (xr) * bardia(bar2)
                As1 = ((1 - xr) * AsBar(bar1) + (xr) * AsBar(bar2)) * 6 / Br.ESBspa
            Else
                Ac = ((1 - xr) * bardia(bar1) + (xr) * bardia(bar2) + bardia(AtBCut)) / 2
                As1 = ((1 - xr) * AsBar(bar1) + (xr) * AsBar(bar2) + Al) * 6 / Br.ESBspa
            End If
        End If

        getBottomSection_E.AsP = As1


        Dim asp As Single
        Dim Ms As Single
        Dim Msp As Single
        Dim ta As Single
        Dim tb As Single
        Dim te As Single
        Dim Smax As Single

        ' Same 14-segment mesh search as the top face. Boundary points take the left segment, and
        ' positions outside the mesh leave AsR, Ms and Smax unassigned.
        For j = 0 To 13
            'determine the correct mesh segment
            If AtX >= SD(i, j).x And AtX <= SD(i, j + 1).x Then
                xr = (AtX - SD(i, j).x) / (SD(i, j + 1).x - SD(i, j).x)
                h = SD(i, j).h + xr * (SD(i, j + 1).h - SD(i, j).h)
                dp = DE_E(bar - 4, i, j).dpos + xr * (DE_E(bar - 4, i, j + 1).dpos - DE_E(bar - 4, i, j).dpos)
                getBottomSection_E.AsR = DE_E(bar - 4, i, j).asp + xr * (DE_E(bar - 4, i, j + 1).asp - DE_E(bar - 4, i, j).asp)
                getBottomSection_E.Ms = DE_E_LS(i, j).Mspos + xr * (DE_E_LS(i, j + 1).Mspos - DE_E_LS(i, j).Mspos)

                ' The sign rule is reversed from the top face: a positive moment is passed on as
                ' is, and a negative one becomes 0.
                If getBottomSection_E.Ms < 0 Then
                    Msp = 0
                Else
                    Msp = getBottomSection_E.Ms
                End If

                ' FindSmax receives the bottom cover lcc and the bottom exposure factor.
                getBottomSection_E.Smax = FindSmax(h, dp, Br.lcc, Msp, getBottomSection_E.AsP, Ac, Br.BExposureFactor)

                Exit For
            End If
        Next j

    End Function

End Module

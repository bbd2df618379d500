' Builds, for each span, a list of section check points for the bottom and top faces by sampling
' section results at bar joints, splice ends and cut-bar ends. The two driver routines walk each
' span's bar layout in order and call the segment, splice, last-segment and cut-bar routines. Most
' of these append a point through a section query, then scan the span's 15 SD stations between the
' previous joint and the current one. If a station's DE table value beats what the recorded points
' already show, that station is added too. Each point array shares a per-span count (nISBSCP,
' nISTSCP, nESBSCP, nESTSCP), and every write goes to the just-incremented count, so a count must
' be zeroed before its span is rebuilt. The _I routines use DE_I and the _I queries and sorts, and
' the _E routines mirror them with DE_E and the _E versions.
Partial Module Module1

#Region "Interior moment Capacity calcs"
    ''' <summary>
    ''' Records a bottom check point at AtX for span i. It then looks at stations whose x lies
    ''' between pX and AtX inclusive for the largest DE_I asp value for this bar size that exceeds
    ''' both the new point's AsR and the preceding entry's AsR. If one exists, a second point is
    ''' added at that station. Example: new AsR 300 and previous AsR 350 give a threshold of 350;
    ''' with station asp values 320, 400 and 380 in range, only 400 beats the running maximum, so
    ''' one extra point is added at that station.
    ''' </summary>
    Public Sub BottomSegmentSC_I(i As Integer, AtX As Single, pX As Single, barsize As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim As1 As Single
        SC = getBottomSection_I(i, AtX)
        ' The count is bumped before writing, so entries start at index 1 and index 0 is not
        ' filled by these routines.
        nISBSCP(i) += 1
        ISBSCP(i, nISBSCP(i)).X = AtX
        ISBSCP(i, nISBSCP(i)).AsR = SC.AsR
        ISBSCP(i, nISBSCP(i)).AsP = SC.AsP
        ISBSCP(i, nISBSCP(i)).Ms = SC.Ms
        ISBSCP(i, nISBSCP(i)).Smax = SC.Smax
        ISBSCP(i, nISBSCP(i)).Sprov = SC.Sprov
        b = -1
        As1 = ISBSCP(i, nISBSCP(i)).AsR
        ' The first point of a span has no earlier entry to compare with; otherwise the threshold
        ' becomes the larger of the two AsR values.
        If nISBSCP(i) <> 1 Then
            If ISBSCP(i, nISBSCP(i) - 1).AsR > As1 Then As1 = ISBSCP(i, nISBSCP(i) - 1).AsR
        End If
        ' SD holds 15 stations per span (indices 0 to 14). Because As1 is a running maximum, b
        ' ends at the station with the largest asp above the threshold, and the earliest one wins
        ' a tie.
        For a = 0 To 14
            If SD(i, a).x >= pX And SD(i, a).x <= AtX Then
                ' DE_I's first index is barsize - 4, so barsize must be at least 4 and map to a
                ' row the table has.
                If As1 < DE_I(barsize - 4, i, a).asp Then
                    As1 = DE_I(barsize - 4, i, a).asp
                    b = a
                End If
            End If
        Next
        ' b stays -1 when no station in range beats the threshold; then only the AtX point is
        ' added and nothing is sorted here.
        If b >= 0 Then
            nISBSCP(i) += 1
            ' The extra point stores the X returned by the section query at the station's x.
            SC = getBottomSection_I(i, SD(i, b).x)
            ISBSCP(i, nISBSCP(i)).X = SC.X
            ISBSCP(i, nISBSCP(i)).AsP = SC.AsP
            ISBSCP(i, nISBSCP(i)).AsR = SC.AsR
            ISBSCP(i, nISBSCP(i)).Ms = SC.Ms
            ISBSCP(i, nISBSCP(i)).Smax = SC.Smax
            ISBSCP(i, nISBSCP(i)).Sprov = SC.Sprov
            ' The station point has x at or below AtX yet sits after the AtX point in the array,
            ' so the span list is re-sorted.
            SortBottomSpanSection_I(i)
        End If
    End Sub
    ''' <summary>
    ''' Top-face counterpart of BottomSegmentSC_I with the same threshold and station scan, except
    ''' that every section query also receives cbar and the DE_I lookup reads asn.
    ''' </summary>
    Public Sub TopSegmentSC_I(i As Integer, AtX As Single, pX As Single, barsize As Integer, cbar As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim As1 As Single
        SC = getTopSection_I(i, cbar, AtX)
        nISTSCP(i) += 1
        ISTSCP(i, nISTSCP(i)).X = AtX
        ISTSCP(i, nISTSCP(i)).AsR = SC.AsR
        ISTSCP(i, nISTSCP(i)).AsP = SC.AsP
        ISTSCP(i, nISTSCP(i)).Ms = SC.Ms
        ISTSCP(i, nISTSCP(i)).Smax = SC.Smax
        ISTSCP(i, nISTSCP(i)).Sprov = SC.Sprov
        b = -1
        ' The threshold starts from this point's AsR and is raised to the preceding entry's AsR
        ' when that is larger.
        As1 = ISTSCP(i, nISTSCP(i)).AsR
        If nISTSCP(i) <> 1 Then
            If ISTSCP(i, nISTSCP(i) - 1).AsR > As1 Then As1 = ISTSCP(i, nISTSCP(i) - 1).AsR
        End If
        For a = 0 To 14
            If SD(i, a).x >= pX And SD(i, a).x <= AtX Then
                If As1 < DE_I(barsize - 4, i, a).asn Then
                    As1 = DE_I(barsize - 4, i, a).asn
                    b = a
                End If
            End If
        Next
        If b >= 0 Then
            nISTSCP(i) += 1
            SC = getTopSection_I(i, cbar, SD(i, b).x)
            ISTSCP(i, nISTSCP(i)).X = SC.X
            ISTSCP(i, nISTSCP(i)).AsR = SC.AsR
            ISTSCP(i, nISTSCP(i)).AsP = SC.AsP
            ISTSCP(i, nISTSCP(i)).Ms = SC.Ms
            ISTSCP(i, nISTSCP(i)).Smax = SC.Smax
            ISTSCP(i, nISTSCP(i)).Sprov = SC.Sprov
            SortTopSpanSection_I(i)
        End If
    End Sub
    ''' <summary>
    ''' Point at a splice end AtX. It works like BottomSegmentSC_I, except that the DE_I row is
    ''' chosen by the larger of the two spliced bar sizes, Xbar and Pbar.
    ''' </summary>
    Public Sub BottomSpliceSC_I(i As Integer, AtX As Single, pX As Single, Xbar As Integer, Pbar As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim bar As Integer
        Dim As1 As Single

        nISBSCP(i) += 1
        SC = getBottomSection_I(i, AtX)
        ISBSCP(i, nISBSCP(i)).X = AtX
        ISBSCP(i, nISBSCP(i)).AsR = SC.AsR
        ISBSCP(i, nISBSCP(i)).AsP = SC.AsP
        ISBSCP(i, nISBSCP(i)).Ms = SC.Ms
        ISBSCP(i, nISBSCP(i)).Smax = SC.Smax
        ISBSCP(i, nISBSCP(i)).Sprov = SC.Sprov
        b = -1
        As1 = ISBSCP(i, nISBSCP(i)).AsR
        If nISBSCP(i) <> 1 Then
            If As1 < ISBSCP(i, nISBSCP(i) - 1).AsR Then As1 = ISBSCP(i, nISBSCP(i) - 1).AsR
        End If
        ' Example: Xbar 6 and Pbar 8 give bar 8, so row 4 of DE_I is scanned.
        bar = Xbar
        If bar < Pbar Then bar = Pbar
        For a = 0 To 14
            If SD(i, a).x >= pX And SD(i, a).x <= AtX Then
                If As1 < DE_I(bar - 4, i, a).asp Then
                    As1 = DE_I(bar - 4, i, a).asp
                    b = a
                End If
            End If
        Next
        If b >= 0 Then
            nISBSCP(i) += 1
            SC = getBottomSection_I(i, SD(i, b).x)
            ISBSCP(i, nISBSCP(i)).X = SC.X
            ISBSCP(i, nISBSCP(i)).AsP = SC.AsP
            ISBSCP(i, nISBSCP(i)).AsR = SC.AsR
            ISBSCP(i, nISBSCP(i)).Ms = SC.Ms
            ISBSCP(i, nISBSCP(i)).Smax = SC.Smax
            ISBSCP(i, nISBSCP(i)).Sprov = SC.Sprov
            SortBottomSpanSection_I(i)
        End If
    End Sub
    ''' <summary>
    ''' Top-face splice point: the larger of Xbar and Pbar picks the DE_I row read for asn, and cbar
    ''' is passed to both top section queries.
    ''' </summary>
    Public Sub TopSpliceSC_I(i As Integer, AtX As Single, pX As Single, Xbar As Integer, Pbar As Integer, cbar As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim bar As Integer
        Dim As1 As Single

        SC = getTopSection_I(i, cbar, AtX)
        nISTSCP(i) += 1
        ISTSCP(i, nISTSCP(i)).X = AtX
        ISTSCP(i, nISTSCP(i)).AsR = SC.AsR
        ISTSCP(i, nISTSCP(i)).AsP = SC.AsP
        ISTSCP(i, nISTSCP(i)).Ms = SC.Ms
        ISTSCP(i, nISTSCP(i)).Smax = SC.Smax
        ISTSCP(i, nISTSCP(i)).Sprov = SC.Sprov
        b = -1
        As1 = ISTSCP(i, nISTSCP(i)).AsR
        If nISTSCP(i) <> 1 Then
            If As1 < ISTSCP(i, nISTSCP(i) - 1).AsR Then As1 = ISTSCP(i, nISTSCP(i) - 1).AsR
        End If
        ' The larger bar governs the scan, so a splice between sizes 5 and 7 is checked against
        ' row 3.
        bar = Xbar
        If bar < Pbar Then bar = Pbar
        For a = 0 To 14
            If SD(i, a).x >= pX And SD(i, a).x <= AtX Then
                If As1 < DE_I(bar - 4, i, a).asn Then
                    As1 = DE_I(bar - 4, i, a).asn
                    b = a
                End If
            End If
        Next
        If b >= 0 Then
            nISTSCP(i) += 1
            SC = getTopSection_I(i, cbar, SD(i, b).x)
            ISTSCP(i, nISTSCP(i)).X = SC.X
            ISTSCP(i, nISTSCP(i)).AsR = SC.AsR
            ISTSCP(i, nISTSCP(i)).AsP = SC.AsP
            ISTSCP(i, nISTSCP(i)).Ms = SC.Ms
            ISTSCP(i, nISTSCP(i)).Smax = SC.Smax
            ISTSCP(i, nISTSCP(i)).Sprov = SC.Sprov
            SortTopSpanSection_I(i)
        End If
    End Sub
    ''' <summary>
    ''' Closes a run of points without placing one of its own at EndX. The threshold starts at the
    ''' caller's AsLast, and at most one station between StartX and EndX is added, if its asp
    ''' exceeds that threshold. When AsLast is 0, any station with a positive asp in range
    ''' qualifies, and the largest one is added.
    ''' </summary>
    Public Sub BottomLastSegmentSC_I(i As Integer, AsLast As Single, StartX As Single, EndX As Single, barsize As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim As1 As Single
        b = -1
        As1 = AsLast
        For a = 0 To 14
            If SD(i, a).x >= StartX And SD(i, a).x <= EndX Then
                If As1 < DE_I(barsize - 4, i, a).asp Then
                    As1 = DE_I(barsize - 4, i, a).asp
                    b = a
                End If
            End If
        Next
        ' Unlike the segment routines, nothing was appended before the scan, so the count only
        ' changes when a station qualifies.
        If b >= 0 Then
            nISBSCP(i) += 1
            SC = getBottomSection_I(i, SD(i, b).x)
            ISBSCP(i, nISBSCP(i)).X = SC.X
            ISBSCP(i, nISBSCP(i)).AsP = SC.AsP
            ISBSCP(i, nISBSCP(i)).AsR = SC.AsR
            ISBSCP(i, nISBSCP(i)).Ms = SC.Ms
            ISBSCP(i, nISBSCP(i)).Smax = SC.Smax
            ISBSCP(i, nISBSCP(i)).Sprov = SC.Sprov
            SortBottomSpanSection_I(i)
        End If
    End Sub
    ''' <summary>
    ''' Top counterpart of BottomLastSegmentSC_I that reads asn and passes cbar to the query. It
    ''' adds at most one station point and none of its own at EndX.
    ''' </summary>
    Public Sub TopLastSegmentSC_I(i As Integer, AsLast As Single, StartX As Single, EndX As Single, barsize As Integer, cbar As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim As1 As Single
        b = -1
        As1 = AsLast
        For a = 0 To 14
            If SD(i, a).x >= StartX And SD(i, a).x <= EndX Then
                If As1 < DE_I(barsize - 4, i, a).asn Then
                    As1 = DE_I(barsize - 4, i, a).asn
                    b = a
                End If
            End If
        Next
        If b >= 0 Then
            nISTSCP(i) += 1
            SC = getTopSection_I(i, cbar, SD(i, b).x)
            ISTSCP(i, nISTSCP(i)).X = SC.X
            ISTSCP(i, nISTSCP(i)).AsR = SC.AsR
            ISTSCP(i, nISTSCP(i)).AsP = SC.AsP
            ISTSCP(i, nISTSCP(i)).Ms = SC.Ms
            ISTSCP(i, nISTSCP(i)).Smax = SC.Smax
            ISTSCP(i, nISTSCP(i)).Sprov = SC.Sprov
            SortTopSpanSection_I(i)
        End If
    End Sub
    ''' <summary>
    ''' Adds one bottom point at a cut-bar location with no station scan, storing the X returned by
    ''' the query, then re-sorts.
    ''' </summary>
    Public Sub BottomCutBarSC_I(i As Integer, Atx As Single)
        Dim SC As SectionCheckPoint
        SC = getBottomSection_I(i, Atx)
        nISBSCP(i) += 1
        ISBSCP(i, nISBSCP(i)).X = SC.X
        ISBSCP(i, nISBSCP(i)).AsP = SC.AsP
        ISBSCP(i, nISBSCP(i)).AsR = SC.AsR
        ISBSCP(i, nISBSCP(i)).Ms = SC.Ms
        ISBSCP(i, nISBSCP(i)).Smax = SC.Smax
        ISBSCP(i, nISBSCP(i)).Sprov = SC.Sprov
        SortBottomSpanSection_I(i)
    End Sub
    ''' <summary>
    ''' Adds one top point at Atx and stores Atx itself as X. It does not sort; TopSectionCheck_I
    ''' sorts each span after all of that span's cut-bar points are in.
    ''' </summary>
    Public Sub TopCutBarSC_I(i As Integer, Atx As Single, cbar As Integer)
        Dim SC As SectionCheckPoint
        SC = getTopSection_I(i, cbar, Atx)
        nISTSCP(i) += 1
        ISTSCP(i, nISTSCP(i)).X = Atx
        ISTSCP(i, nISTSCP(i)).AsR = SC.AsR
        ISTSCP(i, nISTSCP(i)).AsP = SC.AsP
        ISTSCP(i, nISTSCP(i)).Ms = SC.Ms
        ISTSCP(i, nISTSCP(i)).Smax = SC.Smax
        ISTSCP(i, nISTSCP(i)).Sprov = SC.Sprov
    End Sub
    ''' <summary>
    ''' Rebuilds the bottom check points for every span by walking the bottom bar layout from 0 to
    ''' Br.l(i). The order is: optional left splices L1 then L2, the main bar, optional right
    ''' splices R2 then R1, then the cut-bar ends. A bar piece counts as present when its Bar is
    ''' above 0. Each call passes the previous joint as pX, so each station scan covers only the
    ''' stretch since the last joint.
    ''' </summary>
    Public Sub BottomSectionCheck_I()
        Dim i As Integer
        Dim c As Integer
        Dim sbar As Integer
        setBottomBarSections_I()
        'begin check
        For i = 1 To Br.nspans
            ' The cut bar's Ld is refreshed from its bar size at the start of each span.
            Br.ISBBcut(i).Ld = GetBB_Ld(Br.ISBBcut(i).Bar)
            ' Zeroing the count drops this span's old points; stale array entries are overwritten
            ' as new points are written at the same indices.
            nISBSCP(i) = 0
            If Br.ISBBspliceL1(i).Bar > 0 Then
                ' The first left segment ends one splice length short of L1's end (X2 - Splice),
                ' scans from 0 and uses L1's bar size.
                BottomSegmentSC_I(i, Br.ISBBspliceL1(i).X2 - Br.ISBBspliceL1(i).Splice, 0, Br.ISBBspliceL1(i).Bar)
                If Br.ISBBspliceL2(i).Bar > 0 Then
                    ' The splice at L1's end scans from L2.X1 with the larger of the L2 and L1
                    ' bars, and the next segment stops a splice length short of L2's end.
                    BottomSpliceSC_I(i, Br.ISBBspliceL1(i).X2, Br.ISBBspliceL2(i).X1, Br.ISBBspliceL2(i).Bar, Br.ISBBspliceL1(i).Bar)
                    BottomSegmentSC_I(i, Br.ISBBspliceL2(i).X2 - Br.ISBBspliceL2(i).Splice, Br.ISBBspliceL1(i).X2, Br.ISBBspliceL2(i).Bar)
                    BottomSpliceSC_I(i, Br.ISBBspliceL2(i).X2, Br.ISBBMain(i).X1, Br.ISBBMain(i).Bar, Br.ISBBspliceL2(i).Bar)
                Else
                    ' With only L1 present, the splice at its end joins the main bar, and the scan
                    ' starts at Main.X1.
                    BottomSpliceSC_I(i, Br.ISBBspliceL1(i).X2, Br.ISBBMain(i).X1, Br.ISBBMain(i).Bar, Br.ISBBspliceL1(i).Bar)
                End If
            End If
            ' Two right splices: a main-bar segment up to R2.X1, whose pX is the end of whichever
            ' left splice exists (or 0). Then a splice at Main.X2, an R2 segment up to R1.X1, a
            ' splice at R2.X2, and a last scan from R2.X2 to the span end with R1's bar size.
            If Br.ISBBspliceR2(i).Bar > 0 Then
                If Br.ISBBspliceL1(i).Bar > 0 Then
                    If Br.ISBBspliceL2(i).Bar > 0 Then
                        BottomSegmentSC_I(i, Br.ISBBspliceR2(i).X1, Br.ISBBspliceL2(i).X2, Br.ISBBMain(i).Bar)
                    Else
                        BottomSegmentSC_I(i, Br.ISBBspliceR2(i).X1, Br.ISBBspliceL1(i).X2, Br.ISBBMain(i).Bar)
                    End If
                Else
                    BottomSegmentSC_I(i, Br.ISBBspliceR2(i).X1, 0, Br.ISBBMain(i).Bar)
                End If
                BottomSpliceSC_I(i, Br.ISBBMain(i).X2, Br.ISBBspliceR2(i).X1, Br.ISBBspliceR2(i).Bar, Br.ISBBMain(i).Bar)
                BottomSegmentSC_I(i, Br.ISBBspliceR1(i).X1, Br.ISBBMain(i).X2, Br.ISBBspliceR2(i).Bar)
                BottomSpliceSC_I(i, Br.ISBBspliceR2(i).X2, Br.ISBBspliceR1(i).X1, Br.ISBBspliceR1(i).Bar, Br.ISBBspliceR2(i).Bar)
                ' AsLast is the AsR of whatever entry currently sits at the top index of the
                ' span's array.
                BottomLastSegmentSC_I(i, ISBSCP(i, nISBSCP(i)).AsR, Br.ISBBspliceR2(i).X2, Br.l(i), Br.ISBBspliceR1(i).Bar)
            ElseIf Br.ISBBspliceR1(i).Bar > 0 Then
                If Br.ISBBspliceL1(i).Bar > 0 Then
                    If Br.ISBBspliceL2(i).Bar > 0 Then
                        BottomSegmentSC_I(i, Br.ISBBspliceR1(i).X1, Br.ISBBspliceL2(i).X2, Br.ISBBMain(i).Bar)
                    Else
                        BottomSegmentSC_I(i, Br.ISBBspliceR1(i).X1, Br.ISBBspliceL1(i).X2, Br.ISBBMain(i).Bar)
                    End If
                Else
                    BottomSegmentSC_I(i, Br.ISBBspliceR1(i).X1, 0, Br.ISBBMain(i).Bar)
                End If
                BottomSpliceSC_I(i, Br.ISBBMain(i).X2, Br.ISBBspliceR1(i).X1, Br.ISBBspliceR1(i).Bar, Br.ISBBMain(i).Bar)
                BottomLastSegmentSC_I(i, ISBSCP(i, nISBSCP(i)).AsR, Br.ISBBMain(i).X2, Br.l(i), Br.ISBBspliceR1(i).Bar)
            Else
                ' No right splices: a single last scan from the end of the outer left splice to
                ' Br.l(i), using the main bar size.
                If Br.ISBBspliceL1(i).Bar > 0 Then
                    If Br.ISBBspliceL2(i).Bar > 0 Then
                        BottomLastSegmentSC_I(i, ISBSCP(i, nISBSCP(i)).AsR, Br.ISBBspliceL2(i).X2, Br.l(i), Br.ISBBMain(i).Bar)
                    Else
                        BottomLastSegmentSC_I(i, ISBSCP(i, nISBSCP(i)).AsR, Br.ISBBspliceL1(i).X2, Br.l(i), Br.ISBBMain(i).Bar)
                    End If
                Else
                    ' No splices at all: no point exists yet, so AsLast is 0 and the scan covers
                    ' the whole span, which also keeps entry 0 from being read.
                    BottomLastSegmentSC_I(i, 0, 0, Br.l(i), Br.ISBBMain(i).Bar)
                End If
            End If
            ' Cut-bar points sit ext1 inside X1 and ext2 inside X2, and each is added only when
            ' that cut end is not at a span end. Example: X1 2.0 and ext1 0.5 give a point at 2.5.
            If Br.ISBBcut(i).X1 > 0 Then
                BottomCutBarSC_I(i, Br.ISBBcut(i).X1 + Br.ISBBcut(i).ext1)
            End If
            If Br.ISBBcut(i).X2 < Br.l(i) Then
                BottomCutBarSC_I(i, Br.ISBBcut(i).X2 - Br.ISBBcut(i).ext2)
            End If
            ' The final sort covers every point added for this span, including those from calls
            ' that found no extra station.
            SortBottomSpanSection_I(i)
        Next
    End Sub
    ''' <summary>
    ''' Builds top check points per span from two top-bar sets. Set i reaches into the left part of
    ''' span i through its Main.X2 and R splices, measured from 0. Set i+1 reaches into the right
    ''' part through its Main.X1 and L splices, running to Br.l(i). Span 1 has only a right part and
    ''' the last span only a left part. Cut-bar Ld values are set before setTopBarSections_I runs,
    ''' the reverse of the bottom routine's order.
    ''' </summary>
    Public Sub TopSectionCheck_I()
        Dim i As Integer
        Dim sbar As Integer
        ' Set 1 is not read anywhere below, so the refresh starts at 2.
        For i = 2 To Br.nspans
            Br.ISTBcut(i).Ld = GetTB_Ld(Br.ISTBcut(i).Bar)
        Next
        setTopBarSections_I()
        For i = 1 To Br.nspans
            nISTSCP(i) = 0
            ' Left part of span i from set i: the main-bar segment starts at 0, splices run R2
            ' then R1, and the last scan ends at R1.X2 rather than at the span end.
            If i <> 1 Then
                If Br.ISTBspliceR1(i).Bar > 0 Then
                    If Br.ISTBspliceR2(i).Bar > 0 Then
                        TopSegmentSC_I(i, Br.ISTBspliceR2(i).X1, 0, Br.ISTBMain(i).Bar, Br.ISTBcut(i).Bar)
                        TopSpliceSC_I(i, Br.ISTBMain(i).X2, Br.ISTBspliceR2(i).X1, Br.ISTBspliceR2(i).Bar, Br.ISTBMain(i).Bar, Br.ISTBcut(i).Bar)
                        TopSegmentSC_I(i, Br.ISTBspliceR1(i).X1, Br.ISTBMain(i).X2, Br.ISTBspliceR2(i).Bar, Br.ISTBcut(i).Bar)
                        TopSpliceSC_I(i, Br.ISTBspliceR2(i).X2, Br.ISTBspliceR1(i).X1, Br.ISTBspliceR1(i).Bar, Br.ISTBspliceR2(i).Bar, Br.ISTBcut(i).Bar)
                        TopLastSegmentSC_I(i, ISTSCP(i, nISTSCP(i)).AsR, Br.ISTBspliceR2(i).X2, Br.ISTBspliceR1(i).X2, Br.ISTBspliceR1(i).Bar, Br.ISTBcut(i).Bar)
                    Else
                        TopSegmentSC_I(i, Br.ISTBspliceR1(i).X1, 0, Br.ISTBMain(i).Bar, Br.ISTBcut(i).Bar)
                        TopSpliceSC_I(i, Br.ISTBMain(i).X2, Br.ISTBspliceR1(i).X1, Br.ISTBspliceR1(i).Bar, Br.ISTBMain(i).Bar, Br.ISTBcut(i).Bar)
                        TopLastSegmentSC_I(i, ISTSCP(i, nISTSCP(i)).AsR, Br.ISTBMain(i).X2, Br.ISTBspliceR1(i).X2, Br.ISTBspliceR1(i).Bar, Br.ISTBcut(i).Bar)
                    End If
                Else
                    ' No R splices in set i: a single scan from 0 to Main(i).X2 with threshold 0,
                    ' since this span has no points yet.
                    TopLastSegmentSC_I(i, 0, 0, Br.ISTBMain(i).X2, Br.ISTBMain(i).Bar, Br.ISTBcut(i).Bar)
                End If
            End If
            ' Right part of span i from set i+1: with both L splices, joints run L1.X1, L2.X1,
            ' L1.X2, Main.X1, L2.X2, then the span end, each call taking the previous joint as pX.
            If i <> Br.nspans Then
                If Br.ISTBspliceL1(i + 1).Bar > 0 Then
                    If Br.ISTBspliceL2(i + 1).Bar > 0 Then
                        TopSegmentSC_I(i, Br.ISTBspliceL2(i + 1).X1, Br.ISTBspliceL1(i + 1).X1, Br.ISTBspliceL1(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                        TopSpliceSC_I(i, Br.ISTBspliceL1(i + 1).X2, Br.ISTBspliceL2(i + 1).X1, Br.ISTBspliceL2(i + 1).Bar, Br.ISTBspliceL1(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                        TopSegmentSC_I(i, Br.ISTBMain(i + 1).X1, Br.ISTBspliceL1(i + 1).X2, Br.ISTBspliceL2(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                        TopSpliceSC_I(i, Br.ISTBspliceL2(i + 1).X2, Br.ISTBMain(i + 1).X1, Br.ISTBMain(i + 1).Bar, Br.ISTBspliceL2(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                        TopLastSegmentSC_I(i, ISTSCP(i, nISTSCP(i)).AsR, Br.ISTBspliceL2(i + 1).X2, Br.l(i), Br.ISTBMain(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                    Else
                        TopSegmentSC_I(i, Br.ISTBMain(i + 1).X1, Br.ISTBspliceL1(i + 1).X1, Br.ISTBspliceL1(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                        TopSpliceSC_I(i, Br.ISTBspliceL1(i + 1).X2, Br.ISTBMain(i + 1).X1, Br.ISTBMain(i + 1).Bar, Br.ISTBspliceL1(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                        TopLastSegmentSC_I(i, ISTSCP(i, nISTSCP(i)).AsR, Br.ISTBspliceL1(i + 1).X2, Br.l(i), Br.ISTBMain(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                    End If
                Else
                    ' No L splices in set i+1: a scan from Main(i+1).X1 to the span end with
                    ' threshold 0, even when left-part points already exist.
                    TopLastSegmentSC_I(i, 0, Br.ISTBMain(i + 1).X1, Br.l(i), Br.ISTBMain(i + 1).Bar, Br.ISTBcut(i + 1).Bar)
                End If
            End If

            ' Cut-bar points: span 1 checks only set 2's start, the last span only its own set's
            ' end, and middle spans check both. A cut end lying exactly at mid-span (l(i)/2) is
            ' skipped; for example, l(i) 8 with ISTBcut(i+1).X1 4 adds no point for that end.
            If i = 1 Then
                If Br.ISTBcut(i + 1).X1 <> 0 Then
                    TopCutBarSC_I(i, Br.ISTBcut(i + 1).X1 + Br.ISTBcut(i + 1).ext1, Br.ISTBcut(i + 1).Bar)
                End If
            ElseIf i = Br.nspans Then
                If Br.ISTBcut(i).X2 <> Br.l(i) Then
                    TopCutBarSC_I(i, Br.ISTBcut(i).X2 - Br.ISTBcut(i).ext2, Br.ISTBcut(i).Bar)
                End If
            Else
                If Br.ISTBcut(i + 1).X1 <> Br.l(i) / 2 Then
                    TopCutBarSC_I(i, Br.ISTBcut(i + 1).X1 + Br.ISTBcut(i + 1).ext1, Br.ISTBcut(i + 1).Bar)
                End If
                If Br.ISTBcut(i).X2 <> Br.l(i) / 2 Then
                    TopCutBarSC_I(i, Br.ISTBcut(i).X2 - Br.ISTBcut(i).ext2, Br.ISTBcut(i).Bar)
                End If
            End If
            ' This sort orders the cut-bar points, which TopCutBarSC_I appends without sorting.
            SortTopSpanSection_I(i)
        Next
    End Sub
#End Region

#Region "End moment capacity calcs"
    ''' <summary>
    ''' Same as BottomSegmentSC_I but writes to ESBSCP and nESBSCP, queries getBottomSection_E and
    ''' reads asp from DE_E, which is indexed by barsize - 4.
    ''' </summary>
    Public Sub BottomSegmentSC_E(i As Integer, AtX As Single, pX As Single, barsize As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim As1 As Single
        SC = getBottomSection_E(i, AtX)
        nESBSCP(i) += 1
        ESBSCP(i, nESBSCP(i)).X = AtX
        ESBSCP(i, nESBSCP(i)).AsR = SC.AsR
        ESBSCP(i, nESBSCP(i)).AsP = SC.AsP
        ESBSCP(i, nESBSCP(i)).Ms = SC.Ms
        ESBSCP(i, nESBSCP(i)).Smax = SC.Smax
        ESBSCP(i, nESBSCP(i)).Sprov = SC.Sprov
        b = -1
        As1 = ESBSCP(i, nESBSCP(i)).AsR
        ' As in the interior version, the threshold is the larger of this point's AsR and the
        ' preceding entry's, or this point's alone when it is the first.
        If nESBSCP(i) <> 1 Then
            If ESBSCP(i, nESBSCP(i) - 1).AsR > As1 Then As1 = ESBSCP(i, nESBSCP(i) - 1).AsR
        End If
        For a = 0 To 14
            If SD(i, a).x >= pX And SD(i, a).x <= AtX Then
                If As1 < DE_E(barsize - 4, i, a).asp Then
                    As1 = DE_E(barsize - 4, i, a).asp
                    b = a
                End If
            End If
        Next
        ' An extra station point lies at or before AtX but is appended after it, so
        ' SortBottomSpanSection_E reorders the list.
        If b >= 0 Then
            nESBSCP(i) += 1
            SC = getBottomSection_E(i, SD(i, b).x)
            ESBSCP(i, nESBSCP(i)).X = SC.X
            ESBSCP(i, nESBSCP(i)).AsP = SC.AsP
            ESBSCP(i, nESBSCP(i)).AsR = SC.AsR
            ESBSCP(i, nESBSCP(i)).Ms = SC.Ms
            ESBSCP(i, nESBSCP(i)).Smax = SC.Smax
            ESBSCP(i, nESBSCP(i)).Sprov = SC.Sprov
            SortBottomSpanSection_E(i)
        End If
    End Sub
    ''' <summary>
    ''' Top-face version of BottomSegmentSC_E: it reads asn from DE_E and passes cbar to every
    ''' getTopSection_E call.
    ''' </summary>
    Public Sub TopSegmentSC_E(i As Integer, AtX As Single, pX As Single, barsize As Integer, cbar As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim As1 As Single
        SC = getTopSection_E(i, cbar, AtX)
        nESTSCP(i) += 1
        ESTSCP(i, nESTSCP(i)).X = AtX
        ESTSCP(i, nESTSCP(i)).AsR = SC.AsR
        ESTSCP(i, nESTSCP(i)).AsP = SC.AsP
        ESTSCP(i, nESTSCP(i)).Ms = SC.Ms
        ESTSCP(i, nESTSCP(i)).Smax = SC.Smax
        ESTSCP(i, nESTSCP(i)).Sprov = SC.Sprov
        b = -1
        As1 = ESTSCP(i, nESTSCP(i)).AsR
        If nESTSCP(i) <> 1 Then
            If ESTSCP(i, nESTSCP(i) - 1).AsR > As1 Then As1 = ESTSCP(i, nESTSCP(i) - 1).AsR
        End If
        For a = 0 To 14
            If SD(i, a).x >= pX And SD(i, a).x <= AtX Then
                If As1 < DE_E(barsize - 4, i, a).asn Then
                    As1 = DE_E(barsize - 4, i, a).asn
                    b = a
                End If
            End If
        Next
        If b >= 0 Then
            nESTSCP(i) += 1
            SC = getTopSection_E(i, cbar, SD(i, b).x)
            ESTSCP(i, nESTSCP(i)).X = SC.X
            ESTSCP(i, nESTSCP(i)).AsR = SC.AsR
            ESTSCP(i, nESTSCP(i)).AsP = SC.AsP
            ESTSCP(i, nESTSCP(i)).Ms = SC.Ms
            ESTSCP(i, nESTSCP(i)).Smax = SC.Smax
            ESTSCP(i, nESTSCP(i)).Sprov = SC.Sprov
            SortTopSpanSection_E(i)
        End If
    End Sub
    ''' <summary>
    ''' Splice point for the E lists: the larger of Xbar and Pbar selects the DE_E row, and
    ''' otherwise it behaves as BottomSegmentSC_E.
    ''' </summary>
    Public Sub BottomSpliceSC_E(i As Integer, AtX As Single, pX As Single, Xbar As Integer, Pbar As Integer)
        Dim SC As SectionCheckPoint
        Dim a As Integer
        Dim b As Integer
        Dim bar As Integer
        Dim As1 As Single

        nESBSCP(i) += 1
        SC = getBottomSection_E(i, AtX)
        ESBSCP(i, nESBSCP(i)).X = AtX
        ESBSCP(i, nESBSCP(i)).AsR = SC.AsR
        ESBSCP(i, nESBSCP(i)).AsP = SC.AsP
        ESBSCP(i, nESBSCP(i)).Ms = SC.Ms
        ESBSCP(i, nESBSCP(i)).Smax = SC.Smax
        ESBSCP(i, nESBSCP(i)).Sprov = SC.Sprov
        b = -1
        As1 = ESBSCP(i, nESBSCP(i)).AsR
        If nESBSCP(i) <> 1 Then
            If As1 < ESBSCP(i, nESBSCP(i) - 1).AsR Then As1 = ESBSCP(i, nESBSCP(i) - 1).AsR
        End If
        ' Example: Xbar 9 and Pbar 7 give bar 9, so row 5 of DE_E is scanned.
        bar = Xbar
        If bar < Pbar Then bar = Pbar
        For a = 0 To 14
            If SD(i, a).x >= pX And SD(i, a).x <= AtX Then
                If As1 < DE_E(bar - 4, i, a).asp Then
                    As1 = DE_E(bar - 4, i, a).asp
                    b = a
                End If
            End If
        Next
        If b >= 0 Then
            nESBSCP(i) += 1
            SC = getBottomSection_E(i, SD(i, b).x)
            ESBSCP(i, nESBSCP(i)).X = SC.X
            ESBSCP(i, nESBSCP(i)).AsP = SC.AsP
            ESBSCP(i, nESBSCP(i)).AsR = SC.AsR
            ESBSCP(i, nESBSCP(i)).Ms = SC.Ms
            ESBSCP(i, nESBSCP(i)).Smax = SC.Smax
            ESBSCP(i, nESBSCP(i)).Sprov = SC.Sprov
            SortBottomSpanSection_E(i)
        End If
    End Sub

#End Region


End Module

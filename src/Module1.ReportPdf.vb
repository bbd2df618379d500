' Builds the project report as a PDF with MigraDoc and PDFsharp and returns it in a memory stream.
' ReportPdf makes a new document and stores its single section in the shared field Rpt, then calls
' the section routines in a fixed order. Each routine writes headings and tables into Rpt through
' RptHeading, RptTable and RptItems, so those helpers only work after ReportPdf has set Rpt. A
' font resolver is installed globally so PDFsharp can load DejaVu Sans faces from disk. Forces are
' scaled for display: lb-in is divided by 12000 to give K-Ft, and lb or psi is divided by 1000 to
' give Kips or Ksi.
Partial Module Module1

#Region "Report"
    ''' <summary>
    ''' PDFsharp's core build brings no fonts: every face of the report is DejaVu Sans from
    ''' Debian's fonts-dejavu-core (italic is simulated).
    ''' </summary>
    Public Class ReportFontResolver
        Implements PdfSharp.Fonts.IFontResolver

        ''' <summary>
        ''' The requested family name is ignored, so every request maps to one of two faces. Bold
        ''' picks the bold face, and the False means bold is never simulated. isItalic is passed on
        ''' as simulated italic, so a bold italic request gives DejaVuSans-Bold drawn slanted.
        ''' </summary>
        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
            Return New PdfSharp.Fonts.FontResolverInfo(If(isBold, "DejaVuSans-Bold", "DejaVuSans"), False, isItalic)
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
            ' The face name from ResolveTypeface becomes the file name, so "DejaVuSans-Bold" reads
            ' DejaVuSans-Bold.ttf from that folder. File.ReadAllBytes throws if the file is
            ' absent.
            Return File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/" & faceName & ".ttf")
        End Function
    End Class

    ''' <summary>
    ''' The section the report routines below add to.
    ''' </summary>
    Private Rpt As MigraDoc.DocumentObjectModel.Section

    ''' <summary>
    ''' The project report as a PDF, at the start of the stream: the data of each page, the loads,
    ''' the required and provided steel, the bars, the deflections, the rating factors and the
    ''' accepted support designs, in plain tables. The print options of the Slab and Loading pages
    ''' add or leave out the parts they name. Moments are shown in K-Ft (per foot of strip width
    ''' for the strips), the analysis holding them in lb-in.
    ''' </summary>
    Public Function ReportPdf() As MemoryStream
        Dim doc As New MigraDoc.DocumentObjectModel.Document
        Dim pdf As New MigraDoc.Rendering.PdfDocumentRenderer
        Dim ms As New MemoryStream
        ' The resolver is set only when none is set yet. A second report reuses the first
        ' resolver, and a resolver set elsewhere in the process is kept.
        If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New ReportFontResolver
        ' Rpt must be assigned before the routines below, which all add to it. Each call to
        ' ReportPdf replaces it with the new document's section.
        Rpt = doc.AddSection()
        Rpt.AddParagraph("V Slab Report: " & Br.job, "Heading1")
        ' The order of these calls is the order of the parts in the PDF.
        ReportProjectData()
        ReportLoads()
        ReportSteel()
        ReportRating()
        ReportSupports()
        pdf.Document = doc
        pdf.RenderDocument()
        ' False leaves the stream open after saving. Position is then reset so the caller reads
        ' from the first byte.
        pdf.Save(ms, False)
        ms.Position = 0
        Return ms
    End Function

    Private Sub RptHeading(ByVal level As Integer, ByVal text As String)
        ' The level builds a MigraDoc style name; this file uses levels 1 and 2 ("Heading1" and
        ' "Heading2").
        Rpt.AddParagraph(text, "Heading" & level)
    End Sub

    ''' <summary>
    ''' A table of the rows given, of equal columns over the page, under the column heads when
    ''' given (repeated on each page).
    ''' </summary>
    Private Sub RptTable(ByVal rows As List(Of String()), Optional ByVal heads() As String = Nothing)
        Dim t = Rpt.AddTable()
        ' The column count comes from the heads, or else from the first row. Without heads, rows
        ' must therefore hold at least one row.
        Dim n As Integer = If(heads, rows(0)).Length
        t.Borders.Width = 0.5
        For c = 1 To n
            ' The 16 cm width is split equally; for example, 8 columns get 2 cm each. Every row
            ' needs at least n cells, and any cells past n are not printed.
            t.AddColumn(MigraDoc.DocumentObjectModel.Unit.FromCentimeter(16 / n))
        Next
        ' The heads are inserted into the caller's list, which changes it, so callers build a
        ' fresh list before each table.
        If heads IsNot Nothing Then rows.Insert(0, heads)
        For Each cells In rows
            Dim row = t.AddRow()
            For c = 0 To n - 1
                row.Cells(c).AddParagraph(cells(c))
            Next
        Next
        ' HeadingFormat makes MigraDoc repeat this first row at the top of each page the table
        ' spans.
        If heads IsNot Nothing Then t.Rows(0).HeadingFormat = True
        ' The empty paragraph keeps consecutive tables from running together.
        Rpt.AddParagraph()
    End Sub

    ''' <summary>
    ''' A table of names and their values, given in turn.
    ''' </summary>
    Private Sub RptItems(ByVal ParamArray items() As String)
        Dim rows As New List(Of String())
        ' Items are read in name/value pairs, and an odd trailing item is dropped. For example, 5
        ' items give 2 rows.
        For i = 0 To items.Length - 2 Step 2
            rows.Add({items(i), items(i + 1)})
        Next
        RptTable(rows)
    End Sub

    Private Function YesNo(ByVal b As Boolean) As String
        Return If(b, "Yes", "No")
    End Function

    Private Function StripName(ByVal strip As Integer) As String
        ' Strip 0 is interior and any other value is exterior; the loops here pass only 0 or 1.
        Return If(strip = 0, "Interior Strip", "Exterior Strip")
    End Function

    ''' <summary>
    ''' The data entered on the Bridge, Slab, Material and Development pages.
    ''' </summary>
    Private Sub ReportProjectData()
        Dim rows As New List(Of String())
        ' The array is indexed by slabtype - 1, so slabtype must be 1 to 4.
        Dim types() As String = {"Constant Slab Depth per Span - No Haunch", "Variable Depth Slab - Constant Depth Haunch", "Variable Depth Slab - Slope Tapered Haunch", "Variable Depth Slab - Parabolic Haunch"}

        RptHeading(1, "Bridge Data")
        RptItems("Job Description", Br.job, "Number of Spans", stri1(Br.nspans), "Total Bridge Section Width (Ft.)", strs12(Br.Bwidth), "Roadway Width (Ft.)", strs12(Br.Rwidth),
                 "Design Lanes", stri1(Br.NL), "Bridge Skew (Degrees)", strs12(Br.skew), "Upper Clear Cover (In.)", strs12(Br.ucc), "Lower Clear Cover (In.)", strs12(Br.lcc),
                 "Tire Wear Depth (In.)", strs12(Br.twd), "Top Exposure Factor", strs12(Br.TExposureFactor), "Bottom Exposure Factor", strs12(Br.BExposureFactor))

        RptHeading(1, "Slab Data")
        RptItems("Slab Bridge Type", types(Br.slabtype - 1))
        ' Spans are numbered from 1, and the per-span arrays are indexed the same way.
        For n = 1 To Br.nspans
            rows.Add({stri1(n), strs12(Br.l(n)), strs12(Br.tslab(n))})
        Next
        RptTable(rows, {"Span", "Length (Ft.)", "Slab Depth (In.)"})
        ' Support s lies between span s-1 and span s, so supports 2 to nspans are the interior
        ' ones. Only the variable depth types (slabtype above 1) have support depths to list.
        If Br.slabtype > 1 And Br.nspans > 1 Then
            rows = New List(Of String())
            For s = 2 To Br.nspans
                rows.Add({stri1(s), strs12(Br.sslab(s)), strs12(Br.transL(s)), strs12(Br.transR(s)), strs12(Br.offsetL(s)), strs12(Br.offsetR(s))})
            Next
            RptTable(rows, {"Support", "Depth at Support (In.)", "Left Transition (Ft.)", "Right Transition (Ft.)", "Left Offset (Ft.)", "Right Offset (Ft.)"})
        End If
        ' A left haunch rises from tslab(s-1) at xloc 0 to sslab(s) at transL(s), offsetL(s) short
        ' of the support; a right haunch falls from sslab(s) at xloc 0, offsetR(s) past it.
        If Br.slabtype = 4 And Br.nspans > 1 And My.Settings.PrintPara Then
            rows = New List(Of String())
            For s = 2 To Br.nspans
                For k = 0 To 5
                    ' Left points run from the far end toward the support. For offsetL 2 and
                    ' transL 10, k = 0 is 12 ft from the support at haunch xloc 0, and k = 5 is 2
                    ' ft at xloc 10. The flag 1 passed to paradepth is used for the left haunch.
                    rows.Add({stri1(s), "Left", k & "/5", strs12(Br.offsetL(s) + Br.transL(s) * (5 - k) / 5), strs12(paradepth(Br.transL(s) * k / 5, s, 1))})
                Next
                For k = 0 To 5
                    ' Right points run away from the support: k = 0 is offsetR past it at xloc 0,
                    ' and k = 5 is offsetR + transR past it. The flag passed is 0.
                    rows.Add({stri1(s), "Right", k & "/5", strs12(Br.offsetR(s) + Br.transR(s) * k / 5), strs12(paradepth(Br.transR(s) * k / 5, s, 0))})
                Next
            Next
            RptHeading(2, "Parabolic Haunch 1/5th Points")
            RptTable(rows, {"Support", "Haunch", "Point", "From Support (Ft.)", "Depth (In.)"})
        End If

        RptHeading(1, "Material Data")
        RptItems("Reinforcing Steel Yield Strength (Ksi)", strs12(Br.Fy), "Concrete Compressive Strength (Ksi)", strs12(Br.Fc), "Reinforced Concrete Unit Weight (Kcf)", strs13(Br.Cuwt),
                 "Top Steel is Epoxy Coated", YesNo(Br.EpoxyTop), "Bottom Steel is Epoxy Coated", YesNo(Br.EpoxyBottom), "Concrete Modulus of Elasticity (Ksi)", stri1(Br.Ec),
                 "Dead Load Deflection E (Ksi)", stri1(Br.Ed), "Live Load Deflection E (Ksi)", stri1(Br.El))

        RptHeading(1, "Reinforcing Development and Splices")
        ' A nonzero TopSpliceA or BotSpliceA is reported as Class A, and zero as Class B.
        RptItems("Ld and Splice Values", If(Br.UserDevelopment, "User Defined", "Calculated"), "Cut Bar Ld Measured from", If(Br.LdBarEnd, "End of Cut Bar", "Extension Location"),
                 "Top Reinforcing Bar Splice", If(Br.TopSpliceA <> 0, "Class A", "Class B"), "Bottom Reinforcing Bar Splice", If(Br.BotSpliceA <> 0, "Class A", "Class B"))
        rows = New List(Of String())
        ' Bar sizes #4 to #11 are the indexes of the Ld and splice arrays.
        For b = 4 To 11
            rows.Add({"#" & b, strs12(Br.LdTop(b)), strs12(Br.SpliceTop(b)), strs12(Br.LdBottom(b)), strs12(Br.SpliceBottom(b))})
        Next
        RptTable(rows, {"Bar Size", "Top Ld (Ft.)", "Top Splice (Ft.)", "Bottom Ld (Ft.)", "Bottom Splice (Ft.)"})
    End Sub

    ''' <summary>
    ''' The Loading pages and the loads of the analysis.
    ''' </summary>
    Private Sub ReportLoads()
        Dim rows As New List(Of String())
        ' Br.DE_Fatigue and Br.LR_Fatigue index this array, so they must be 0, 1 or 2, with 0
        ' meaning none.
        Dim fatigue() As String = {"None", "Fatigue I", "Fatigue II"}

        RptHeading(1, "Loading Specifications")
        RptItems("Railing Load/Side (Plf)", strs12(Br.rail), "Rail Load Applied Directly to Edge Beam (%)", stri1(Br.RailBar), "Future Wearing Surface (Psf)", strs12(Br.fws),
                 "Interior Strip Line Load (Plf)", strs12(Br.ISLineLoad), "Interior Strip Line Load Factor", strs12(get_LoadFactor(Br.ISLF)),
                 "Interior Strip Line Loading", If(Br.ISFullLoad, "Full Load to All Spans", "Pattern Loading"), "Interior Strip Width (Ft.)", strs12(IS_Width) & If(Br.ISUseCalcW, " (Calculated)", " (User Defined)"),
                 "Exterior Strip Line Load (Plf)", strs12(Br.ESLineLoad), "Exterior Strip Line Load Factor", strs12(get_LoadFactor(Br.ESLF)),
                 "Exterior Strip Line Loading", If(Br.ESFullLoad, "Full Load to All Spans", "Pattern Loading"), "Exterior Strip Width (Ft.)", strs12(ES_Width) & If(Br.ESUseCalcW, " (Calculated)", " (User Defined)"),
                 "Additional Dead Load on Edge Beam (Plf)", strs12(Br.ESDL))

        RptHeading(1, "Special Vehicles")
        ' When SVnum is 0 this message stands alone, since the loop below does not run.
        If Br.SVnum = 0 Then Rpt.AddParagraph("No Special Vehicles in the Project")
        For k = 1 To Br.SVnum
            RptHeading(2, "Special Vehicle #" & k & ": " & SV(k).desc)
            RptItems("Strength Load Factor", strs12(get_LoadFactor(SV(k).strength)), "Include Lane Load with Special Vehicle", YesNo(SV(k).Lane))
            rows = New List(Of String())
            For i = 1 To SV(k).nwhls
                rows.Add({stri1(i), strs12(SV(k).pwhl(i)), strs12(SV(k).wdist(i))})
            Next
            RptTable(rows, {"Axle", "Axle Load (Kips)", "Dist. from Axle #1 (Ft.)"})
        Next

        RptHeading(1, "Loading Application")
        ' Column two is the design envelope and column three the load rating. The wearing surface
        ' is always counted in the envelope, and the condition factor applies to rating only.
        rows = New List(Of String()) From {
            New String() {"HL-93 Loading", YesNo(Br.DE_HL93), YesNo(Br.LR_HL93)},
            New String() {"Special Vehicle Loading", YesNo(Br.DE_SV), YesNo(Br.LR_SV)},
            New String() {"Special Interior Strip Line Loading", YesNo(Br.DE_ISLine), YesNo(Br.LR_ISLine)},
            New String() {"Special Exterior Strip Line Loading", YesNo(Br.DE_ESLine), YesNo(Br.LR_ESLine)},
            New String() {"No Vehicle Loading on Exterior Strip", YesNo(Br.DE_NoESVehicle), YesNo(Br.LR_NoESVehicle)},
            New String() {"Additional Dead Line Load on Exterior Strip", YesNo(Br.DE_ESDeadLine), YesNo(Br.LR_ESDeadLine)},
            New String() {"Future Wearing Surface", "Yes", YesNo(Br.LR_FWS)},
            New String() {"Skew Correction Factor", strs13(DErFactor), strs13(LRrFactor)},
            New String() {"Fatigue", fatigue(Br.DE_Fatigue), fatigue(Br.LR_Fatigue)},
            New String() {"Condition x System Factor", "", strs12(Br.LR_PhiCPhis)}}
        RptTable(rows, {"", "Design Envelope", "Load Rating"})

        If My.Settings.PrintUnit Then
            RptHeading(1, "Distributed Unit Load (1 Klf)")
            For j = 1 To Br.nspans
                rows = New List(Of String())
                ' Each span has 15 points, 0 to 14, with x taken from SD(j, i).
                For i = 0 To 14
                    rows.Add({strs12(SD(j, i).x), strs12(Dist(j, i).mpos), strs12(Dist(j, i).mneg), strs12(Dist(j, i).mfull), strs12(Dist(j, i).vmax), strs12(Dist(j, i).vmin), strs12(Dist(j, i).vfull)})
                Next
                RptHeading(2, "Span #" & j)
                RptTable(rows, {"x (Ft.)", "M+ (K-Ft)", "M- (K-Ft)", "M Full (K-Ft)", "V+ (Kips)", "V- (Kips)", "V Full (Kips)"})
            Next
        End If
        If Not My.Settings.Suppress_HL Then
            RptHeading(1, "HL-93 Live Load (per Lane and on the Exterior Strip)")
            ' The lambdas let one table routine serve HL-93 and each special vehicle; they are
            ' called per point inside LiveLoadTables.
            LiveLoadTables(Function(j, i) HL93(j, i), Function(j, i) EdgeSTD(j, i))
        End If
        If My.Settings.PrintLane Then
            RptHeading(1, "HL-93 Lane Load Only (0.64 Klf)")
            For j = 1 To Br.nspans
                rows = New List(Of String())
                For i = 0 To 14
                    ' The unit load results are for 1 Klf, so scaling by 0.64 gives the lane load.
                    ' For example, an mpos of 10 K-Ft becomes 6.4.
                    rows.Add({strs12(SD(j, i).x), strs12(0.64 * Dist(j, i).mpos), strs12(0.64 * Dist(j, i).mneg), strs12(0.64 * Dist(j, i).vmax), strs12(0.64 * Dist(j, i).vmin)})
                Next
                RptHeading(2, "Span #" & j)
                RptTable(rows, {"x (Ft.)", "M+ (K-Ft)", "M- (K-Ft)", "V+ (Kips)", "V- (Kips)"})
            Next
        End If
        If Not My.Settings.Suppress_SV Then
            For k = 1 To Br.SVnum
                ' v is declared inside the loop body, so each pair of lambdas captures a variable
                ' fixed to that vehicle rather than the loop variable shared across iterations.
                Dim v As Integer = k
                RptHeading(1, "Special Vehicle #" & k & " Live Load (per Lane and on the Exterior Strip)")
                LiveLoadTables(Function(j, i) SVLoading(v, j, i), Function(j, i) EdgeSV(v, j, i))
            Next
        End If

        For strip = 0 To 1
            ' DE_I_LS holds the interior strip and DE_E_LS the exterior strip.
            Dim LS(,) As design_load_summary = If(strip = 0, DE_I_LS, DE_E_LS)
            RptHeading(1, "Design Loads, " & StripName(strip) & " (per Ft. of Width)")
            For j = 1 To Br.nspans
                rows = New List(Of String())
                For i = 0 To 14
                    ' Dividing by 12000 turns lb-in into K-Ft: 12 in per ft and 1000 lb per kip.
                    ' For example, 120000 lb-in prints as 10.
                    rows.Add({strs12(SD(j, i).x), strs12(SD(j, i).h), strs12(LS(j, i).Mupos / 12000), strs12(LS(j, i).Muneg / 12000), strs12(LS(j, i).Mspos / 12000), strs12(LS(j, i).Msneg / 12000), strs12(LS(j, i).Mfpos / 12000), strs12(LS(j, i).Mfneg / 12000)})
                Next
                RptHeading(2, "Span #" & j)
                RptTable(rows, {"x (Ft.)", "h (In.)", "Mu+ (K-Ft)", "Mu- (K-Ft)", "Ms+ (K-Ft)", "Ms- (K-Ft)", "Mf+ (K-Ft)", "Mf- (K-Ft)"})
            Next
            If My.Settings.PrintShear Then
                RptHeading(2, "Shear Summary, " & StripName(strip) & " (per Ft. of Width)")
                For j = 1 To Br.nspans
                    rows = New List(Of String())
                    For i = 0 To 14
                        ' Shears are held in lb, so dividing by 1000 gives Kips.
                        rows.Add({stri1(j), strs12(SD(j, i).x), strs12(LS(j, i).Vumax / 1000), strs12(LS(j, i).Vumin / 1000)})
                    Next
                    RptTable(rows, {"Span", "x (Ft.)", "Vu Max. (Kips)", "Vu Min. (Kips)"})
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Per span, the envelope of a vehicle on a lane and its share on the exterior strip.
    ''' </summary>
    Private Sub LiveLoadTables(ByVal lane As Func(Of Integer, Integer, Load_Summary), ByVal edge As Func(Of Integer, Integer, Load_Summary))
        For j = 1 To Br.nspans
            Dim rows As New List(Of String())
            For i = 0 To 14
                ' The same point (j, i) is read from both sources, giving the lane and exterior
                ' values on one row.
                Dim a As Load_Summary = lane(j, i), b As Load_Summary = edge(j, i)
                rows.Add({strs12(SD(j, i).x), strs12(a.mpos), strs12(a.mneg), strs12(a.vmax), strs12(a.vmin), strs12(b.mpos), strs12(b.mneg), strs12(b.vmax), strs12(b.vmin)})
            Next
            RptHeading(2, "Span #" & j)
            RptTable(rows, {"x (Ft.)", "M+ (K-Ft)", "M- (K-Ft)", "V+ (Kips)", "V- (Kips)", "Ext. M+ (K-Ft)", "Ext. M- (K-Ft)", "Ext. V+ (Kips)", "Ext. V- (Kips)"})
        Next
    End Sub

    ''' <summary>
    ''' Required steel at the design points (at the bar sizes laid out there; #4 before any
    ''' layout), the section check points, the bars and the deflections.
    ''' </summary>
    Private Sub ReportSteel()
        Dim rows As New List(Of String())
        ' Index k picks a bar role. Top bars are at b(k) and bottom bars at b(k + 6) of the same
        ' strip set.
        Dim names() As String = {"Main", "Cut", "Left Splice 1", "Left Splice 2", "Right Splice 1", "Right Splice 2"}
        Dim bb, tb As Integer

        RptHeading(1, "Required and Provided Steel (Sq. In. per Ft. of Width)")
        For s = 1 To Br.nspans
            rows.Add({stri1(s), strs13(AsTS(s)), strs13(AsDist(s))})
        Next
        RptTable(rows, {"Span", "Temperature and Shrinkage As", "Distribution As"})
        For strip = 0 To 1
            Dim DE(,,) As design_summary = If(strip = 0, DE_I, DE_E)
            For j = 1 To Br.nspans
                rows = New List(Of String())
                For i = 0 To 14
                    ' DE's first index is bar size minus 4, so #4 gives 0 and #6 gives DE(2, j,
                    ' i). Math.Max turns a zero size from an unlaid point into #4 and keeps the
                    ' index non-negative.
                    bb = Math.Max(4, If(strip = 0, SD(j, i).IBB, SD(j, i).EBB))
                    tb = Math.Max(4, If(strip = 0, SD(j, i).ITB, SD(j, i).ETB))
                    rows.Add({strs12(SD(j, i).x), strs12(SD(j, i).h), "#" & bb, strs12(DE(bb - 4, j, i).dpos), strs13(DE(bb - 4, j, i).asp), "#" & tb, strs12(DE(tb - 4, j, i).dneg), strs13(DE(tb - 4, j, i).asn)})
                Next
                RptHeading(2, "Required Steel, " & StripName(strip) & " - Span #" & j)
                RptTable(rows, {"x (Ft.)", "h (In.)", "Bottom Bar", "d+ (In.)", "As+ Req.", "Top Bar", "d- (In.)", "As- Req."})
            Next
            For face = 0 To 1
                ' Face 0 is the bottom face and face 1 the top, for both the point arrays and
                ' their counts.
                Dim p(,) As SectionCheckPoint = If(strip = 0, If(face = 0, ISBSCP, ISTSCP), If(face = 0, ESBSCP, ESTSCP))
                Dim n() As Integer = If(strip = 0, If(face = 0, nISBSCP, nISTSCP), If(face = 0, nESBSCP, nESTSCP))
                For j = 1 To Br.nspans
                    rows = New List(Of String())
                    ' Check points are numbered from 1 up to the count n(j) for the span. A span
                    ' with none gives a table of heads only.
                    For k = 1 To n(j)
                        rows.Add({strs12(p(j, k).X), strs13(p(j, k).AsR), strs13(p(j, k).AsP), strs12(p(j, k).Ms / 12000), strs12(p(j, k).Sprov), strs12(p(j, k).Smax)})
                    Next
                    RptHeading(2, "Section Check Points, " & StripName(strip) & If(face = 0, ", Bottom", ", Top") & " - Span #" & j)
                    RptTable(rows, {"x (Ft.)", "As Req.", "As Prov.", "Ms (K-Ft)", "Spacing (In.)", "Max. Spacing (In.)"})
                Next
            Next
        Next

        ' Top bars are kept per support s, from span s-1 to span s; each X is measured from the
        ' left support of the span it lies in.
        For strip = 0 To 1
            ' True selects the interior strip's bars. The result is indexed by role first, then by
            ' support or span.
            Dim b = StripBars(strip = 0)
            rows = New List(Of String())
            ' Math.Max makes the loop visit support 2 even when there is only one span.
            For s = 2 To Math.Max(2, Br.nspans)
                For k = 0 To 5
                    ' Entries with Bar 0 are skipped, so only bars that exist get rows.
                    If b(k)(s).Bar > 0 Then rows.Add(BarRow("Top, Support #" & s & ", " & names(k), b(k)(s)))
                Next
            Next
            For s = 1 To Br.nspans
                For k = 0 To 5
                    If b(k + 6)(s).Bar > 0 Then rows.Add(BarRow("Bottom, Span #" & s & ", " & names(k), b(k + 6)(s)))
                Next
            Next
            RptHeading(1, "Reinforcing Bars, " & StripName(strip))
            RptItems("Top Bar Spacing (In.)", strs13(If(strip = 0, Br.ISTSpa, Br.ESTSpa)), "Bottom Bar Spacing (In.)", strs13(If(strip = 0, Br.ISBspa, Br.ESBspa)))
            RptTable(rows, {"Bar", "Size", "X1 (Ft.)", "X2 (Ft.)", "Length (Ft.)", "Splice (Ft.)", "Efficiency (%)"})
        Next

        RptHeading(1, "Deflections")
        For j = 1 To Br.nspans
            rows = New List(Of String())
            For i = 0 To 14
                rows.Add({strs12(SD(j, i).x), strs13(LiveDfl(j, i)), strs13(DeadDfl(j, i))})
            Next
            RptHeading(2, "Span #" & j)
            RptTable(rows, {"x (Ft.)", "Live Load (In.)", "Dead Load (In.)"})
        Next
    End Sub

    Private Function BarRow(ByVal name As String, ByVal b As V_Slab_5_Data.Reinforcing_5) As String()
        ' The columns follow the heads passed with RptTable in ReportSteel.
        Return {name, "#" & b.Bar, strs12(b.X1), strs12(b.X2), strs12(b.L), strs12(b.Splice), stri1(b.Reff)}
    End Function

    ''' <summary>
    ''' Rating row cc of the rating check points: 1 HL-93 at 1.75, 2 HL-93 at 1.35, 3 on special
    ''' vehicle SV(cc - 2).
    ''' </summary>
    Private Function RatingName(ByVal cc As Integer) As String
        If cc = 1 Then Return "HL-93 Inventory"
        If cc = 2 Then Return "HL-93 Operating"
        Return "Special Vehicle #" & (cc - 2) & " " & SV(cc - 2).desc
    End Function

    ''' <summary>
    ''' The lowest rating factor of row cc in span s and where it is, or dashes without points.
    ''' </summary>
    Private Function LowestRF(ByVal p(,,) As RatingCheckPoint, ByVal n(,) As Integer, ByVal cc As Integer, ByVal s As Integer) As String()
        ' m stays 0 until the first point is taken; after that, a strictly lower RF replaces it,
        ' so ties keep the earlier point. For RFs 1.3, 0.9, 0.9, m ends at 2.
        Dim m As Integer = 0
        For k = 1 To n(cc, s)
            If m = 0 OrElse p(cc, s, k).RF < p(cc, s, m).RF Then m = k
        Next
        ' When n(cc, s) is 0 the loop does not run, and the two cells become dashes.
        If m = 0 Then Return {"-", "-"}
        Return {strs12(p(cc, s, m).RF), strs12(p(cc, s, m).X)}
    End Function

    ''' <summary>
    ''' The rating factors of HL-93 and of each special vehicle as chosen on the Loading
    ''' Application page: the lowest per span and face, and unless suppressed every check point;
    ''' then the fatigue stresses when fatigue is rated. A single span has no top rating.
    ''' </summary>
    Private Sub ReportRating()
        Dim rated As New List(Of Integer)
        Dim rows As List(Of String())
        ' The rated rows are in order: 1 and 2 for HL-93, then 3 to SVnum + 2 for each special
        ' vehicle.
        If Br.LR_HL93 Then rated.AddRange({1, 2})
        If Br.LR_SV Then
            For cc = 3 To Br.SVnum + 2
                rated.Add(cc)
            Next
        End If

        RptHeading(1, "Load Rating")
        For strip = 0 To 1
            Dim B(,,) As RatingCheckPoint = If(strip = 0, ISLR_B, ESLR_B), T(,,) As RatingCheckPoint = If(strip = 0, ISLR_T, ESLR_T)
            Dim nB(,) As Integer = If(strip = 0, nISLR_B, nESLR_B), nT(,) As Integer = If(strip = 0, nISLR_T, nESLR_T)
            ' Strip 1 is the last pass, so Exit For only drops the exterior summary, after the
            ' interior one has been written.
            If strip = 1 And Br.LR_NoESVehicle Then
                Rpt.AddParagraph("The Exterior Strip is Not Rated (No Vehicle Loading on Exterior Strip)")
                Exit For
            End If
            rows = New List(Of String())
            For Each cc In rated
                For s = 1 To Br.nspans
                    ' The two result pairs are joined into six cells. With a single span the top
                    ' cells are dashes, and the top arrays are not read.
                    rows.Add({RatingName(cc), stri1(s)}.Concat(LowestRF(B, nB, cc, s)).Concat(If(Br.nspans > 1, LowestRF(T, nT, cc, s), {"-", "-"})).ToArray)
                Next
            Next
            RptHeading(2, "Rating Factor Summary, " & StripName(strip))
            RptTable(rows, {"Vehicle", "Span", "Bottom RF", "at x (Ft.)", "Top RF", "at x (Ft.)"})
        Next

        ' When the exterior strip carries no vehicle, only strip 0 is listed, matching the summary
        ' above.
        For strip = 0 To If(Br.LR_NoESVehicle, 0, 1)
            For Each cc In rated
                ' HL-93 rows (1 and 2) follow Suppress_HL and vehicle rows follow Suppress_SV. The
                ' summary above is written either way.
                If If(cc <= 2, My.Settings.Suppress_HL, My.Settings.Suppress_SV) Then Continue For
                ' The top face (face 1) is listed only when there is more than one span.
                For face = 0 To If(Br.nspans > 1, 1, 0)
                    Dim p(,,) As RatingCheckPoint = If(strip = 0, If(face = 0, ISLR_B, ISLR_T), If(face = 0, ESLR_B, ESLR_T))
                    Dim n(,) As Integer = If(strip = 0, If(face = 0, nISLR_B, nISLR_T), If(face = 0, nESLR_B, nESLR_T))
                    For s = 1 To Br.nspans
                        rows = New List(Of String())
                        For k = 1 To n(cc, s)
                            With p(cc, s, k)
                                rows.Add({strs12(.X), strs13(.AsEff), strs12(.Mn / 12000), strs12(.Md / 12000), strs12(.Ml / 12000), strs12(.Mspl / 12000), strs12(.RF)})
                            End With
                        Next
                        RptHeading(2, RatingName(cc) & " Rating Check Points, " & StripName(strip) & If(face = 0, ", Bottom", ", Top") & " - Span #" & s)
                        RptTable(rows, {"x (Ft.)", "As Eff. (Sq. In.)", "Phi Mn (K-Ft)", "Md (K-Ft)", "Ml (K-Ft)", "M Line (K-Ft)", "RF"})
                    Next
                Next
            Next
        Next

        If Br.LR_Fatigue <> 0 Then
            For strip = 0 To If(Br.LR_NoESVehicle, 0, 1)
                For face = 0 To If(Br.nspans > 1, 1, 0)
                    ' The fatigue arrays are per span and point only, with no rating row index.
                    Dim p(,) As RatingCheckPoint = If(strip = 0, If(face = 0, ISBR_Fatigue, ISTR_Fatigue), If(face = 0, ESBR_Fatigue, ESTR_Fatigue))
                    Dim n() As Integer = If(strip = 0, If(face = 0, nISBR_Fatigue, nISTR_Fatigue), If(face = 0, nESBR_Fatigue, nESTR_Fatigue))
                    For s = 1 To Br.nspans
                        rows = New List(Of String())
                        For k = 1 To n(s)
                            With p(s, k)
                                ' Stresses are divided by 1000 to print in Ksi, as the heads
                                ' state.
                                rows.Add({strs12(.X), strs13(.AsEff), strs12(.Mfpos / 12000), strs12(.Mfneg / 12000), strs12(.Fsmax / 1000), strs12(.Fsmin / 1000)})
                            End With
                        Next
                        RptHeading(2, "Fatigue Check Points, " & StripName(strip) & If(face = 0, ", Bottom", ", Top") & " - Span #" & s)
                        RptTable(rows, {"x (Ft.)", "As Eff. (Sq. In.)", "Mf+ (K-Ft)", "Mf- (K-Ft)", "fs Max. (Ksi)", "fs Min. (Ksi)"})
                    Next
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' The support designs accepted on the Substructure page; the others are left out.
    ''' </summary>
    Private Sub ReportSupports()
        Dim accepted As Integer = 0
        RptHeading(1, "Substructure Design")
        ' Supports run from 1 to nspans + 1, counting both ends.
        For s = 1 To Br.nspans + 1
            With Support(s)
                If .IsDesigned Then
                    accepted += 1
                    RptHeading(2, "Accepted Design of Support #" & s)
                    ' Pile spacing is written as feet and inches, for example 6'-3".
                    RptItems("Support Type", If(.IsCap, "Cap", "Wall"), "Include Dynamic Load Allowance", YesNo(.UseDynamic), "Pile Spacing", .PileSpaFt & "'-" & .PileSpaIn & """",
                             "Number of Pile Spaces", stri1(.nSpa), "Overhang (Ft.)", strs12(.Overhang), "Exterior Pile Load (Kips)", strs12(.ExtPile),
                             "Interior Pile Load (Kips)", strs12(.IntPile), "Minimum Live Pile Load (Kips)", strs12(.Uplift),
                             "Top Width b+ (In.)", strs12(.Bpos), "d+ (In.)", strs12(.dpos), "Bottom Width b- (In.)", strs12(.Bneg), "d- (In.)", strs12(.dneg),
                             "Cap Drop (In.)", strs12(.CapDrop), "Pavement Dead Load (Klf)", strs12(.PavementDL),
                             "bv (In.)", If(.UseFb, "Flexure b (Min.)", strs12(.Bv)), "dv (In.)", If(.UseFd, "Flexure d (Min.)", strs12(.dv)))
                    ' A wall is accepted without DesignCap: the cap design is a cap's alone.
                    If .IsCap Then RptItems("Mu+ (K-Ft)", strs12(.Mupos / 12000), "As+ (Sq. In.)", strs13(.Aspos), "As+ for 1.2 Mcr (Sq. In.)", strs13(.AspMcr),
                             "Mu- (K-Ft)", strs12(.Muneg / 12000), "As- (Sq. In.)", strs13(.Asneg), "As- for 1.2 Mcr (Sq. In.)", strs13(.AsnMcr),
                             "Cantilever Mu (K-Ft)", strs12(.Mucant / 12000), "Cantilever As (Sq. In.)", strs13(.Ascant),
                             "Vu (Kips)", strs12(.Vu), "Av (Sq. In./Ft.)", strs13(.Av), "Cantilever Vu (Kips)", strs12(.Vucant), "Cantilever Av (Sq. In./Ft.)", strs13(.Avcant),
                             "Minimum Av (Sq. In./Ft.)", strs13(.Avmin))
                End If
            End With
        Next
        ' The count is kept only so this message can stand in when no support was written.
        If accepted = 0 Then Rpt.AddParagraph("No Support Design has been Accepted")
    End Sub
#End Region

End Module

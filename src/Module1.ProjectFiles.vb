' Loads project files into the shared Br, SV and Support state, converts older formats, and builds
' a new project from stored settings. OpenVSlab reads one binary stream in a fixed order: six
' header characters, two version integers, the bridge record, Br.SVnum vehicle records, then
' nspans + 1 support records. Version 2.0, 3.0 and 4.0 records go through the Convert_xx_Data
' routines, which copy field by field into Br. Version 5.0 records are assigned to Br directly.
' Converted projects take development and splice lengths from My.Settings and LdSplice, which
' ReadLdSpliceTable fills, not from the file. ProjectFileBinder decides which types the stream may
' create.
Partial Module Module1
    ''' <summary>
    ''' Holds only the file name, without its folder. OpenVSlab sets it on a successful load, and
    ''' NewVSlab clears it for a project that has no file yet.
    ''' </summary>
    Public SaveFile As String
    ''' <summary>
    ''' Used here only in the conversion messages that name the version being converted to.
    ''' </summary>
    Public CurrentVersion As String

    ''' <summary>
    ''' Copies a version 3.0 record into Br one field at a time. Fields not named here keep whatever
    ''' Br already held. nspans is copied first because the span and support loops below take their
    ''' bounds from it.
    ''' </summary>
    Public Sub Convert_30_Data(ByVal Br_30 As V_Slab_30_Data)
        Br.job = Br_30.job
        Br.nspans = Br_30.nspans
        Br.curspan = Br_30.curspan
        Br.curhaunch = Br_30.curhaunch
        Br.slabtype = Br_30.slabtype
        Br.Bwidth = Br_30.Bwidth
        Br.Rwidth = Br_30.Rwidth
        Br.NL = Br_30.NL
        Br.skew = Br_30.skew
        Br.ucc = Br_30.ucc
        Br.lcc = Br_30.lcc
        Br.twd = Br_30.twd
        Br.TExposureFactor = Br_30.TExposureFactor
        Br.BExposureFactor = Br_30.BExposureFactor

        ' Per-span values run 1..nspans. sslab is per support and needs one more entry, 1..nspans
        ' + 1.
        For i = 1 To Br.nspans
            Br.l(i) = Br_30.l(i)
            Br.tslab(i) = Br_30.tslab(i)
            Br.transL(i) = Br_30.transL(i)
            Br.transR(i) = Br_30.transR(i)
            Br.offsetL(i) = Br_30.offsetL(i)
            Br.offsetR(i) = Br_30.offsetR(i)
        Next
        For i = 1 To Br.nspans + 1
            Br.sslab(i) = Br_30.sslab(i)
        Next

        Br.Fy = Br_30.Fy
        Br.Fc = Br_30.Fc
        Br.Cuwt = Br_30.Cuwt
        Br.EpoxyTop = Br_30.EpoxyTop
        Br.EpoxyBottom = Br_30.EpoxyBottom
        Br.ELO = Br_30.ELO
        Br.Els = Br_30.Els
        Br.EDO = Br_30.EDO
        Br.Eds = Br_30.Eds
        Br.rail = Br_30.rail
        Br.RailBar = Br_30.RailBar
        Br.fws = Br_30.fws
        Br.ISLineLoad = Br_30.ISLineLoad
        Br.ISLF = Br_30.ISLF
        Br.ISFullLoad = Br_30.ISFullLoad
        Br.ISUseCalcW = Br_30.ISUseCalcW
        Br.ISUserWidth = Br_30.ISUserWidth
        Br.ESLineLoad = Br_30.ESLineLoad
        Br.ESLF = Br_30.ESLF
        Br.ESFullLoad = Br_30.ESFullLoad
        Br.ESUseCalcW = Br_30.ESUseCalcW
        Br.ESUserWidth = Br_30.ESUserWidth
        Br.ESDL = Br_30.ESDL
        Br.SVnum = Br_30.SVnum
        Br.IsFirstPass = Br_30.IsFirstPass
        Br.ISTSpa = Br_30.ISTSpa
        Br.ISBspa = Br_30.ISBspa
        Br.ESTSpa = Br_30.ESTSpa
        Br.ESBspa = Br_30.ESBspa

        ' These come from the current settings and the LdSplice table, not from the 3.0 record. A
        ' converted project therefore takes the development and splice values in force when it is
        ' opened.
        Br.UserDevelopment = My.Settings.UserDevelopment
        Br.LdBarEnd = My.Settings.LdBarEnd
        Br.TopSpliceA = My.Settings.TopSpliceA
        Br.BotSpliceA = My.Settings.BotSpliceA
        ' For each bar size 4 to 11, LdSplice columns 0 to 3 hold top Ld, top splice, bottom Ld
        ' and bottom splice, in that order.
        For i = 4 To 11
            Br.LdTop(i) = LdSplice(i, 0)
            Br.SpliceTop(i) = LdSplice(i, 1)
            Br.LdBottom(i) = LdSplice(i, 2)
            Br.SpliceBottom(i) = LdSplice(i, 3)
        Next

        Br.DE_HL93 = Br_30.DE_HL93
        Br.DE_rFactor = Br_30.DE_rFactor
        Br.DE_SV = Br_30.DE_SV
        Br.DE_ISLine = Br_30.DE_ISLine
        Br.DE_ESLine = Br_30.DE_ESLine
        Br.DE_ESDeadLine = Br_30.DE_ESDeadLine
        Br.DE_NoESVehicle = Br_30.DE_NoESVehicle
        Br.DE_Fatigue = Br_30.DE_Fatigue
        Br.LR_HL93 = Br_30.LR_HL93
        Br.LR_rFactor = Br_30.LR_rFactor
        Br.LR_SV = Br_30.LR_SV
        Br.LR_ISLine = Br_30.LR_ISLine
        Br.LR_ESLine = Br_30.LR_ESLine
        Br.LR_ESDeadLine = Br_30.LR_ESDeadLine
        Br.LR_NoESVehicle = Br_30.LR_NoESVehicle
        Br.LR_Fatigue = Br_30.LR_Fatigue
        Br.LR_FWS = Br_30.LR_FWS
        Br.LR_PhiCPhis = Br_30.LR_PhiCPhis

        ' A single span copies its bottom bar groups at index 1 and its top bar groups at index 2,
        ' the far support, and then returns. With more spans, every group is copied at indices
        ' 1..nspans.
        If Br.nspans = 1 Then
            Dim i = 1
            Br.ISBBcut(i) = Convert_30_Reinforcing(Br_30.ISBBcut(i))
            Br.ISBBMain(i) = Convert_30_Reinforcing(Br_30.ISBBMain(i))
            Br.ISBBspliceL1(i) = Convert_30_Reinforcing(Br_30.ISBBspliceL1(i))
            Br.ISBBspliceL2(i) = Convert_30_Reinforcing(Br_30.ISBBspliceL2(i))
            Br.ISBBspliceR1(i) = Convert_30_Reinforcing(Br_30.ISBBspliceR1(i))
            Br.ISBBspliceR2(i) = Convert_30_Reinforcing(Br_30.ISBBspliceR2(i))
            Br.ESBBcut(i) = Convert_30_Reinforcing(Br_30.ESBBcut(i))
            Br.ESBBMain(i) = Convert_30_Reinforcing(Br_30.ESBBMain(i))
            Br.ESBBspliceL1(i) = Convert_30_Reinforcing(Br_30.ESBBspliceL1(i))
            Br.ESBBspliceL2(i) = Convert_30_Reinforcing(Br_30.ESBBspliceL2(i))
            Br.ESBBspliceR1(i) = Convert_30_Reinforcing(Br_30.ESBBspliceR1(i))
            Br.ESBBspliceR2(i) = Convert_30_Reinforcing(Br_30.ESBBspliceR2(i))

            ' The same variable is reused so that the top bar groups are read at index 2.
            i = 2
            Br.ISTBcut(i) = Convert_30_Reinforcing(Br_30.ISTBcut(i))
            Br.ISTBMain(i) = Convert_30_Reinforcing(Br_30.ISTBMain(i))
            Br.ISTBspliceL1(i) = Convert_30_Reinforcing(Br_30.ISTBspliceL1(i))
            Br.ISTBspliceL2(i) = Convert_30_Reinforcing(Br_30.ISTBspliceL2(i))
            Br.ISTBspliceR1(i) = Convert_30_Reinforcing(Br_30.ISTBspliceR1(i))
            Br.ISTBspliceR2(i) = Convert_30_Reinforcing(Br_30.ISTBspliceR2(i))
            Br.ESTBcut(i) = Convert_30_Reinforcing(Br_30.ESTBcut(i))
            Br.ESTBMain(i) = Convert_30_Reinforcing(Br_30.ESTBMain(i))
            Br.ESTBspliceL1(i) = Convert_30_Reinforcing(Br_30.ESTBspliceL1(i))
            Br.ESTBspliceL2(i) = Convert_30_Reinforcing(Br_30.ESTBspliceL2(i))
            Br.ESTBspliceR1(i) = Convert_30_Reinforcing(Br_30.ESTBspliceR1(i))
            Br.ESTBspliceR2(i) = Convert_30_Reinforcing(Br_30.ESTBspliceR2(i))
            Exit Sub
        Else
            ' Top and bottom groups, interior and exterior, are all copied at the same index i
            ' here.
            For i = 1 To Br.nspans
                Br.ISTBcut(i) = Convert_30_Reinforcing(Br_30.ISTBcut(i))
                Br.ISTBMain(i) = Convert_30_Reinforcing(Br_30.ISTBMain(i))
                Br.ISTBspliceL1(i) = Convert_30_Reinforcing(Br_30.ISTBspliceL1(i))
                Br.ISTBspliceL2(i) = Convert_30_Reinforcing(Br_30.ISTBspliceL2(i))
                Br.ISTBspliceR1(i) = Convert_30_Reinforcing(Br_30.ISTBspliceR1(i))
                Br.ISTBspliceR2(i) = Convert_30_Reinforcing(Br_30.ISTBspliceR2(i))
                Br.ISBBcut(i) = Convert_30_Reinforcing(Br_30.ISBBcut(i))
                Br.ISBBMain(i) = Convert_30_Reinforcing(Br_30.ISBBMain(i))
                Br.ISBBspliceL1(i) = Convert_30_Reinforcing(Br_30.ISBBspliceL1(i))
                Br.ISBBspliceL2(i) = Convert_30_Reinforcing(Br_30.ISBBspliceL2(i))
                Br.ISBBspliceR1(i) = Convert_30_Reinforcing(Br_30.ISBBspliceR1(i))
                Br.ISBBspliceR2(i) = Convert_30_Reinforcing(Br_30.ISBBspliceR2(i))
                Br.ESTBcut(i) = Convert_30_Reinforcing(Br_30.ESTBcut(i))
                Br.ESTBMain(i) = Convert_30_Reinforcing(Br_30.ESTBMain(i))
                Br.ESTBspliceL1(i) = Convert_30_Reinforcing(Br_30.ESTBspliceL1(i))
                Br.ESTBspliceL2(i) = Convert_30_Reinforcing(Br_30.ESTBspliceL2(i))
                Br.ESTBspliceR1(i) = Convert_30_Reinforcing(Br_30.ESTBspliceR1(i))
                Br.ESTBspliceR2(i) = Convert_30_Reinforcing(Br_30.ESTBspliceR2(i))
                Br.ESBBcut(i) = Convert_30_Reinforcing(Br_30.ESBBcut(i))
                Br.ESBBMain(i) = Convert_30_Reinforcing(Br_30.ESBBMain(i))
                Br.ESBBspliceL1(i) = Convert_30_Reinforcing(Br_30.ESBBspliceL1(i))
                Br.ESBBspliceL2(i) = Convert_30_Reinforcing(Br_30.ESBBspliceL2(i))
                Br.ESBBspliceR1(i) = Convert_30_Reinforcing(Br_30.ESBBspliceR1(i))
                Br.ESBBspliceR2(i) = Convert_30_Reinforcing(Br_30.ESBBspliceR2(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same field-by-field copy as Convert_30_Data, but from a version 4.0 record, and with
    ''' Convert_40_Reinforcing for the bar groups.
    ''' </summary>
    Public Sub Convert_40_Data(ByVal Br_40 As V_Slab_40_Data)
        Br.job = Br_40.job
        Br.nspans = Br_40.nspans
        Br.curspan = Br_40.curspan
        Br.curhaunch = Br_40.curhaunch
        Br.slabtype = Br_40.slabtype
        Br.Bwidth = Br_40.Bwidth
        Br.Rwidth = Br_40.Rwidth
        Br.NL = Br_40.NL
        Br.skew = Br_40.skew
        Br.ucc = Br_40.ucc
        Br.lcc = Br_40.lcc
        Br.twd = Br_40.twd
        Br.TExposureFactor = Br_40.TExposureFactor
        Br.BExposureFactor = Br_40.BExposureFactor

        For i = 1 To Br.nspans
            Br.l(i) = Br_40.l(i)
            Br.tslab(i) = Br_40.tslab(i)
            Br.transL(i) = Br_40.transL(i)
            Br.transR(i) = Br_40.transR(i)
            Br.offsetL(i) = Br_40.offsetL(i)
            Br.offsetR(i) = Br_40.offsetR(i)
        Next
        For i = 1 To Br.nspans + 1
            Br.sslab(i) = Br_40.sslab(i)
        Next

        Br.Fy = Br_40.Fy
        Br.Fc = Br_40.Fc
        Br.Cuwt = Br_40.Cuwt
        Br.EpoxyTop = Br_40.EpoxyTop
        Br.EpoxyBottom = Br_40.EpoxyBottom
        Br.ELO = Br_40.ELO
        Br.Els = Br_40.Els
        Br.EDO = Br_40.EDO
        Br.Eds = Br_40.Eds
        Br.rail = Br_40.rail
        Br.RailBar = Br_40.RailBar
        Br.fws = Br_40.fws
        Br.ISLineLoad = Br_40.ISLineLoad
        Br.ISLF = Br_40.ISLF
        Br.ISFullLoad = Br_40.ISFullLoad
        Br.ISUseCalcW = Br_40.ISUseCalcW
        Br.ISUserWidth = Br_40.ISUserWidth
        Br.ESLineLoad = Br_40.ESLineLoad
        Br.ESLF = Br_40.ESLF
        Br.ESFullLoad = Br_40.ESFullLoad
        Br.ESUseCalcW = Br_40.ESUseCalcW
        Br.ESUserWidth = Br_40.ESUserWidth
        Br.ESDL = Br_40.ESDL
        Br.SVnum = Br_40.SVnum
        Br.IsFirstPass = Br_40.IsFirstPass
        Br.ISTSpa = Br_40.ISTSpa
        Br.ISBspa = Br_40.ISBspa
        Br.ESTSpa = Br_40.ESTSpa
        Br.ESBspa = Br_40.ESBspa

        Br.UserDevelopment = My.Settings.UserDevelopment
        Br.LdBarEnd = My.Settings.LdBarEnd
        Br.TopSpliceA = My.Settings.TopSpliceA
        Br.BotSpliceA = My.Settings.BotSpliceA
        For i = 4 To 11
            Br.LdTop(i) = LdSplice(i, 0)
            Br.SpliceTop(i) = LdSplice(i, 1)
            Br.LdBottom(i) = LdSplice(i, 2)
            Br.SpliceBottom(i) = LdSplice(i, 3)
        Next

        Br.DE_HL93 = Br_40.DE_HL93
        Br.DE_rFactor = Br_40.DE_rFactor
        Br.DE_SV = Br_40.DE_SV
        Br.DE_ISLine = Br_40.DE_ISLine
        Br.DE_ESLine = Br_40.DE_ESLine
        Br.DE_ESDeadLine = Br_40.DE_ESDeadLine
        Br.DE_NoESVehicle = Br_40.DE_NoESVehicle
        Br.DE_Fatigue = Br_40.DE_Fatigue
        Br.LR_HL93 = Br_40.LR_HL93
        Br.LR_rFactor = Br_40.LR_rFactor
        Br.LR_SV = Br_40.LR_SV
        Br.LR_ISLine = Br_40.LR_ISLine
        Br.LR_ESLine = Br_40.LR_ESLine
        Br.LR_ESDeadLine = Br_40.LR_ESDeadLine
        Br.LR_NoESVehicle = Br_40.LR_NoESVehicle
        Br.LR_Fatigue = Br_40.LR_Fatigue
        Br.LR_FWS = Br_40.LR_FWS
        Br.LR_PhiCPhis = Br_40.LR_PhiCPhis

        ' Single span: bottom groups at index 1, top groups at index 2, then return, as in the 3.0
        ' path.
        If Br.nspans = 1 Then
            Dim i = 1
            Br.ISBBcut(i) = Convert_40_Reinforcing(Br_40.ISBBcut(i))
            Br.ISBBMain(i) = Convert_40_Reinforcing(Br_40.ISBBMain(i))
            Br.ISBBspliceL1(i) = Convert_40_Reinforcing(Br_40.ISBBspliceL1(i))
            Br.ISBBspliceL2(i) = Convert_40_Reinforcing(Br_40.ISBBspliceL2(i))
            Br.ISBBspliceR1(i) = Convert_40_Reinforcing(Br_40.ISBBspliceR1(i))
            Br.ISBBspliceR2(i) = Convert_40_Reinforcing(Br_40.ISBBspliceR2(i))
            Br.ESBBcut(i) = Convert_40_Reinforcing(Br_40.ESBBcut(i))
            Br.ESBBMain(i) = Convert_40_Reinforcing(Br_40.ESBBMain(i))
            Br.ESBBspliceL1(i) = Convert_40_Reinforcing(Br_40.ESBBspliceL1(i))
            Br.ESBBspliceL2(i) = Convert_40_Reinforcing(Br_40.ESBBspliceL2(i))
            Br.ESBBspliceR1(i) = Convert_40_Reinforcing(Br_40.ESBBspliceR1(i))
            Br.ESBBspliceR2(i) = Convert_40_Reinforcing(Br_40.ESBBspliceR2(i))

            i = 2
            Br.ISTBcut(i) = Convert_40_Reinforcing(Br_40.ISTBcut(i))
            Br.ISTBMain(i) = Convert_40_Reinforcing(Br_40.ISTBMain(i))
            Br.ISTBspliceL1(i) = Convert_40_Reinforcing(Br_40.ISTBspliceL1(i))
            Br.ISTBspliceL2(i) = Convert_40_Reinforcing(Br_40.ISTBspliceL2(i))
            Br.ISTBspliceR1(i) = Convert_40_Reinforcing(Br_40.ISTBspliceR1(i))
            Br.ISTBspliceR2(i) = Convert_40_Reinforcing(Br_40.ISTBspliceR2(i))
            Br.ESTBcut(i) = Convert_40_Reinforcing(Br_40.ESTBcut(i))
            Br.ESTBMain(i) = Convert_40_Reinforcing(Br_40.ESTBMain(i))
            Br.ESTBspliceL1(i) = Convert_40_Reinforcing(Br_40.ESTBspliceL1(i))
            Br.ESTBspliceL2(i) = Convert_40_Reinforcing(Br_40.ESTBspliceL2(i))
            Br.ESTBspliceR1(i) = Convert_40_Reinforcing(Br_40.ESTBspliceR1(i))
            Br.ESTBspliceR2(i) = Convert_40_Reinforcing(Br_40.ESTBspliceR2(i))
            Exit Sub
        Else
            For i = 1 To Br.nspans
                Br.ISTBcut(i) = Convert_40_Reinforcing(Br_40.ISTBcut(i))
                Br.ISTBMain(i) = Convert_40_Reinforcing(Br_40.ISTBMain(i))
                Br.ISTBspliceL1(i) = Convert_40_Reinforcing(Br_40.ISTBspliceL1(i))
                Br.ISTBspliceL2(i) = Convert_40_Reinforcing(Br_40.ISTBspliceL2(i))
                Br.ISTBspliceR1(i) = Convert_40_Reinforcing(Br_40.ISTBspliceR1(i))
                Br.ISTBspliceR2(i) = Convert_40_Reinforcing(Br_40.ISTBspliceR2(i))
                Br.ISBBcut(i) = Convert_40_Reinforcing(Br_40.ISBBcut(i))
                Br.ISBBMain(i) = Convert_40_Reinforcing(Br_40.ISBBMain(i))
                Br.ISBBspliceL1(i) = Convert_40_Reinforcing(Br_40.ISBBspliceL1(i))
                Br.ISBBspliceL2(i) = Convert_40_Reinforcing(Br_40.ISBBspliceL2(i))
                Br.ISBBspliceR1(i) = Convert_40_Reinforcing(Br_40.ISBBspliceR1(i))
                Br.ISBBspliceR2(i) = Convert_40_Reinforcing(Br_40.ISBBspliceR2(i))
                Br.ESTBcut(i) = Convert_40_Reinforcing(Br_40.ESTBcut(i))
                Br.ESTBMain(i) = Convert_40_Reinforcing(Br_40.ESTBMain(i))
                Br.ESTBspliceL1(i) = Convert_40_Reinforcing(Br_40.ESTBspliceL1(i))
                Br.ESTBspliceL2(i) = Convert_40_Reinforcing(Br_40.ESTBspliceL2(i))
                Br.ESTBspliceR1(i) = Convert_40_Reinforcing(Br_40.ESTBspliceR1(i))
                Br.ESTBspliceR2(i) = Convert_40_Reinforcing(Br_40.ESTBspliceR2(i))
                Br.ESBBcut(i) = Convert_40_Reinforcing(Br_40.ESBBcut(i))
                Br.ESBBMain(i) = Convert_40_Reinforcing(Br_40.ESBBMain(i))
                Br.ESBBspliceL1(i) = Convert_40_Reinforcing(Br_40.ESBBspliceL1(i))
                Br.ESBBspliceL2(i) = Convert_40_Reinforcing(Br_40.ESBBspliceL2(i))
                Br.ESBBspliceR1(i) = Convert_40_Reinforcing(Br_40.ESBBspliceR1(i))
                Br.ESBBspliceR2(i) = Convert_40_Reinforcing(Br_40.ESBBspliceR2(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the current reinforcing layout by assigning to the function name, which VB returns at
    ''' End Function. Only the twelve fields listed are carried over from the 3.0 layout.
    ''' </summary>
    Public Function Convert_30_Reinforcing(ByVal Reinf_30 As V_Slab_30_Data.Reinforcing) As V_Slab_5_Data.Reinforcing_5
        Convert_30_Reinforcing.AtX1 = Reinf_30.AtX1
        Convert_30_Reinforcing.AtX2 = Reinf_30.AtX2
        Convert_30_Reinforcing.AtY = Reinf_30.AtY
        Convert_30_Reinforcing.Bar = Reinf_30.Bar
        Convert_30_Reinforcing.ext1 = Reinf_30.ext1
        Convert_30_Reinforcing.ext2 = Reinf_30.ext2
        Convert_30_Reinforcing.L = Reinf_30.L
        Convert_30_Reinforcing.Ld = Reinf_30.Ld
        Convert_30_Reinforcing.Reff = Reinf_30.Reff
        Convert_30_Reinforcing.X1 = Reinf_30.X1
        Convert_30_Reinforcing.X2 = Reinf_30.X2
        Convert_30_Reinforcing.Splice = Reinf_30.Splice
    End Function

    ''' <summary>
    ''' Same twelve-field copy, from the 4.0 reinforcing layout.
    ''' </summary>
    Public Function Convert_40_Reinforcing(ByVal Reinf_40 As V_Slab_40_Data.Reinforcing_40) As V_Slab_5_Data.Reinforcing_5
        Convert_40_Reinforcing.AtX1 = Reinf_40.AtX1
        Convert_40_Reinforcing.AtX2 = Reinf_40.AtX2
        Convert_40_Reinforcing.AtY = Reinf_40.AtY
        Convert_40_Reinforcing.Bar = Reinf_40.Bar
        Convert_40_Reinforcing.ext1 = Reinf_40.ext1
        Convert_40_Reinforcing.ext2 = Reinf_40.ext2
        Convert_40_Reinforcing.L = Reinf_40.L
        Convert_40_Reinforcing.Ld = Reinf_40.Ld
        Convert_40_Reinforcing.Reff = Reinf_40.Reff
        Convert_40_Reinforcing.X1 = Reinf_40.X1
        Convert_40_Reinforcing.X2 = Reinf_40.X2
        Convert_40_Reinforcing.Splice = Reinf_40.Splice
    End Function

    ''' <summary>
    ''' Return codes: 1 loaded, 2 no file name, 3 cancelled, 4 header mismatch, 5 unsupported
    ''' version, and 0 for any other dialog result or any exception while opening or reading.
    ''' </summary>
    Public Function OpenVSlab() As Integer
        Dim ofd As New OpenFileDialog
        Dim r As DialogResult
        Dim header As String
        Dim VerHi As Integer, VerLow As Integer, i As Integer
        Dim Br5 As New V_Slab_Data
        Dim Br30 As New V_Slab_30_Data
        Dim Br40 As New V_Slab_40_Data
        Dim BrV5 As New V_Slab_5_Data
        ' Vehicles and supports are read into these buffers from index 1 and copied to SV and
        ' Support only after the whole stream is read. A read that throws leaves SV and Support
        ' unchanged, though Br has already been replaced by then.
        Dim SVConvert(0 To 21) As SpecialVehicle
        Dim SupportsConvert(0 To 11) As CapData
        ' Declared outside the Try so that Finally can close it whatever path leaves the block.
        Dim fs As System.IO.FileStream = Nothing

        Try
            ofd.RestoreDirectory = True
            ofd.DefaultExt = "*.Vsb"
            ofd.Filter = "V Slab - Vsb Files|*.Vsb"
            If My.Settings.SavePath <> "" Then ofd.InitialDirectory = My.Settings.SavePath

            r = ofd.ShowDialog

            ' And evaluates both sides, so the file name is checked even when the dialog was not
            ' confirmed.
            If r = Windows.Forms.DialogResult.OK And ofd.FileName.Length > 0 Then
                fs = New System.IO.FileStream(ofd.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                ' The binder is set before the first Deserialize, so every object read below,
                ' header characters included, goes through ProjectFileBinder.BindToType.
                Dim bf As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter() With {.Binder = New ProjectFileBinder}

                header = ""
                ' The header is stored as six separately serialized characters, and each one is
                ' converted with CChar before it is joined. A mismatch returns 4 before any
                ' project state is touched.
                For i = 0 To 5
                    header = header & CChar(bf.Deserialize(fs))
                Next
                If header <> "V_Slab" Then Return 4       'Not a V Slab File

                ' Only the exact pairs 2.0, 3.0, 4.0 and 5.0 are accepted. A file marked 4.1, for
                ' example, falls to the Else and returns 5.
                VerHi = bf.Deserialize(fs)
                VerLow = bf.Deserialize(fs)
                ' Convert_20_Data is called with the 2.0 record in the same way the 3.0 and 4.0
                ' branches call their converters.
                If VerHi = 2 And VerLow = 0 Then
                    Br5 = bf.Deserialize(fs)
                    Convert_20_Data(Br5)
                    ' Br.SVnum has just been set by the conversion, and it gives how many vehicle
                    ' records follow the bridge record in the stream.
                    If Br.SVnum <> 0 Then
                        For i = 1 To Br.SVnum
                            SVConvert(i) = bf.Deserialize(fs)
                            ' 2.0 vehicles have their strength remapped: 1 becomes 0, and every
                            ' other value becomes 8.
                            If SVConvert(i).strength = 1 Then
                                SVConvert(i).strength = 0
                            Else
                                SVConvert(i).strength = 8
                            End If
                        Next
                    End If
                    MessageBox.Show("Converting Version 2.0 to Version " & CurrentVersion & vbCrLf & "Save with new File Name to keep Old Version", "V Slab Conversion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf VerHi = 3 And VerLow = 0 Then
                    Br30 = bf.Deserialize(fs)
                    Convert_30_Data(Br30)
                    If Br.SVnum <> 0 Then
                        For i = 1 To Br.SVnum
                            SVConvert(i) = bf.Deserialize(fs)
                        Next
                    End If
                    MessageBox.Show("Converting Version 3.0 to Version " & CurrentVersion & vbCrLf & "Save with new File Name to keep Old Version", "V Slab Conversion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf VerHi = 4 And VerLow = 0 Then
                    Br40 = bf.Deserialize(fs)
                    Convert_40_Data(Br40)
                    If Br.SVnum <> 0 Then
                        For i = 1 To Br.SVnum
                            SVConvert(i) = bf.Deserialize(fs)
                        Next
                    End If
                    MessageBox.Show("Converting Version 4.0 to Version " & CurrentVersion & vbCrLf & "Save with new File Name to keep Old Version", "V Slab Conversion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf VerHi = 5 And VerLow = 0 Then
                    ' The 5.0 record deserializes straight into Br, with no conversion and no
                    ' message.
                    Br = bf.Deserialize(fs)
                    If Br.SVnum <> 0 Then
                        For i = 1 To Br.SVnum
                            SVConvert(i) = bf.Deserialize(fs)
                        Next
                    End If
                Else
                    Return 5
                End If

                ' The support count comes from the nspans just loaded. These records follow the
                ' vehicle records, so the order of the reads must match the order in which they
                ' were written.
                For i = 1 To Br.nspans + 1
                    SupportsConvert(i) = bf.Deserialize(fs)
                Next

                ' The stream is closed here and fs is cleared, so the Finally block does not close
                ' it a second time.
                fs.Close()
                fs = Nothing
                bf = Nothing

                ' Buffers are copied into the shared arrays only now, after every record has been
                ' read.
                If Br.SVnum <> 0 Then
                    For i = 1 To Br.SVnum
                        SV(i) = SVConvert(i)
                    Next
                End If

                For i = 1 To Br.nspans + 1
                    Support(i) = SupportsConvert(i)
                Next

                ' The folder is remembered for the next dialog's InitialDirectory, and only the
                ' file name is kept in SaveFile.
                My.Settings.SavePath = System.IO.Path.GetDirectoryName(ofd.FileName)
                SaveFile = System.IO.Path.GetFileName(ofd.FileName)
            Else
                ' Reached when the dialog was not confirmed, or was confirmed with no file name.
                If r = Windows.Forms.DialogResult.Cancel Then
                    Return 3
                ElseIf ofd.FileName.Length = 0 Then
                    Return 2
                Else
                    Return 0
                End If
            End If
        Catch ex As Exception
            ' Any exception from the dialog, the stream, a cast or the binder ends here with 0.
            ' Finally still runs after this Return.
            Return 0
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

        ' Only the successful load path reaches this point.
        Return 1

    End Function

    ''' <summary>
    ''' Reads the stored default development and splice table (the format DVDevelopment writes:
    ''' bar sizes 4 to 11, each with Top Ld, Top Splice, Bottom Ld and Bottom Splice, every value
    ''' followed by Chr(1)) into LdSplice.
    ''' </summary>
    Public Sub ReadLdSpliceTable()
        ' Cells are separated by Chr(1). A stored table with fewer cells than expected leaves the
        ' rest to the length check below.
        Dim cells() As String = Split(My.Settings.LdSpliceTable, Chr(1))
        For i = 4 To 11
            For j = 1 To 4
                ' Cell position for bar size i and column j. For example, bar 5, column 2 (top
                ' splice) gives (5 - 4) * 4 + 2 - 1 = 5.
                Dim k As Integer = (i - 4) * 4 + j - 1
                ' Missing cells give 0. Val reads the leading number of a cell and gives 0 when
                ' the cell has none.
                If k < cells.Length Then LdSplice(i, j - 1) = Val(cells(k)) Else LdSplice(i, j - 1) = 0
            Next
        Next
    End Sub

    ''' <summary>
    ''' The project takes the stored default development and splice table.
    ''' </summary>
    Public Sub DefaultLdSpliceTable()
        ' Refills LdSplice from the settings, then copies it into Br with the same column order
        ' the conversions use.
        ReadLdSpliceTable()
        For i = 4 To 11
            Br.LdTop(i) = LdSplice(i, 0)
            Br.SpliceTop(i) = LdSplice(i, 1)
            Br.LdBottom(i) = LdSplice(i, 2)
            Br.SpliceBottom(i) = LdSplice(i, 3)
        Next
    End Sub

    ''' <summary>
    ''' A new project from the stored default values: every field a DV form edits takes its
    ''' setting, the supports take DVSubstr's, and there are no special vehicles.
    ''' </summary>
    Public Sub NewVSlab()
        ' A new record, so every field not assigned below starts at its default value.
        Br = New V_Slab_5_Data
        Br.job = ""
        Br.nspans = 1
        Br.curspan = 1
        Br.curhaunch = 2
        Br.slabtype = 1
        Br.SVnum = 0
        Br.IsFirstPass = True
        Br.ISTSpa = 6
        Br.ISBspa = 6
        Br.ESTSpa = 6
        Br.ESBspa = 6

        ' Geometry, lane count, skew, cover and exposure come from the stored defaults. NL is
        ' converted with CSng to match Br's field.
        Br.Bwidth = My.Settings.Bwidth
        Br.Rwidth = My.Settings.Rwidth
        Br.NL = CSng(My.Settings.NL)
        Br.skew = My.Settings.Skew
        Br.ucc = My.Settings.ucc
        Br.lcc = My.Settings.lcc
        Br.twd = My.Settings.twd
        Br.TExposureFactor = My.Settings.TExposureFactor
        Br.BExposureFactor = My.Settings.BExposureFactor

        Br.Fy = My.Settings.Fy
        Br.EpoxyTop = My.Settings.TopEpoxy
        Br.EpoxyBottom = My.Settings.BottomEpoxy
        Br.Cuwt = My.Settings.ConcUnitWt
        Br.Fc = My.Settings.Fc
        Br.EDO = My.Settings.Edo
        Br.Eds = My.Settings.Eds
        Br.ELO = My.Settings.Elo
        Br.Els = My.Settings.Els

        Br.UserDevelopment = My.Settings.UserDevelopment
        Br.LdBarEnd = My.Settings.LdBarEnd
        Br.TopSpliceA = My.Settings.TopSpliceA
        Br.BotSpliceA = My.Settings.BotSpliceA
        ' Rereads the stored table, so the new project also leaves LdSplice matching the settings.
        DefaultLdSpliceTable()

        Br.rail = My.Settings.Rail
        Br.RailBar = My.Settings.RailBar
        Br.fws = My.Settings.fws
        Br.ISLineLoad = My.Settings.ISLine
        Br.ISLF = My.Settings.ISLF
        Br.ISFullLoad = My.Settings.ISFull
        Br.ISUseCalcW = My.Settings.UseCalcIS
        Br.ISUserWidth = My.Settings.UserISW
        Br.ESLineLoad = My.Settings.ESLine
        Br.ESLF = My.Settings.ESLF
        Br.ESFullLoad = My.Settings.ESFull
        Br.ESUseCalcW = My.Settings.UseCalcES
        Br.ESUserWidth = My.Settings.UserESW
        Br.ESDL = My.Settings.ESDead

        ' Called after the load and sidelap fields are set.
        DefaultLoadApplication()

        ' Every support a project can have (nspans up to 9) starts from DVSubstr's values, and its
        ' shear width and depth are the flexure ones, as the Substructure Design page first shows.
        For i = 1 To 10
            ' Each support is replaced with a new CapData, so nothing from the previous project
            ' carries over. PileSpaFt is not set here and starts at its default, which GetPileSpa
            ' replaces with 5 ft when it is not positive.
            Support(i) = New CapData
            Support(i).IsCap = My.Settings.IsCapType
            Support(i).UseDynamic = My.Settings.UsePileDynamic
            Support(i).Bpos = My.Settings.TopWidth
            Support(i).Bneg = My.Settings.BottomWidth
            Support(i).Tcentroid = My.Settings.TopCentroid
            Support(i).Bcentroid = My.Settings.BotCentroid
            Support(i).CapDrop = My.Settings.CapDrop
            Support(i).PavementDL = My.Settings.PavementDL
            Support(i).MinOH = My.Settings.MinOH
            Support(i).UseFb = True : Support(i).UseFd = True
        Next
        ' A new project has no file name until it is saved.
        SaveFile = ""
    End Sub

    ''' <summary>
    ''' Lets a project file name only this program's own types and the primitive values, strings
    ''' and arrays of them that SaveVSlab writes: any other type stops the read before it is made.
    ''' </summary>
    Public Class ProjectFileBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Called by the formatter for every type named in the stream, before any object of that
        ''' type is created.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            ' Parsing the full assembly display name keeps only the simple name, so version and
            ' key parts play no part in the match.
            Dim name As String = New System.Reflection.AssemblyName(assemblyName).Name
            Dim own As Boolean = name = GetType(ProjectFileBinder).Assembly.GetName().Name
            ' Types from any other assembly are never looked up, and t stays Nothing. Type.GetType
            ' also yields Nothing for a name it cannot resolve.
            Dim t As Type = If(own OrElse name = "mscorlib", Type.GetType(typeName & ", " & assemblyName), Nothing)
            Dim e As Type = t
            ' Array types are unwrapped down to their element type, jagged ones included, so
            ' Single()() is judged as Single.
            Do While e IsNot Nothing AndAlso e.IsArray
                e = e.GetElementType()
            Loop
            ' mscorlib types other than primitives and String, such as generic collections, are
            ' rejected. The exception stops Deserialize, and OpenVSlab's Catch turns it into a
            ' return value of 0.
            If e Is Nothing OrElse Not (own OrElse e.IsPrimitive OrElse e Is GetType(String)) Then
                Throw New System.Runtime.Serialization.SerializationException(typeName & " is not part of a project file")
            End If
            Return t
        End Function
    End Class

End Module

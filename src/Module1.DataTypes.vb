Imports System.Math
Imports System.Type
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.DocumentObjectModel.Styles
Imports MigraDoc.Rendering
Imports PdfiumViewer

Partial Module Module1
#Region "Structures"
    ''' <summary>
    ''' Marked Serializable, so field names and types are part of the serialized form. Renaming,
    ''' retyping or removing a field changes what is written and what can be read back.
    ''' </summary>
    <Serializable> Public Structure CapData
        Dim IsCap As Boolean
        Dim IsDesigned As Boolean
        Dim UseFb As Boolean
        Dim UseFd As Boolean
        Dim UseDynamic As Boolean
        Dim PileSpaFt As Integer
        Dim PileSpaIn As Integer
        Dim nSpa As Integer
        Dim Bpos As Single
        Dim Bneg As Single
        Dim Bv As Single
        Dim dpos As Single
        Dim dneg As Single
        Dim dv As Single
        Dim MinOH As Single
        Dim Overhang As Single
        Dim ExtPile As Single
        Dim IntPile As Single
        Dim Uplift As Single
        Dim Tcentroid As Single
        Dim Bcentroid As Single
        Dim CapDrop As Single
        Dim PavementDL As Single
        Dim Aspos As Single
        Dim Asneg As Single
        Dim Muneg As Single
        Dim Mupos As Single
        Dim Ascant As Single
        Dim Mucant As Single
        Dim AsnMcr As Single
        Dim AspMcr As Single
        Dim Vu As Single
        Dim Vucant As Single
        Dim Av As Single
        Dim Avcant As Single
        Dim Avmin As Single
    End Structure

    ''' <summary>
    ''' Fields declared with Dim in a Structure are Public. Unlike CapData, this and the structures
    ''' below are not marked Serializable.
    ''' </summary>
    Public Structure SectionCheckPoint
        Dim AtX As Single
        Dim X As Single
        Dim Ms As Single
        Dim Sprov As Single
        Dim Smax As Single
        Dim AsP As Single
        Dim AsR As Single
    End Structure

    Public Structure design_summary
        Dim asn As Single
        Dim asp As Single
        Dim dpos As Single
        Dim dneg As Single
        Dim aspcase As Integer
        Dim asncase As Integer
        Dim aspcontrolled As Integer
        Dim asncontrolled As Integer
    End Structure

    Public Structure MomentCalc
        Dim PhiMn As Single
        Dim Phi As Single
    End Structure

    Public Structure design_load_summary
        Dim Mupos As Single
        Dim Muneg As Single
        Dim Mfpos As Single
        Dim Mfneg As Single
        Dim Mspos As Single
        Dim Msneg As Single

        Dim Vumax As Single
        Dim Vumin As Single
    End Structure

    Public Structure RatingCheckPoint
        Dim X As Single
        Dim Mn As Single
        Dim Md As Single
        Dim Ml As Single
        Dim Mspl As Single
        Dim AsEff As Single
        Dim Phi As Single
        Dim Mfpos As Single
        Dim Mfneg As Single
        Dim Fsmin As Single
        Dim Fsmax As Single
        Dim RF As Single
    End Structure

    Public Structure rating_load_summary
        Dim Mnpos As Single
        Dim Mdpos As Single
        Dim MLpos As Single
        Dim Mnneg As Single
        Dim Mdneg As Single
        Dim MLneg As Single
        Dim Mfpos As Single
        Dim Mfneg As Single
        Dim MSplPos As Single
        Dim MSplNeg As Single
    End Structure

    Public Structure RatingCalc
        Dim Ast As Single
        Dim Barmax As Single
    End Structure

    Public Structure SteelCalc
        Dim AsCalc As Single
        Dim Control As Integer
    End Structure

    Public Structure FatigueCalc
        Dim fsmax As Single
        Dim fsmin As Single
    End Structure

    Public Structure Load_Summary
        Dim vlpos As Single
        Dim vrpos As Single
        Dim dflpos As Single
        Dim mpos As Single

        Dim mfull As Single
        Dim vfull As Single
        Dim dfull As Single

        Dim vlneg As Single
        Dim vrneg As Single
        Dim dflneg As Single
        Dim mneg As Single

        Dim vmax As Single
        Dim vmin As Single
    End Structure

    Public Structure Influence
        Dim vl As Single
        Dim vr As Single
        Dim dfl As Single
        Dim m As Single
    End Structure

    Public Structure Influence_dist
        Dim v As Single
        Dim d As Single
        Dim m As Single
    End Structure

    Public Structure FEF
        Dim v1 As Single
        Dim m1 As Single
        Dim v2 As Single
        Dim m2 As Single
    End Structure

    Public Structure PointSingle
        Dim X As Single
        Dim Y As Single
    End Structure

    Public Structure member_data
        Dim ni As Integer
        Dim nj As Integer
        Dim type As Integer
        Dim support As Integer
        Dim x1 As Single
        Dim l As Single
        Dim h1 As Single
        Dim h2 As Single
    End Structure

    Public Structure segment_data
        Dim x As Single
        Dim h As Single
        Dim IBB As Integer
        Dim ITB As Integer
        Dim EBB As Integer
        Dim ETB As Integer
    End Structure

    Public Structure wheelat
        Dim btwn As Single
        Dim onbridge As Integer
        Dim span As Integer
        Dim tenth As Integer
    End Structure

    Public Structure BridgeLines
        Dim X1 As Single
        Dim Y1 As Single
        Dim X2 As Single
        Dim Y2 As Single
    End Structure

    ''' <summary>
    ''' SpecialVehicle is a Class, so instances are passed by reference. Each new instance gets its
    ''' own pwhl and wdist arrays of 14 entries, indices 0 to 13, and any index above 13 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    <Serializable> Public Class SpecialVehicle
        Public desc As String
        Public nwhls As Integer
        Public strength As Integer
        Public Lane As Boolean
        Public pwhl(13) As Single
        Public wdist(13) As Single
    End Class

    ''' <summary>
    ''' version 30 is a dataset consisting of variables on the design and load rating data
    ''' </summary>
    Partial Public Class V_Slab_30_Data
        ''' <summary>
        ''' This is a separate type from Reinforcing_40 and Reinforcing_5 despite having identical
        ''' fields.
        ''' </summary>
        <Serializable> Public Structure Reinforcing 'variables idenifying the reinforcing 
            Dim Bar As Integer
            Dim Reff As Integer
            Dim X1 As Single
            Dim X2 As Single
            Dim L As Single
            Dim Splice As Single
            Dim Ld As Single
            Dim ext1 As Single
            Dim ext2 As Single
            Dim AtX1 As Single
            Dim AtX2 As Single
            Dim AtY As Single
        End Structure

#Region "Design Envelope"

        ''' <summary>
        ''' save the current design envelope values
        ''' </summary>
        Public Sub SaveDesignEnvelope()
            ' Every value is read from the global Br, not from this object's own DE_ fields, so
            ' what gets saved is whatever Br holds at the time of the call.
            My.Settings.DE_HL93 = Br.DE_HL93
            ' DE_rFactor is an Integer but is saved as a Boolean. 0 saves False and any other
            ' value, such as 2 or -1, saves True, so the number itself is not kept.
            My.Settings.Use_rfactor = Br.DE_rFactor <> 0
            My.Settings.DE_SV = Br.DE_SV
            My.Settings.DE_ISLine = Br.DE_ISLine
            My.Settings.DE_ESLine = Br.DE_ESLine
            My.Settings.DE_ESDeadLine = Br.DE_ESDeadLine
            My.Settings.DE_NoESVehicle = Br.DE_NoESVehicle
            My.Settings.DE_Fatigue = Br.DE_Fatigue
        End Sub
#End Region

#Region "Load Rating Envelope"

        Public Sub SaveLoadRating()
            ' As in SaveDesignEnvelope, each value comes from Br rather than from this object's
            ' LR_ fields.
            My.Settings.LR_HL93 = Br.LR_HL93
            ' Only zero versus nonzero survives here. An LR_rFactor of 1 and one of 3 both save
            ' True.
            My.Settings.LR_rFactor = Br.LR_rFactor <> 0
            My.Settings.LR_SV = Br.LR_SV
            My.Settings.LR_ISLine = Br.LR_ISLine
            My.Settings.LR_ESLine = Br.LR_ESLine
            My.Settings.LR_ESDeadLine = Br.LR_ESDeadLine
            My.Settings.LR_NoESVehicle = Br.LR_NoESVehicle
            My.Settings.LR_Fatigue = Br.LR_Fatigue
            My.Settings.LR_FWS = Br.LR_FWS
            My.Settings.LR_PhicPhis = Br.LR_PhiCPhis
        End Sub


#End Region

    End Class
    ''' <summary>
    ''' contains analysis and design data for version 40 of this program
    ''' </summary>
    <Serializable> Public Class V_Slab_40_Data
        ''' <summary>
        ''' This has the same fields as Reinforcing and Reinforcing_5 but is a separate type. A
        ''' value of one cannot be assigned to another, so moving bar data between these classes
        ''' means copying field by field.
        ''' </summary>
        <Serializable> Public Structure Reinforcing_40 'variables idenifying the reinforcing 
            Dim Bar As Integer
            Dim Reff As Integer
            Dim X1 As Single
            Dim X2 As Single
            Dim L As Single
            Dim Splice As Single
            Dim Ld As Single
            Dim ext1 As Single
            Dim ext2 As Single
            Dim AtX1 As Single
            Dim AtX2 As Single
            Dim AtY As Single
        End Structure

        ''' <summary>
        ''' Each array declared with (10) holds 11 entries, indices 0 to 10. The elements are
        ''' Structures, so copying ISTBcut(i) into a local gives an independent copy, and changes
        ''' must be written back to the array element.
        ''' </summary>
        Public ISTBcut(10) As Reinforcing_40 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBMain(10) As Reinforcing_40 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBspliceL1(10) As Reinforcing_40 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBspliceL2(10) As Reinforcing_40 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBspliceR1(10) As Reinforcing_40 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBspliceR2(10) As Reinforcing_40 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISBBcut(10) As Reinforcing_40       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBMain(10) As Reinforcing_40       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBspliceL1(10) As Reinforcing_40       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBspliceL2(10) As Reinforcing_40       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBspliceR1(10) As Reinforcing_40       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBspliceR2(10) As Reinforcing_40       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ESTBcut(10) As Reinforcing_40 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBMain(10) As Reinforcing_40 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBspliceL1(10) As Reinforcing_40 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBspliceL2(10) As Reinforcing_40 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBspliceR1(10) As Reinforcing_40 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBspliceR2(10) As Reinforcing_40 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESBBcut(10) As Reinforcing_40 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBMain(10) As Reinforcing_40 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBspliceL1(10) As Reinforcing_40 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBspliceL2(10) As Reinforcing_40 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBspliceR1(10) As Reinforcing_40 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBspliceR2(10) As Reinforcing_40 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)

        Public job As String 'Name as String
        Public nspans As Integer 'Number of spans for structure
        Public curspan As Integer 'current span being analyzed
        Public curhaunch As Integer 'current haunch being analyzed
        ''' <summary>
        ''' l holds 11 Doubles while most geometry here is Single. Storing a result computed from l
        ''' into a Single field narrows it.
        ''' </summary>
        Public l(10) As Double 'length of a span
        Public slabtype As Integer 'type series for the slab
        Public tslab(10) As Single 'Thickness of the slab at "Haunch"
        ''' <summary>
        ''' sslab has 12 entries (0 to 11), one more than tslab, while transL, transR, offsetL and
        ''' offsetR have 10 (0 to 9). An index that is valid for sslab can be out of range for the
        ''' others.
        ''' </summary>
        Public sslab(11) As Single 'Thickness of the slab at "Support"
        Public transL(9) As Single 'hauch depth at the left support line
        Public transR(9) As Single 'hauch depth at the right support line
        Public offsetL(9) As Single 'bottom offset 
        Public offsetR(9) As Single 'bottom offset
        Public Rwidth As Single 'Real width of the slab
        Public Bwidth As Single 'Base width for the slab (15-8-4 foot)
        Public NL As Single 'number of lanes
        Public skew As Single 'Skew angle for the slab
        Public ucc As Single 'curb dimension in feet
        Public lcc As Single 'left curb width(no longer used in 3.0)
        Public twd As Single 'total dimension used for overhangs in feet
        Public TExposureFactor As Single 'exposure factor for crack control at the top face
        Public BExposureFactor As Single 'exposure factor for crack control at the bottom face
        Public Fy As Single 'rebar yield stress
        Public EpoxyTop As Boolean 'whether the top reinforcing is epoxy coated or not
        Public EpoxyBottom As Boolean 'whether the bottom reinforcing is epoxy coated or not
        Public Cuwt As Single 'density of concrete typically 150 pcf normal (140 to 155 pcf)
        Public Fc As Single 'compressive strength of the concrete in KSI

        ''' <summary>
        ''' EDO and ELO choose between the user moduli Eds and Els and the computed Ec in the Ed and
        ''' El properties below.
        ''' </summary>
        Public EDO As Boolean 'part of Legal Design Loading; Edeck slab modulus of elasticity
        Public ELO As Boolean 'part of legal design loading; Eload modulus of elasticity
        Public Eds As Single 'elasticity of the deck slab
        Public Els As Single 'elasticity of the live load
        Public rail As Single 'width of the railing for center analysis
        Public RailBar As Integer 'equivalent railing bar for analysis
        Public fws As Single 'future wearing surface in pounds per square foot psf
        Public SVnum As Single


        Public IsFirstPass As Boolean 'determines whether this is the first time in the design method for counters
        Public ISLineLoad As Single 'Two-axle individual truck loading on the Structure following AASHTO requirements
        Public ISLF As Integer 'Line Load Distribution Factor
        Public ISFullLoad As Boolean 'should we consider impact for the ISline
        Public ISUseCalcW As Boolean 'Interior Span Use Calculated Width
        Public ISUserWidth As Single 'Interior Span User Width (bridge width)
        Public ISTSpa As Single 'Interior Span, Transverse Rebar Top Spacing
        Public ISBspa As Single 'Interior Span, Transverse Rebar Bottom Spacing
        Public ESLineLoad As Single 'line loading for one tandem for the exterior span
        Public ESLF As Integer 'exterior span line load distribution factor
        Public ESFullLoad As Boolean 'full impact values that can be reversed based on the settings
        Public ESUseCalcW As Boolean 'Exterior Span Use Calculated Width
        Public ESUserWidth As Single 'Exterior Span User Width
        Public ESDL As Single 'Exterior Span Distribution Length (a value)
        Public ESTSpa As Single 'Exterior Span, Transverse Rebar Top Spacing
        Public ESBspa As Single 'Exterior Span, Transverse Rebar Bottom Spacing


        ''' <summary>
        ''' These flags carry the same names as the DE_ and LR_ fields of V_Slab_30_Data, but
        ''' SaveDesignEnvelope and SaveLoadRating never read them, because they read Br.
        ''' </summary>
        Public DE_HL93 As Boolean
        Public DE_SV As Boolean
        Public DE_ISLine As Boolean
        Public DE_ESLine As Boolean
        Public DE_NoESVehicle As Boolean
        Public DE_ESDeadLine As Boolean
        Public DE_Fatigue As Integer
        Public DE_rFactor As Integer

        Public LR_HL93 As Boolean
        Public LR_SV As Boolean
        Public LR_ISLine As Boolean
        Public LR_ESLine As Boolean
        Public LR_NoESVehicle As Boolean
        Public LR_ESDeadLine As Boolean
        Public LR_Fatigue As Integer
        Public LR_FWS As Boolean
        Public LR_rFactor As Integer
        Public LR_PhiCPhis As Single

        Public ReadOnly Property Ec() As Single
            Get
                ' Fc is read from this instance. For Fc = 4 this is 1820 × 2 = 3640.
                ' An Fc of 0 gives 0, and a negative Fc gives NaN from Sqrt.
                Return (1820 * Sqrt(Fc)) 'concrete modulus of elasticity
            End Get
        End Property
        Public ReadOnly Property Ed() As Single 'edeck modulus of elasticity
            Get
                Dim Edd As Single
                ' EDO and Eds are both read from this instance. When EDO is False the
                ' value falls back to Ec, so an unset Eds only matters when EDO is True.
                If EDO Then
                    Edd = Eds
                Else
                    Edd = Ec()
                End If
                Return Edd
            End Get
        End Property
        Public ReadOnly Property El() As Single 'eload modulus of elasticity
            Get
                Dim Ell As Single
                ' ELO and Els are both read from this instance, and Ec is
                ' used when ELO is False.
                If ELO Then
                    Ell = Els
                Else
                    Ell = Ec()
                End If
                Return Ell
            End Get
        End Property

    End Class
    ''' <summary>
    ''' contains analysis and design data for version 5 and prior of this program
    ''' </summary>
    <Serializable> Public Class V_Slab_5_Data
        ''' <summary>
        ''' This is a separate type from Reinforcing and Reinforcing_40, so values must be copied
        ''' field by field between them.
        ''' </summary>
        <Serializable> Public Structure Reinforcing_5 'variables idenifying the reinforcing 
            Dim Bar As Integer
            Dim Reff As Integer
            Dim X1 As Single
            Dim X2 As Single
            Dim L As Single
            Dim Splice As Single
            Dim Ld As Single
            Dim ext1 As Single
            Dim ext2 As Single
            Dim AtX1 As Single
            Dim AtX2 As Single
            Dim AtY As Single
        End Structure
        ''' <summary>
        ''' These arrays also hold 11 Structure entries each. Assigning a field through the array
        ''' element changes the stored value, but changing a local copy does not.
        ''' </summary>
        Public ISTBcut(10) As Reinforcing_5 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBMain(10) As Reinforcing_5 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBspliceL1(10) As Reinforcing_5 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBspliceL2(10) As Reinforcing_5 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBspliceR1(10) As Reinforcing_5 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISTBspliceR2(10) As Reinforcing_5 'top reinforcing (Inside Span, Transverse reinforcing, Top Bars)
        Public ISBBcut(10) As Reinforcing_5       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBMain(10) As Reinforcing_5       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBspliceL1(10) As Reinforcing_5       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBspliceL2(10) As Reinforcing_5       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBspliceR1(10) As Reinforcing_5       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ISBBspliceR2(10) As Reinforcing_5       'bottom reinforcing (Inside Span, Transverse reinforcing, Bottom Bars)
        Public ESTBcut(10) As Reinforcing_5 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBMain(10) As Reinforcing_5 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBspliceL1(10) As Reinforcing_5 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBspliceL2(10) As Reinforcing_5 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBspliceR1(10) As Reinforcing_5 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESTBspliceR2(10) As Reinforcing_5 'top reinforcing (Exterior Span, Transverse reinforcing, Top Bars)
        Public ESBBcut(10) As Reinforcing_5 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBMain(10) As Reinforcing_5 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBspliceL1(10) As Reinforcing_5 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBspliceL2(10) As Reinforcing_5 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBspliceR1(10) As Reinforcing_5 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)
        Public ESBBspliceR2(10) As Reinforcing_5 'Bottom reinforcing (Exterior Span, Transverse reinforcing, Bottom Bars)

        Public job As String 'Name as String
        Public nspans As Integer 'Number of spans for structure
        Public curspan As Integer 'current span being analyzed
        Public curhaunch As Integer 'current haunch being analyzed
        ''' <summary>
        ''' l is Double while the thicknesses below are Single. Storing a result computed from l
        ''' into one of them narrows the value.
        ''' </summary>
        Public l(10) As Double 'length of a span
        Public slabtype As Integer 'type series for the slab
        Public tslab(10) As Single 'Thickness of the slab at "Haunch"
        Public sslab(11) As Single 'Thickness of the slab at "Support"
        Public transL(9) As Single 'hauch depth at the left support line
        Public transR(9) As Single 'hauch depth at the right support line
        Public offsetL(9) As Single 'bottom offset 
        Public offsetR(9) As Single 'bottom offset
        Public Rwidth As Single 'Real width of the slab
        Public Bwidth As Single 'Base width for the slab (15-8-4 foot)
        Public NL As Single 'number of lanes
        Public skew As Single 'Skew angle for the slab
        Public ucc As Single 'curb dimension in feet
        Public lcc As Single 'left curb width(no longer used in 3.0)
        Public twd As Single 'total dimension used for overhangs in feet
        Public TExposureFactor As Single 'exposure factor for crack control at the top face
        Public BExposureFactor As Single 'exposure factor for crack control at the bottom face
        Public Fy As Single 'rebar yield stress
        Public EpoxyTop As Boolean 'whether the top reinforcing is epoxy coated or not
        Public EpoxyBottom As Boolean 'whether the bottom reinforcing is epoxy coated or not
        Public Cuwt As Single 'density of concrete typically 150 pcf normal (140 to 155 pcf)
        Public Fc As Single 'compressive strength of the concrete in KSI

        Public EDO As Boolean 'part of Legal Design Loading; Edeck slab modulus of elasticity
        Public ELO As Boolean 'part of legal design loading; Eload modulus of elasticity
        Public Eds As Single 'elasticity of the deck slab
        Public Els As Single 'elasticity of the live load
        Public rail As Single 'width of the railing for center analysis
        Public RailBar As Integer 'equivalent railing bar for analysis
        Public fws As Single 'future wearing surface in pounds per square foot psf
        Public SVnum As Single


        Public IsFirstPass As Boolean 'determines whether this is the first time in the design method for counters
        Public ISLineLoad As Single 'Two-axle individual truck loading on the Structure following AASHTO requirements
        Public ISLF As Integer 'Line Load Distribution Factor
        Public ISFullLoad As Boolean 'should we consider impact for the ISline
        Public ISUseCalcW As Boolean 'Interior Span Use Calculated Width
        Public ISUserWidth As Single 'Interior Span User Width (bridge width)
        Public ISTSpa As Single 'Interior Span, Transverse Rebar Top Spacing
        Public ISBspa As Single 'Interior Span, Transverse Rebar Bottom Spacing
        Public ESLineLoad As Single 'line loading for one tandem for the exterior span
        Public ESLF As Integer 'exterior span line load distribution factor
        Public ESFullLoad As Boolean 'full impact values that can be reversed based on the settings
        Public ESUseCalcW As Boolean 'Exterior Span Use Calculated Width
        Public ESUserWidth As Single 'Exterior Span User Width
        Public ESDL As Single 'Exterior Span Distribution Length (a value)
        Public ESTSpa As Single 'Exterior Span, Transverse Rebar Top Spacing
        Public ESBspa As Single 'Exterior Span, Transverse Rebar Bottom Spacing


        Public DE_HL93 As Boolean
        Public DE_SV As Boolean
        Public DE_ISLine As Boolean
        Public DE_ESLine As Boolean
        Public DE_NoESVehicle As Boolean
        Public DE_ESDeadLine As Boolean
        Public DE_Fatigue As Integer
        Public DE_rFactor As Integer

        Public LR_HL93 As Boolean
        Public LR_SV As Boolean
        Public LR_ISLine As Boolean
        Public LR_ESLine As Boolean
        Public LR_NoESVehicle As Boolean
        Public LR_ESDeadLine As Boolean
        Public LR_Fatigue As Integer
        Public LR_FWS As Boolean
        Public LR_rFactor As Integer
        Public LR_PhiCPhis As Single

        ''' <summary>
        ''' The fields from here down exist only in V_Slab_5_Data and have no counterpart in
        ''' V_Slab_40_Data.
        ''' </summary>
        Public UserDevelopment As Boolean
        Public LdBarEnd As Boolean 'should we disregard bar end checking
        Public TopSpliceA As Integer
        Public BotSpliceA As Integer
        ''' <summary>
        ''' LdTop, SpliceTop, LdBottom and SpliceBottom each hold 13 entries, indices 0 to 12.
        ''' </summary>
        Public LdTop(12) As Single 'development length (ft.) of a top bar of each size: the Ld GetTB_Ld gives the cut bars
        Public SpliceTop(12) As Single 'lap splice length (ft.) of a top bar of each size: the table value a splice is checked against
        Public LdBottom(12) As Single 'development length (ft.) of a bottom bar of each size: the Ld GetBB_Ld gives the cut bars
        Public SpliceBottom(12) As Single 'lap splice length (ft.) of a bottom bar of each size: the table value a splice is checked against

        Public ReadOnly Property Ec() As Single
            Get
                ' As in V_Slab_40_Data, Fc comes from this instance. Fc = 4
                ' gives 3640.
                Return (1820 * Sqrt(Fc)) 'concrete modulus of elasticity
            End Get
        End Property
        Public ReadOnly Property Ed() As Single 'edeck modulus of elasticity
            Get
                Dim Edd As Single
                ' EDO and Eds are taken from this instance. Ec is used when EDO is False.
                If EDO Then
                    Edd = Eds
                Else
                    Edd = Ec()
                End If
                Return Edd
            End Get
        End Property
        Public ReadOnly Property El() As Single 'eload modulus of elasticity
            Get
                Dim Ell As Single
                ' ELO and Els are taken from this instance. Ec is used when ELO is False.
                If ELO Then
                    Ell = Els
                Else
                    Ell = Ec()
                End If
                Return Ell
            End Get
        End Property

    End Class
    ''' <summary>
    ''' Reff is a Single here, while the Reinforcing structures store Reff as an Integer.
    ''' </summary>
    Public Structure BarSection 'variables identifying detailing information at a section
        Dim Bar As Integer
        Dim X As Single
        Dim Reff As Single
    End Structure
#End Region
End Module

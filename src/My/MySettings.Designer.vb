Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.6.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Public NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2.5")>
        Public Property ucc() As Single
            Get
                Return CType(Me("ucc"), Single)
            End Get
            Set
                Me("ucc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property lcc() As Single
            Get
                Return CType(Me("lcc"), Single)
            End Get
            Set
                Me("lcc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("35")>
        Public Property Bwidth() As Single
            Get
                Return CType(Me("Bwidth"), Single)
            End Get
            Set
                Me("Bwidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property HelpLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("HelpLocation"), Global.System.Drawing.Point)
            End Get
            Set
                Me("HelpLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("800, 500")>
        Public Property HelpSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("HelpSize"), Global.System.Drawing.Size)
            End Get
            Set
                Me("HelpSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SavePath() As String
            Get
                Return CType(Me("SavePath"), String)
            End Get
            Set
                Me("SavePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("32")>
        Public Property Rwidth() As Single
            Get
                Return CType(Me("Rwidth"), Single)
            End Get
            Set
                Me("Rwidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property KeyCode() As String
            Get
                Return CType(Me("KeyCode"), String)
            End Get
            Set
                Me("KeyCode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("DEMONSTRATION MODE - NOT LICENSED FOR USE")>
        Public Property UserName() As String
            Get
                Return CType(Me("UserName"), String)
            End Get
            Set
                Me("UserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Skew() As Single
            Get
                Return CType(Me("Skew"), Single)
            End Get
            Set
                Me("Skew") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")>
        Public Property NL() As String
            Get
                Return CType(Me("NL"), String)
            End Get
            Set
                Me("NL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property twd() As Single
            Get
                Return CType(Me("twd"), Single)
            End Get
            Set
                Me("twd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property Fy() As Single
            Get
                Return CType(Me("Fy"), Single)
            End Get
            Set
                Me("Fy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("4")>
        Public Property Fc() As Single
            Get
                Return CType(Me("Fc"), Single)
            End Get
            Set
                Me("Fc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Edo() As Boolean
            Get
                Return CType(Me("Edo"), Boolean)
            End Get
            Set
                Me("Edo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Elo() As Boolean
            Get
                Return CType(Me("Elo"), Boolean)
            End Get
            Set
                Me("Elo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property TopEpoxy() As Boolean
            Get
                Return CType(Me("TopEpoxy"), Boolean)
            End Get
            Set
                Me("TopEpoxy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50")>
        Public Property RailBar() As Integer
            Get
                Return CType(Me("RailBar"), Integer)
            End Get
            Set
                Me("RailBar") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Eds() As Single
            Get
                Return CType(Me("Eds"), Single)
            End Get
            Set
                Me("Eds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Els() As Single
            Get
                Return CType(Me("Els"), Single)
            End Get
            Set
                Me("Els") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("400")>
        Public Property Rail() As Single
            Get
                Return CType(Me("Rail"), Single)
            End Get
            Set
                Me("Rail") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("35")>
        Public Property fws() As Single
            Get
                Return CType(Me("fws"), Single)
            End Get
            Set
                Me("fws") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SaveBrData() As Boolean
            Get
                Return CType(Me("SaveBrData"), Boolean)
            End Get
            Set
                Me("SaveBrData") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SaveMaterials() As Boolean
            Get
                Return CType(Me("SaveMaterials"), Boolean)
            End Get
            Set
                Me("SaveMaterials") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SaveLoading() As Boolean
            Get
                Return CType(Me("SaveLoading"), Boolean)
            End Get
            Set
                Me("SaveLoading") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Use_rfactor() As Boolean
            Get
                Return CType(Me("Use_rfactor"), Boolean)
            End Get
            Set
                Me("Use_rfactor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Suppress_HL() As Boolean
            Get
                Return CType(Me("Suppress_HL"), Boolean)
            End Get
            Set
                Me("Suppress_HL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Suppress_SV() As Boolean
            Get
                Return CType(Me("Suppress_SV"), Boolean)
            End Get
            Set
                Me("Suppress_SV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property TExposureFactor() As Single
            Get
                Return CType(Me("TExposureFactor"), Single)
            End Get
            Set
                Me("TExposureFactor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property BExposureFactor() As Single
            Get
                Return CType(Me("BExposureFactor"), Single)
            End Get
            Set
                Me("BExposureFactor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("24")>
        Public Property TopWidth() As Single
            Get
                Return CType(Me("TopWidth"), Single)
            End Get
            Set
                Me("TopWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("30")>
        Public Property BottomWidth() As Single
            Get
                Return CType(Me("BottomWidth"), Single)
            End Get
            Set
                Me("BottomWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("6")>
        Public Property TopCentroid() As Single
            Get
                Return CType(Me("TopCentroid"), Single)
            End Get
            Set
                Me("TopCentroid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("4")>
        Public Property BotCentroid() As Single
            Get
                Return CType(Me("BotCentroid"), Single)
            End Get
            Set
                Me("BotCentroid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("18")>
        Public Property CapDrop() As Single
            Get
                Return CType(Me("CapDrop"), Single)
            End Get
            Set
                Me("CapDrop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property PavementDL() As Single
            Get
                Return CType(Me("PavementDL"), Single)
            End Get
            Set
                Me("PavementDL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0.5")>
        Public Property MinOH() As Single
            Get
                Return CType(Me("MinOH"), Single)
            End Get
            Set
                Me("MinOH") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property UsePileDynamic() As Boolean
            Get
                Return CType(Me("UsePileDynamic"), Boolean)
            End Get
            Set
                Me("UsePileDynamic") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property IsCapType() As Boolean
            Get
                Return CType(Me("IsCapType"), Boolean)
            End Get
            Set
                Me("IsCapType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property PrintShear() As Boolean
            Get
                Return CType(Me("PrintShear"), Boolean)
            End Get
            Set
                Me("PrintShear") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2.0.0")>
        Public Property BuildVersion() As String
            Get
                Return CType(Me("BuildVersion"), String)
            End Get
            Set
                Me("BuildVersion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property PrintPara() As Boolean
            Get
                Return CType(Me("PrintPara"), Boolean)
            End Get
            Set
                Me("PrintPara") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property DBnum() As Integer
            Get
                Return CType(Me("DBnum"), Integer)
            End Get
            Set
                Me("DBnum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("""""")>
        Public Property SVDB() As String
            Get
                Return CType(Me("SVDB"), String)
            End Get
            Set
                Me("SVDB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property PrintUnit() As Boolean
            Get
                Return CType(Me("PrintUnit"), Boolean)
            End Get
            Set
                Me("PrintUnit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property StartLoc() As Global.System.Drawing.Point
            Get
                Return CType(Me("StartLoc"), Global.System.Drawing.Point)
            End Get
            Set
                Me("StartLoc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1000, 700")>
        Public Property StartSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("StartSize"), Global.System.Drawing.Size)
            End Get
            Set
                Me("StartSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Maximized")>
        Public Property StartState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("StartState"), Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("StartState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0.15")>
        Public Property ConcUnitWt() As Single
            Get
                Return CType(Me("ConcUnitWt"), Single)
            End Get
            Set
                Me("ConcUnitWt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property PrintLane() As Boolean
            Get
                Return CType(Me("PrintLane"), Boolean)
            End Get
            Set
                Me("PrintLane") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("30")>
        Public Property CompileVersion() As Integer
            Get
                Return CType(Me("CompileVersion"), Integer)
            End Get
            Set
                Me("CompileVersion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property BottomEpoxy() As Boolean
            Get
                Return CType(Me("BottomEpoxy"), Boolean)
            End Get
            Set
                Me("BottomEpoxy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DE_HL93() As Boolean
            Get
                Return CType(Me("DE_HL93"), Boolean)
            End Get
            Set
                Me("DE_HL93") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DE_SV() As Boolean
            Get
                Return CType(Me("DE_SV"), Boolean)
            End Get
            Set
                Me("DE_SV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DE_ISLine() As Boolean
            Get
                Return CType(Me("DE_ISLine"), Boolean)
            End Get
            Set
                Me("DE_ISLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DE_ESLine() As Boolean
            Get
                Return CType(Me("DE_ESLine"), Boolean)
            End Get
            Set
                Me("DE_ESLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DE_NoESVehicle() As Boolean
            Get
                Return CType(Me("DE_NoESVehicle"), Boolean)
            End Get
            Set
                Me("DE_NoESVehicle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DE_ESDeadLine() As Boolean
            Get
                Return CType(Me("DE_ESDeadLine"), Boolean)
            End Get
            Set
                Me("DE_ESDeadLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property DE_Fatigue() As Integer
            Get
                Return CType(Me("DE_Fatigue"), Integer)
            End Get
            Set
                Me("DE_Fatigue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SaveEnvelope() As Boolean
            Get
                Return CType(Me("SaveEnvelope"), Boolean)
            End Get
            Set
                Me("SaveEnvelope") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ISLine() As Single
            Get
                Return CType(Me("ISLine"), Single)
            End Get
            Set
                Me("ISLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ISLF() As Integer
            Get
                Return CType(Me("ISLF"), Integer)
            End Get
            Set
                Me("ISLF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property ISFull() As Boolean
            Get
                Return CType(Me("ISFull"), Boolean)
            End Get
            Set
                Me("ISFull") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ESLine() As Single
            Get
                Return CType(Me("ESLine"), Single)
            End Get
            Set
                Me("ESLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ESLF() As Integer
            Get
                Return CType(Me("ESLF"), Integer)
            End Get
            Set
                Me("ESLF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property ESFull() As Boolean
            Get
                Return CType(Me("ESFull"), Boolean)
            End Get
            Set
                Me("ESFull") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ESDead() As Single
            Get
                Return CType(Me("ESDead"), Single)
            End Get
            Set
                Me("ESDead") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property UseCalcIS() As Boolean
            Get
                Return CType(Me("UseCalcIS"), Boolean)
            End Get
            Set
                Me("UseCalcIS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property UserISW() As Single
            Get
                Return CType(Me("UserISW"), Single)
            End Get
            Set
                Me("UserISW") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property UseCalcES() As Boolean
            Get
                Return CType(Me("UseCalcES"), Boolean)
            End Get
            Set
                Me("UseCalcES") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property UserESW() As Single
            Get
                Return CType(Me("UserESW"), Single)
            End Get
            Set
                Me("UserESW") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SaveRating() As Boolean
            Get
                Return CType(Me("SaveRating"), Boolean)
            End Get
            Set
                Me("SaveRating") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property LR_HL93() As Boolean
            Get
                Return CType(Me("LR_HL93"), Boolean)
            End Get
            Set
                Me("LR_HL93") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property LR_SV() As Boolean
            Get
                Return CType(Me("LR_SV"), Boolean)
            End Get
            Set
                Me("LR_SV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property LR_ISLine() As Boolean
            Get
                Return CType(Me("LR_ISLine"), Boolean)
            End Get
            Set
                Me("LR_ISLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property LR_ESLine() As Boolean
            Get
                Return CType(Me("LR_ESLine"), Boolean)
            End Get
            Set
                Me("LR_ESLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property LR_ESDeadLine() As Boolean
            Get
                Return CType(Me("LR_ESDeadLine"), Boolean)
            End Get
            Set
                Me("LR_ESDeadLine") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property LR_NoESVehicle() As Boolean
            Get
                Return CType(Me("LR_NoESVehicle"), Boolean)
            End Get
            Set
                Me("LR_NoESVehicle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LR_Fatigue() As Integer
            Get
                Return CType(Me("LR_Fatigue"), Integer)
            End Get
            Set
                Me("LR_Fatigue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property LR_rFactor() As Boolean
            Get
                Return CType(Me("LR_rFactor"), Boolean)
            End Get
            Set
                Me("LR_rFactor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property LR_FWS() As Boolean
            Get
                Return CType(Me("LR_FWS"), Boolean)
            End Get
            Set
                Me("LR_FWS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property LR_PhicPhis() As Single
            Get
                Return CType(Me("LR_PhicPhis"), Single)
            End Get
            Set
                Me("LR_PhicPhis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property OldKeyCode() As String
            Get
                Return CType(Me("OldKeyCode"), String)
            End Get
            Set
                Me("OldKeyCode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property OldUserName() As String
            Get
                Return CType(Me("OldUserName"), String)
            End Get
            Set
                Me("OldUserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property UserNameVerified() As Boolean
            Get
                Return CType(Me("UserNameVerified"), Boolean)
            End Get
            Set
                Me("UserNameVerified") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property UserDevelopment() As Boolean
            Get
                Return CType(Me("UserDevelopment"), Boolean)
            End Get
            Set
                Me("UserDevelopment") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property LdBarEnd() As Boolean
            Get
                Return CType(Me("LdBarEnd"), Boolean)
            End Get
            Set
                Me("LdBarEnd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property TopSpliceA() As Boolean
            Get
                Return CType(Me("TopSpliceA"), Boolean)
            End Get
            Set
                Me("TopSpliceA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property BotSpliceA() As Boolean
            Get
                Return CType(Me("BotSpliceA"), Boolean)
            End Get
            Set
                Me("BotSpliceA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LdSpliceTable() As String
            Get
                Return CType(Me("LdSpliceTable"), String)
            End Get
            Set
                Me("LdSpliceTable") = value
            End Set
        End Property
    End Class
End Namespace

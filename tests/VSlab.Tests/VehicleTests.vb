''' <summary>
''' Loading pages and the special vehicles of the project and of the stored database.
''' </summary>
Public Class VehicleTests

    ''' <summary>
    ''' An answer for Form4: types the description and each axle's load and distance (pairs in
    ''' axles) as a user does, box after box, picks the load factor and presses OK.
    ''' </summary>
    Private Shared Function Vehicle(desc As String, factor As Integer, ParamArray axles() As Single) As Action(Of Form)
        ' Dim v As Form4 = d narrows Form to Form4 implicitly, which compiles only with Option
        ' Strict Off.
        Return Sub(d As Form)
                   Dim v As Form4 = d
                   ' axles holds (load, distance) pairs, so half its length is the axle count;
                   ' integer division drops an odd trailing value.
                   v.SVAxles.Value = axles.Length \ 2
                   v.SVLoadFactor.SelectedIndex = factor
                   ' The boxes are gathered once, after the axle count is set, and then found by
                   ' name.
                   Dim boxes = AllControls(v).ToList()
                   Type(v.SVDes, desc)
                   For i = 1 To axles.Length \ 2
                       Dim n As Integer = i
                       ' Pair n is read from axles(2n-2) for load and axles(2n-1) for distance.
                       ' For example, Crane (12, 0, 30, 14, 30, 18) gives axle 3 a load of 30 and
                       ' a distance of 18. Str writes non-negative values with a leading space.
                       Type(boxes.First(Function(c) c.Name = "SVP" & n), Str(axles(2 * n - 2)))
                       ' Axle 1's distance is never typed. Distance names are matched after
                       ' upper-casing, while load names must match exactly.
                       If n > 1 Then Type(boxes.First(Function(c) c.Name.ToUpper = "SVD" & n), Str(axles(2 * n - 1)))
                   Next
                   ' Selecting Button1 takes focus off the last box typed into, as a user's move
                   ' to OK does.
                   v.Button1.Select()
                   ' Pressed after this answer returns, so that a warning it shows is answered too.
                   v.BeginInvoke(New Action(AddressOf v.Button1.PerformClick))
               End Sub
    End Function

    Private Shared Sub Type(box As Control, text As String)
        ' The box is selected and then filled; it is left when the next Type call selects another
        ' control.
        box.Select()
        box.Text = text
    End Sub

    Private Shared Sub Validate(box As TextBox)
        ' OnValidating is Protected, so reflection raises the box's Validating handlers directly,
        ' with a fresh, uncancelled CancelEventArgs, without moving focus.
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New ComponentModel.CancelEventArgs})
    End Sub

    <Fact>
    Public Sub ProjectVehiclesAreAddedEditedAndDeletedThroughTheButtons()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            f.NewToolStripButton.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage5
            ' With no vehicle listed yet, Add is enabled and Edit is not.
            Assert.True(f.AddSV.Enabled)
            Assert.False(f.EditSV.Enabled)
            ' Crane gets factor index 8 and three axles, and Lowboy gets index 0 and two axles.
            ' SVnum is a Single, hence 2.0F.
            Answering(Sub() f.AddSV.PerformClick(), Vehicle("Crane", 8, 12, 0, 30, 14, 30, 18))
            Answering(Sub() f.AddSV.PerformClick(), Vehicle("Lowboy", 0, 10, 0, 40, 12))
            Assert.Equal(2.0F, Br.SVnum)
            Assert.Equal({"Crane", "Lowboy"}, f.SVList.Items.Cast(Of String)())
            Assert.Equal(3, SV(1).nwhls)
            Assert.Equal(8, SV(1).strength)
            Assert.Equal(30.0F, SV(1).pwhl(3))
            Assert.Equal(18.0F, SV(1).wdist(3))
            Assert.True(IsProjectChanged)

            ' List rows are zero-based and SV is one-based, so row 1 edits SV(2).
            f.SVList.SelectedIndex = 1
            Answering(Sub() f.EditSV.PerformClick(), Vehicle("Lowboy 2", 2, 10, 0, 45, 16))
            Assert.Equal("Lowboy 2", SV(2).desc)
            Assert.Equal(45.0F, SV(2).pwhl(2))
            Assert.Equal(16.0F, SV(2).wdist(2))
            Assert.Equal("Lowboy 2", f.SVList.Items(1))

            f.SVList.SelectedIndex = 0
            ' Deleting the first vehicle shifts Lowboy 2 down to SV(1), lowers the count to 1 and
            ' leaves DeleteSV disabled.
            f.DeleteSV.PerformClick()
            Assert.Equal(1.0F, Br.SVnum)
            Assert.Equal("Lowboy 2", SV(1).desc)
            Assert.Equal({"Lowboy 2"}, f.SVList.Items.Cast(Of String)())
            Assert.False(f.DeleteSV.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FirstAxleLoadIsChecked()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            f.NewToolStripButton.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage5
            ' A zero first-axle load brings a warning, whose text is seen(1). The second answer
            ' presses OK on it and then cancels the vehicle dialog, still open, so nothing is
            ' added.
            Dim seen = Answering(Sub() f.AddSV.PerformClick(), Vehicle("No Load", 0, 0, 0, 30, 14),
                                 Sub(d)
                                     Press(d, "OK")
                                     Press(Application.OpenForms.OfType(Of Form4).Single(), "Cancel")
                                 End Sub)
            Assert.Equal("Axle Load Must be Between 1 Kip and 250 Kips.", seen(1))
            Assert.Equal(0.0F, Br.SVnum)
            Assert.Empty(f.SVList.Items)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DatabaseVehicleIsCopiedIntoTheProject()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            ' The shared database array is seeded directly, before New and the page change, with
            ' one stored vehicle.
            DB(1) = New SpecialVehicle With {.desc = "Stored", .nwhls = 2, .strength = 3}
            DB(1).pwhl(1) = 20 : DB(1).pwhl(2) = 25 : DB(1).wdist(2) = 12
            DBnum = 1
            f.NewToolStripButton.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage5
            Assert.False(f.AddtoProject.Enabled)
            f.DBList.SelectedIndex = 0
            f.AddtoProject.PerformClick()
            Assert.Equal(1.0F, Br.SVnum)
            Assert.Equal({"Stored"}, f.SVList.Items.Cast(Of String)())
            Assert.Equal(25.0F, SV(1).pwhl(2))
            Assert.Equal(3, SV(1).strength)
            ' Changing the database entry afterwards leaves SV(1) at 25, so the project received
            ' its own axle loads rather than a shared array.
            DB(1).pwhl(2) = 99
            Assert.Equal(25.0F, SV(1).pwhl(2))
            Assert.True(IsProjectChanged)
        Finally
            f.Close()
            ' DBnum is reset here so later tests do not find this stored vehicle.
            DBnum = 0
        End Try
    End Sub

    <Fact>
    Public Sub DatabaseIsReadBackFromTheSettingsAfterARestart()
        ' Both settings are saved here and restored in Finally. With DBnum 0, the first form shows
        ' an empty database list.
        Dim svdb As String = V_Slab.My.Settings.SVDB, n As Integer = V_Slab.My.Settings.DBnum
        V_Slab.My.Settings.SVDB = """"""
        V_Slab.My.Settings.DBnum = 0
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            Assert.Empty(f.DBList.Items)
            f.NewToolStripButton.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage5
            Answering(Sub() f.AddSV.PerformClick(), Vehicle("Crane", 8, 12, 0, 30, 14, 30, 18))
            ' After AddtoDB and Close, the in-memory DBnum and DB(1) are cleared, so the second
            ' form can only get Crane back from the settings.
            f.AddtoDB.PerformClick()
            f.Close()
            DBnum = 0
            DB(1) = Nothing
            ' Once the shown form is closed and disposed, My.Forms hands out a new MainForm
            ' instance.
            f = V_Slab.My.MyProject.Forms.MainForm
            f.Show()
            Assert.Equal({"Crane"}, f.DBList.Items.Cast(Of String)())
            Assert.Equal(3, DB(1).nwhls)
            Assert.Equal(8, DB(1).strength)
            Assert.Equal(30.0F, DB(1).pwhl(3))
            Assert.Equal(18.0F, DB(1).wdist(3))
            f.TabControl1.SelectedTab = f.TabPage5
            f.DBList.SelectedIndex = 0
            f.DeleteDB.PerformClick()
            Assert.Empty(f.DBList.Items)
            ' Deleting the last entry writes DBnum 0 to the settings at once.
            Assert.Equal(0, V_Slab.My.Settings.DBnum)
        Finally
            f.Close()
            V_Slab.My.Settings.SVDB = svdb
            V_Slab.My.Settings.DBnum = n
        End Try
    End Sub

    <Fact>
    Public Sub LoadingFlagsReachTheProject()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Dim rf As Boolean = V_Slab.My.Settings.Use_rfactor
        Try
            f.NewToolStripButton.PerformClick()
            Assert.False(IsProjectChanged)
            Dim hl As Boolean = Br.DE_HL93
            f.DE_HL93.Checked = Not hl
            Assert.Equal(Not hl, Br.DE_HL93)
            ' DE_rFactor is numeric, and CInt(True) is -1, so the checked box gives -1 and the
            ' unchecked box 0. The Use_rfactor setting itself must stay unchanged.
            f.DE_rfactor.Checked = Not rf
            Assert.Equal(CInt(Not rf), Br.DE_rFactor)
            Assert.Equal(rf, V_Slab.My.Settings.Use_rfactor)
            f.LR_FatigueII.Checked = True
            Assert.Equal(2, Br.LR_Fatigue)
            f.ISSLPattern.Checked = True
            Assert.False(Br.ISFullLoad)
            f.ESLoadFactor.SelectedIndex = 3
            Assert.Equal(3, Br.ESLF)
            f.RadioButton9.Checked = True
            Assert.False(Br.ESUseCalcW)
            Assert.True(f.TextBox43.Enabled)
            ' Setting Text from code leaves Modified false, so it is set by hand as typing would
            ' set it.
            f.CombinedRatingFactor.Text = "0.85"
            f.CombinedRatingFactor.Modified = True
            Validate(f.CombinedRatingFactor)
            Assert.Equal(0.85F, Br.LR_PhiCPhis)
            f.CombinedRatingFactor.Text = "1.2"
            f.CombinedRatingFactor.Modified = True
            ' A value of 1.2 falls outside 0.8 to 1.0, so it shows one message and keeps the
            ' earlier 0.85.
            Dim seen = Answering(Sub() Validate(f.CombinedRatingFactor))
            Assert.Contains("between 0.8 and 1.0", seen.Single())
            Assert.Equal(0.85F, Br.LR_PhiCPhis)
            ' IsProjectChanged was false right after New and is true after these edits.
            Assert.True(IsProjectChanged)
        Finally
            f.Close()
            V_Slab.My.Settings.Use_rfactor = rf
        End Try
    End Sub

End Class

' Drives the main form through its Start Page key check and its New, Save, Open and Exit buttons,
' answering the dialogs they open through Answering and FileName and asserting on the shared
' project state in Br, Support, IsProjectChanged and the settings. Project files come either from
' the program's own Save or from WriteProject, which serializes with BinaryFormatter a header of
' chars, a version, a zero, the data object and one CapData per support. That lets a test hand
' Open a chosen version or a type no project holds. Each test shows the form, closes it in
' Finally, and puts back the settings, files and globals it changed.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' The Start Page licence, New, Save and Open of a project.
''' </summary>
Public Class ProjectTests

    <Fact>
    Public Sub WrongKeyIsRefusedAndDemonstrationModeKept()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            f.UserName.Text = "Some User"
            f.KeyCode1.Text = "1234"
            f.KeyCode2.Text = "567"
            f.KeyCode3.Text = "8901"
            ' Answering presses OK on each modal dialog the click opens, so the single text seen
            ' is the refusal message.
            Dim seen = Answering(Sub() f.Button1.PerformClick())
            Assert.Contains("do not Correspond", seen.Single())
            ' An empty stored key and the demonstration caption show the entered key was not kept,
            ' and the Start Page stays selected.
            Assert.Equal("", V_Slab.My.Settings.KeyCode)
            Assert.Equal("DEMONSTRATION MODE - NOT LICENSED FOR USE", f.Licensename.Text)
            Assert.Same(f.TabPage0, f.TabControl1.SelectedTab)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SaveThenOpenGivesBackTheProject()
        ' A fixed name in the temp folder, deleted in Finally whether or not the asserts pass.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "roundtrip.Vsb")
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            f.NewToolStripButton.PerformClick()
            Br.job = "Round Trip"
            Br.l(1) = 42
            ' Support data is written after the project data, so its round trip is checked apart
            ' from Br.
            Support(2).CapDrop = 24
            ' Set by hand so that Save clearing the flag can be asserted.
            IsProjectChanged = True
            ' FileName types the path into the file dialog's editable combo box and presses Save
            ' or Open.
            Answering(Sub() f.SaveToolStripButton.PerformClick(), FileName(path))
            Assert.True(File.Exists(path))
            Assert.False(IsProjectChanged)
            ' New clears the job, so the values asserted after Open can only come from the file.
            f.NewToolStripButton.PerformClick()
            Assert.Equal("", Br.job)
            Answering(Sub() f.OpenToolStripButton.PerformClick(), FileName(path))
            Assert.Equal("Round Trip", Br.job)
            Assert.Equal(42.0, Br.l(1))
            Assert.Equal(24.0F, Support(2).CapDrop)

            ' A file naming a type that no project holds is refused before that type is made.
            WriteProject(path, 5, New Foreign, 0)
            ' seen(0) is the file dialog and seen(1) the message box that follows it.
            Dim seen = Answering(Sub() f.OpenToolStripButton.PerformClick(), FileName(path))
            Assert.Contains("An Error Occurred Opening the File", seen(1))
            ' Made stays False because the OnDeserialized callback never ran: no Foreign was read
            ' back.
            Assert.False(Foreign.Made)
        Finally
            f.Close()
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub ExitBeforeAnyProjectOffersNoSave()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        ' A new, empty data object means no project is open, while IsProjectChanged is set to show
        ' that the flag alone brings up no save prompt.
        Br = New V_Slab_5_Data
        IsProjectChanged = True
        Try
            ' No modal dialog is seen at all, and the form ends hidden.
            Assert.Empty(Answering(Sub() f.ExitTool.PerformClick()))
            Assert.False(f.Visible)
        Finally
            f.Close()
            ' The global flag is cleared again for the tests that follow.
            IsProjectChanged = False
        End Try
    End Sub

    ''' <summary>A type from outside the program, that notes when a copy of it is read.</summary>
    <Serializable>
    Private Class Foreign
        ''' <summary>
        ''' Shared, so the test can read it without an instance; nothing here sets it back to False.
        ''' </summary>
        Public Shared Made As Boolean

        <Runtime.Serialization.OnDeserialized>
        Private Sub Deserialized(c As Runtime.Serialization.StreamingContext)
            ' Runs once a Foreign instance has been fully read from a stream.
            Made = True
        End Sub
    End Class

    ''' <summary>Writes a project file the way SaveVSlab does, for a given version.</summary>
    Private Shared Sub WriteProject(path As String, version As Integer, data As Object, supports As Integer)
        ' FileMode.Create replaces any file already at the path, which the tests use when they
        ' rewrite the same file.
        Using fs As New FileStream(path, FileMode.Create)
            Dim bf As New BinaryFormatter
            ' The program name goes out one char at a time, each as its own serialized object,
            ' ahead of the version.
            For Each c As Char In "V_Slab"
                bf.Serialize(fs, c)
            Next
            bf.Serialize(fs, version)
            bf.Serialize(fs, 0)
            bf.Serialize(fs, data)
            ' With supports = 0 no CapData follows the data object.
            For i = 1 To supports
                bf.Serialize(fs, New CapData)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Version4FileKeepsTheTableColumnsApart()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "version4.Vsb")
        Dim table As String = ""
        ' Rows for bar sizes 4 to 11 of four entries each, joined by Chr(1); size 5 gives 51, 52,
        ' 53, 54, so each asserted value shows which column it was read from.
        For i = 4 To 11
            For j = 1 To 4
                table &= (i * 10 + j) & Chr(1)
            Next
        Next
        Dim old As New V_Slab_40_Data With {.job = "Old", .nspans = 1, .EpoxyBottom = False}
        old.l(1) = 30
        WriteProject(path, 4, old, 2)
        ' Stored before the form is shown, so the converted project picks up this table.
        V_Slab.My.Settings.LdSpliceTable = table
        ' A calculated table would be worked out again when the project is shown.
        V_Slab.My.Settings.UserDevelopment = True
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        ' Set True before opening, so a False afterwards can only come from the version 4 file.
        Br.EpoxyBottom = True
        Try
            Dim seen = Answering(Sub() f.OpenToolStripButton.PerformClick(), FileName(path))
            Assert.Contains("Converting Version 4.0 to Version 5.0", seen(1))
            Assert.Equal("Old", Br.job)
            Assert.False(Br.EpoxyBottom)
            ' Bar size 5 reads columns 1 to 4 of its row as LdTop, SpliceTop, LdBottom and
            ' SpliceBottom, in that order.
            Assert.Equal(51.0F, Br.LdTop(5))
            Assert.Equal(52.0F, Br.SpliceTop(5))
            Assert.Equal(53.0F, Br.LdBottom(5))
            Assert.Equal(54.0F, Br.SpliceBottom(5))
        Finally
            f.Close()
            V_Slab.My.Settings.LdSpliceTable = ""
            V_Slab.My.Settings.UserDevelopment = False
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub ProjectNamedOnTheCommandLineOpensAtStart()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "cmdline.Vsb")
        Dim data As New V_Slab_5_Data With {.job = "Command Line", .nspans = 1}
        WriteProject(path, 5, data, 2)
        Try
            ' Showing the form opens CmdLineFile; the form is closed at once and the project stays
            ' in Br.
            CmdLineFile = path
            Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
            f.Show()
            f.Close()
            Assert.Equal("Command Line", Br.job)

            ' A path that does not exist brings a Not Found message while the form is being shown.
            CmdLineFile = path & ".missing"
            f = V_Slab.My.MyProject.Forms.MainForm
            Dim seen = Answering(Sub() f.Show())
            f.Close()
            Assert.Contains("Not Found", seen.Single())

            ' The same path rewritten with a Foreign object checks that opening from the command
            ' line refuses it as the Open button does.
            WriteProject(path, 5, New Foreign, 0)
            CmdLineFile = path
            f = V_Slab.My.MyProject.Forms.MainForm
            seen = Answering(Sub() f.Show())
            f.Close()
            Assert.Contains("An Error Occurred Opening", seen.Single())
            Assert.False(Foreign.Made)
        Finally
            CmdLineFile = ""
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub NewProjectTakesTheStoredDefaults()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        ' Kept to be put back in Finally, since the setting outlives the test.
        Dim width As Single = V_Slab.My.Settings.Bwidth
        Try
            V_Slab.My.Settings.Bwidth = 44
            f.NewToolStripButton.PerformClick()
            ' New copies the stored defaults into Br and Support, clears special vehicles, enables
            ' Save and moves to the first data page.
            Assert.Equal(44.0F, Br.Bwidth)
            Assert.Equal(V_Slab.My.Settings.ConcUnitWt, Br.Cuwt)
            Assert.Equal(V_Slab.My.Settings.LR_PhicPhis, Br.LR_PhiCPhis)
            Assert.Equal(V_Slab.My.Settings.CapDrop, Support(2).CapDrop)
            Assert.Equal(0.0F, Br.SVnum)
            Assert.True(f.SaveToolStripButton.Enabled)
            Assert.Same(f.TabPage1, f.TabControl1.SelectedTab)
        Finally
            V_Slab.My.Settings.Bwidth = width
            f.Close()
        End Try
    End Sub

End Class

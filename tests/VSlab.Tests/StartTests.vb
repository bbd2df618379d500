<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub MainWindowShowsItsTenPagesAtTheStartPage()
        Dim f As MainForm = V_Slab.My.MyProject.Forms.MainForm
        f.Show()
        Try
            Assert.Equal(10, f.TabControl1.TabPages.Count)
            Assert.Same(f.TabPage0, f.TabControl1.SelectedTab)
            ' Nothing is edited at start, and leaving every box as it is edits nothing.
            Assert.False(IsProjectChanged)
            f.ValidateChildren()
            Assert.False(IsProjectChanged)
        Finally
            f.Close()
        End Try
    End Sub

End Class

Public Class MainForm

#Region "Start, licence, toolbar and project files"

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CurrentVersion = "5.0"
        BuildLabel.Text = "Build Version " & My.Application.Info.Version.ToString
        Licensename.Text = My.Settings.UserName
        If My.Settings.KeyCode <> "" Then
            UserName.Text = My.Settings.UserName
            KeyCode1.Text = Mid(My.Settings.KeyCode, 1, 4)
            KeyCode2.Text = Mid(My.Settings.KeyCode, 6, 3)
            KeyCode3.Text = Mid(My.Settings.KeyCode, 10, 4)
        End If
        ReadLdSpliceTable()

        ' The release-date check runs in the hidden, minimized HelpWindow; without a network it
        ' keeps its default date.
        Try
            HelpWindow.ShowInTaskbar = False
            HelpWindow.Show()
            HelpWindow.Hide()
        Catch
        End Try

        If CmdLineFile <> "" Then
            Select Case OpenCMDLineInput(CmdLineFile)
                Case 1
                    ProjectOpened()
                Case 2
                    MessageBox.Show("File " & CmdLineFile & " Not Found", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case 4
                    MessageBox.Show(CmdLineFile & " is Not a V Slab File", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case 5
                    MessageBox.Show(CmdLineFile & " is of an Unknown V Slab Version", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Else
                    MessageBox.Show("An Error Occurred Opening " & CmdLineFile, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The Start Page hands what was typed to LicenseScreen's own check.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Using ls As New LicenseScreen
            ls.UserName.Text = UserName.Text
            ls.KeyCode1.Text = KeyCode1.Text
            ls.KeyCode2.Text = KeyCode2.Text
            ls.KeyCode3.Text = KeyCode3.Text & KeyCode4.Text
            ls.LicenseButton_Click(sender, e)
        End Using
        Licensename.Text = My.Settings.UserName
        If My.Settings.KeyCode <> "" Then StartWork()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Using ls As New LicenseScreen
            ls.CancelLicense_Click(sender, e)
        End Using
        Licensename.Text = My.Settings.UserName
        StartWork()
    End Sub

    ''' <summary>
    ''' After the Start Page the work goes on at Bridge Data Entry, with a new project when none
    ''' is open.
    ''' </summary>
    Private Sub StartWork()
        If Not SaveToolStripButton.Enabled Then NewProject()
        TabControl1.SelectedTab = TabPage1
    End Sub

    Private Sub NewToolStripButton_Click(sender As Object, e As EventArgs) Handles NewToolStripButton.Click
        NewProject()
        TabControl1.SelectedTab = TabPage1
    End Sub

    Private Sub NewProject()
        NewVSlab()
        ProjectOpened()
    End Sub

    Private Sub OpenToolStripButton_Click(sender As Object, e As EventArgs) Handles OpenToolStripButton.Click
        Select Case OpenVSlab()
            Case 1
                ProjectOpened()
                TabControl1.SelectedTab = TabPage1
            Case 3
            Case 4
                MessageBox.Show("The File is Not a V Slab File", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case 5
                MessageBox.Show("The File is of an Unknown V Slab Version", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case Else
                MessageBox.Show("An Error Occurred Opening the File", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub

    ''' <summary>
    ''' A project was made or read: every page shows it and it can be saved.
    ''' </summary>
    Private Sub ProjectOpened()
        IsProjectChanged = False
        IsAnalysisCurrent = False
        SaveToolStripButton.Enabled = True
        ShowProject()
    End Sub

    ''' <summary>
    ''' Every edit of the project's data calls this.
    ''' </summary>
    Friend Sub ProjectChanged()
        IsProjectChanged = True
        IsAnalysisCurrent = False
    End Sub

    ''' <summary>
    ''' Every page shows the project's values.
    ''' </summary>
    Private Sub ShowProject()
    End Sub

    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        SaveProject()
    End Sub

    Private Function SaveProject() As Integer
        Dim r As Integer = SaveVSlab()
        If r = 1 Then
            IsProjectChanged = False
        ElseIf r <> 3 Then
            MessageBox.Show("An Error Occurred Saving the Project", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Return r
    End Function

    Private Sub PreviousTool_Click(sender As Object, e As EventArgs) Handles PreviousTool.Click
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectedIndex -= 1
    End Sub

    Private Sub NextTool_Click(sender As Object, e As EventArgs) Handles NextTool.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectedIndex += 1
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        PreviousTool.Enabled = TabControl1.SelectedIndex > 0
        NextTool.Enabled = TabControl1.SelectedIndex < TabControl1.TabCount - 1
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        HelpWindow.WindowState = FormWindowState.Normal
        HelpWindow.Location = My.Settings.HelpLocation
        HelpWindow.Size = My.Settings.HelpSize
        HelpWindow.ShowInTaskbar = True
        HelpWindow.Show()
        HelpWindow.BringToFront()
    End Sub

    Private Sub ExitTool_Click(sender As Object, e As EventArgs) Handles ExitTool.Click
        If IsProjectChanged Then
            Select Case MessageBox.Show("Do you want to Save Project Input?", "V Slab", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Cancel
                    Exit Sub
                Case DialogResult.Yes
                    If SaveProject() <> 1 Then Exit Sub
            End Select
        End If
        Close()
    End Sub

#End Region

#Region "Bridge, slab, material and development pages"
#End Region

#Region "Loading pages and special vehicles"
#End Region

#Region "Analysis run"
    ''' <summary>
    ''' True when the last move onto the Reinforcing Layout page ran the analysis afresh, so that
    ''' the pages that follow (handled after TabControl1.Selecting) can build on new results.
    ''' </summary>
    Friend AnalysisJustRan As Boolean

    ''' <summary>
    ''' Moving on to the Reinforcing Layout page (index 7) runs the analysis when the project
    ''' changed since the last run. When it cannot run, the user is told and stays on the page.
    ''' </summary>
    Private Sub AnalysisRun_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If e.TabPageIndex <> 7 Then Exit Sub
        AnalysisJustRan = False
        If IsAnalysisCurrent Then Exit Sub
        If RunProjectAnalysis() Then AnalysisJustRan = True Else e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs the analysis with AnalysisBar showing its progress. Returns True when it ran, else
    ''' shows the reason and returns False.
    ''' </summary>
    Friend Function RunProjectAnalysis() As Boolean
        Dim msg As String
        Cursor = Cursors.WaitCursor
        msg = RunAnalysis(AnalysisBar)
        Cursor = Cursors.Default
        If msg <> "" Then
            AnalysisBar.Value = 0
            MessageBox.Show(msg, "Analysis Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function
#End Region

#Region "Reinforcing layout"
#End Region

#Region "Substructure design"
#End Region

#Region "Report"
    ''' <summary>
    ''' The report needs the analysis: opening the Report Page (index 9) runs it when the project
    ''' changed since the last run. When it cannot run, the user is told and stays on the page.
    ''' </summary>
    Private Sub Report_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If e.TabPageIndex <> 9 Then Exit Sub
        If Not IsAnalysisCurrent AndAlso Not RunProjectAnalysis() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Every visit of the Report Page shows the report of the project and print options as they
    ''' are now.
    ''' </summary>
    Private Sub Report_Selected(ByVal sender As Object, ByVal e As TabControlEventArgs) Handles TabControl1.Selected
        If e.TabPageIndex <> 9 Then Exit Sub
        Dim old As PdfiumViewer.PdfDocument = PdfViewer1.Document
        Cursor = Cursors.WaitCursor
        PdfViewer1.Document = PdfiumViewer.PdfDocument.Load(ReportPdf())
        Cursor = Cursors.Default
        If old IsNot Nothing Then old.Dispose()
    End Sub
#End Region

End Class

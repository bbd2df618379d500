Public Class MainForm

#Region "Start, licence, toolbar and project files"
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
#End Region

End Class

' Handles application lifecycle events. Startup puts the first command-line argument, or an empty
' string, into Module1.CmdLineFile. A second launch restores the main window and shows a message.
' An unhandled exception can offer to save project input.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
        End Sub

        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
            ' Only the first argument is kept, and any others are ignored.
            If e.CommandLine.Count > 0 Then
                Global.V_Slab.Module1.CmdLineFile = e.CommandLine(0)
                Return
            End If
            Global.V_Slab.Module1.CmdLineFile = ""
        End Sub

        Private Sub MyApplication_StartupNextInstance(sender As Object, e As StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' Restores a minimized window. The command line of the second launch is not used.
            Me.MainForm.WindowState = FormWindowState.Normal
            MsgBox("V Slab Bridge is Already Running.  Please Exit Program Before Opening a Project.", MsgBoxStyle.OkOnly)
        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' AndAlso means the Yes/No prompt appears only when a KeyCode setting exists, the
            ' project has changed and there are spans.
            If My.Settings.KeyCode <> "" AndAlso (Global.V_Slab.Module1.IsProjectChanged And Global.V_Slab.Module1.Br.nspans <> 0) AndAlso MsgBox("An Unknown Error Has Occurred.  Program must Terminate.  Do you want to Save Project Input?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Global.V_Slab.Module1.SaveVSlab()
            End If
        End Sub

    End Class

End Namespace

''' <summary>
''' Stores which button closed the dialog, 1 for Ok and -1 for Cancel, then closes it.
''' </summary>
Public Class Form9

    ''' <summary>
    ''' Stays 0 if the form closes any other way.
    ''' </summary>
    Public DialogReturnFlag As Integer

    Private Sub Ok_Click(sender As Object, e As EventArgs) Handles Ok.Click

        DialogReturnFlag = 1
        Me.Close()

    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click

        DialogReturnFlag = -1
        Me.Close()

    End Sub
End Class

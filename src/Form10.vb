''' <summary>
''' Collects a from/to pair of values and reports the outcome through DialogReturnFlag: 1 when the
''' values differ and the user confirms overwriting the support layout, -1 on Cancel; equal values
''' or a No answer keep the dialog open.
''' </summary>
Public Class Form10

    ''' <summary>
    ''' Stays 0 if the form closes by any route other than Ok or Cancel.
    ''' </summary>
    Public DialogReturnFlag As Integer

    Private Sub Ok_Click(sender As Object, e As EventArgs) Handles Ok.Click
        Dim FromHere As Integer = Convert.ToInt32(Me.FromHere.Value)
        Dim ToHere As Integer = Convert.ToInt32(Me.ToHere.Value)
        If FromHere = ToHere Then
            MessageBox.Show("The (To) and (From) Values Cannot be the Same", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim A As Integer = MessageBox.Show("This will Overwrite the Support Layout. Do you Want to Continue?", "Overwrite Support Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If A = DialogResult.No Then
            Else
                DialogReturnFlag = 1
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        DialogReturnFlag = -1
        Me.Close()
    End Sub
End Class

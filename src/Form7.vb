''' <summary>
''' Collects a bar spacing and reports the outcome through DialogReturnFlag, which is 1 after an
''' accepted OK and -1 after Cancel; a caller reads it once the form closes.
''' </summary>
Public Class Form7

    Public DialogReturnFlag As Integer

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        ' Val yields 0 for non-numeric text, which then fails the 1 to 18 range check.
        Dim tempRebarSpacing As Single = Val(BarSpa.Text)

        If tempRebarSpacing < 1 Or tempRebarSpacing > 18 Then
            MessageBox.Show("Bar Spacing must be Between 1 Inch and 18 Inches", "Bar Spacing Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            BarSpa.Select()
            Exit Sub
        End If

        DialogReturnFlag = 1

        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        DialogReturnFlag = -1
        Me.Close()
    End Sub

    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BarSpa.Select()
    End Sub
End Class

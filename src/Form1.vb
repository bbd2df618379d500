Imports System.ComponentModel
Public Class Form1

    Public DialogReturnFlag As Integer
    Public isTop As Integer             'if =-1, Form is Top of Beam, else is Bottom of Beam
    Public isIS As Integer              'If =-1, is Interior Support.  Added this variable for Version 5.
    Public i As Integer

    Private Sub Ok_Click(sender As Object, e As EventArgs) Handles Ok.Click
        'Added validation routine for Version 3.
        Dim sc0 As Single = Val(StartCut.Text)
        Dim ec0 As Single = Val(EndCut.Text)
        ' True converts to -1 here, so only isTop = -1 takes the top branch and any other value is
        ' treated as bottom; isIS works the same way.
        If isTop = True Then
            If isIS = True Then
                'Changed these If statements to have "<=" since if the bar is to be completely cut, there is no point in showing it at all.
                If Br.l(i - 1) - sc0 + ec0 <= (Br.ISTBcut(i).ext1 + Br.ISTBcut(i).ext2) Then
                    MessageBox.Show("Bar Length Must be Greater than Extension Distances", "Bar Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    StartCut.Select()
                    Exit Sub
                End If
            Else 'Is End Support
                If Br.l(i - 1) - sc0 + ec0 <= (Br.ESTBcut(i).ext1 + Br.ESTBcut(i).ext2) Then
                    MessageBox.Show("Bar Length Must be Greater than Extension Distances", "Bar Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    StartCut.Select()
                    Exit Sub
                End If
            End If
        Else 'IT IS BOTTOM OF BEAM
            If isIS = True Then
                ' Bottom bar length is ec0 - sc0, e.g. 12 - 2 = 10 Ft.
                If ec0 - sc0 <= (Br.ISBBcut(i).ext1 + Br.ISBBcut(i).ext2) Then
                    MessageBox.Show("Bar Length Must be Greater than Extension Distances", "Bar Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    StartCut.Select()
                    Exit Sub
                End If
            Else 'Is End Support
                If ec0 - sc0 <= (Br.ESBBcut(i).ext1 + Br.ESBBcut(i).ext2) Then
                    MessageBox.Show("Bar Length Must be Greater than Extension Distances", "Bar Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    StartCut.Select()
                    Exit Sub
                End If
            End If
        End If

        DialogReturnFlag = 1
        Me.Close()
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        DialogReturnFlag = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only refreshes the length label and never sets e.Cancel, so focus can always leave; lengths
    ''' are checked only in Ok_Click.
    ''' </summary>
    Private Sub StartCut_Validating(sender As Object, e As CancelEventArgs) Handles StartCut.Validating
        Dim sc0 As Single = Val(StartCut.Text)
        Dim ec0 As Single = Val(EndCut.Text)
        If isTop = True Then
            BarL.Text = "Bar Length =" & strs33(CSng(Br.l(i - 1) - sc0 + ec0)) & " Ft."
        Else

            BarL.Text = "Bar Length =" & strs33(ec0 - sc0) & " Ft."
        End If


    End Sub

    Private Sub EndCut_Validating(sender As Object, e As CancelEventArgs) Handles EndCut.Validating
        Dim sc0 As Single = Val(StartCut.Text)
        Dim ec0 As Single = Val(EndCut.Text)
        If isTop = True Then
            BarL.Text = "Bar Length =" & strs33(CSng(Br.l(i - 1) - sc0 + ec0)) & " Ft."
        Else

            BarL.Text = "Bar Length =" & strs33(ec0 - sc0) & " Ft."
        End If
    End Sub
End Class

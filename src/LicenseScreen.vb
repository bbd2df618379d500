''' <summary>
''' Collects a user name and an 11-digit key split over three boxes, moving focus forward as each
''' box fills, and checks the key against a number derived from the name's characters and the
''' compile version. A match stores the name and the dashed key in My.Settings. Cancelling or a
''' mismatch stores an empty key and the demonstration user name. On load, a stored key is split
''' back into the boxes.
''' </summary>
Public Class LicenseScreen

    Friend Sub CancelLicense_Click(sender As Object, e As EventArgs) Handles Cancel.Click

        ' An empty key is what Form6_Load tests, so the boxes stay blank the next time the form
        ' opens.
        My.Settings.KeyCode = ""
        My.Settings.UserName = "DEMONSTRATION MODE - NOT LICENSED FOR USE"
        MainForm.Licensename.Text = My.Settings.UserName
        Me.Close()

    End Sub

    Private Sub KeyCode1_TextChanged(sender As Object, e As EventArgs) Handles KeyCode1.TextChanged

        ' Focus moves on when the boxes reach their 4, 3 and 4 digit lengths, which match the
        ' segments Form6_Load cuts out.
        If Len(KeyCode1.Text) = 4 Then

            KeyCode2.Select()

        End If

    End Sub

    Private Sub KeyCode2_TextChanged(sender As Object, e As EventArgs) Handles KeyCode2.TextChanged

        If Len(KeyCode2.Text) = 3 Then

            KeyCode3.Select()

        End If

    End Sub

    Private Sub KeyCode3_TextChanged(sender As Object, e As EventArgs) Handles KeyCode3.TextChanged

        If Len(KeyCode3.Text) = 4 Then

            LicenseButton.Select()

        End If

    End Sub

    Friend Sub LicenseButton_Click(sender As Object, e As EventArgs) Handles LicenseButton.Click

        Dim multfactor As String
        Dim checksum As Long
        Dim checksum100000 As Long
        Dim counter As Long
        Dim counter2 As Long
        Dim versionnumber As Integer
        versionnumber = My.Settings.CompileVersion

        Try
            'check for User Name input code
            If Not UserName.Text = "" Then
                checksum = 0

                ' Character codes are summed, so names made of the same letters in any order give
                ' the same checksum.
                For counter = 1 To Len(UserName.Text)
                    multfactor = Mid(UserName.Text, counter, 1)
                    checksum = checksum + Asc(multfactor)
                Next counter
                checksum = checksum + versionnumber
                checksum100000 = checksum
                counter2 = 0
                ' Each pass grows the value from the saved base. For example, with a base of 500,
                ' the first pass gives 1*500+500=1000 and then 1000*10+500=10500. The loop stops
                ' once the value has at least 11 digits.
                Do While Not checksum >= 10000000000
                    counter2 = counter2 + 1

                    checksum = counter2 * checksum + checksum100000
                    checksum = checksum * 10 + checksum100000
                Loop
                checksum = checksum + checksum100000

                ' The three boxes are joined without dashes and read as one number.
                If Not CLng(Val(KeyCode1.Text & KeyCode2.Text & KeyCode3.Text)) = checksum Then
                    MessageBox.Show("User Name and Key Code do not Correspond to a Valid License Combination.  Please Enter the Exact Values Provided.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    My.Settings.KeyCode = ""
                    My.Settings.UserName = "DEMONSTRATION MODE - NOT LICENSED FOR USE"
                    UserName.Select()
                Else
                    ' The dashes put the segments at positions 1, 6 and 10, which Form6_Load
                    ' relies on.
                    My.Settings.KeyCode = KeyCode1.Text & "-" & KeyCode2.Text & "-" & KeyCode3.Text
                    My.Settings.UserName = UserName.Text
                    Me.Close()
                End If
            Else
                MessageBox.Show("Please Enter User Name.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                UserName.Select()
            End If
        Catch
            ' Any exception ends in this generic message and leaves the settings unchanged. One
            ' example is a key too large for CLng.
            MessageBox.Show("An Error Occurred During License Approval.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only a non-empty key refills the fields, and a non-empty key is written only by a
        ' successful approval.
        If My.Settings.KeyCode <> "" Then

            UserName.Text = My.Settings.UserName
            KeyCode1.Text = Mid(My.Settings.KeyCode, 1, 4)
            KeyCode2.Text = Mid(My.Settings.KeyCode, 6, 3)
            KeyCode3.Text = Mid(My.Settings.KeyCode, 10, 4)
        End If
    End Sub
End Class

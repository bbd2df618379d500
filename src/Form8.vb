' Lets the user choose a source and a target for copying or mirroring a reinforcing bar layout, by
' support for top bars or by span for bottom bars. IsCopy must be set before the form loads: -1
' selects copy and any other value selects mirror, which decides the title, the labels and how
' Br.l entries are compared. The CheckedChanged handlers set the counter ranges, Ok_Click checks
' the choice and asks for confirmation, and DialogReturnFlag gives 1 for a confirmed OK and -1 for
' Cancel.
Imports System.Windows.Forms

Public Class Form8

    Public DialogReturnFlag As Integer
    Public IsCopy As Integer


    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' BottomBars is set before TopBars, so when both changes raise CheckedChanged the TopBars
        ' handler runs last and its support-based ranges are what the user sees first.
        BottomBars.Checked = True
        TopBars.Checked = True
        If IsCopy = -1 Then
            'Doing a Copy
            Me.Text = "Copy Reinforcing Bar Layout"
        Else
            Me.Text = "Mirror Reinforcing Bar Layout"
        End If
    End Sub

    Private Sub Ok_Click(sender As Object, e As EventArgs) Handles Ok.Click
        Dim temp As Integer
        Dim From As Integer
        Dim Located As Integer

        From = Convert.ToInt32(FromHere.Value)
        Located = Convert.ToInt32(ToHere.Value)

        ' Identical source and target are rejected before any Br.l lookup, and the form stays
        ' open.
        If From = Located Then
            MessageBox.Show("The (To) and (From) Values Cannot be the Same", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' Top bars compare Br.l at From - 1 and From, and report an error when either side
        ' differs. Bottom bars compare only Br.l at From. Mirror compares the pairs crosswise.
        If IsCopy = -1 Then
            'Doing a Copy
            If TopBars.Checked Then
                'Doing Top Bars
                'Check if Span Lengths Match
                If Br.l(From - 1) <> Br.l(Located - 1) Or Br.l(From) <> Br.l(Located) Then
                    ' From - 1 and Located - 1 stay at 1 or more because the top-bar counters have
                    ' a minimum of 2.
                    MessageBox.Show("Span Lengths to Copy Must Match", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            Else
                'Doing Bottom Bars
                'Check if Span Lengths Match
                If Br.l(From) <> Br.l(Located) Then
                    MessageBox.Show("Span Lengths to Copy Must Match", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

        Else
            'Doing Mirror
            If TopBars.Checked Then
                'Doing Top Bars
                'Check if Span Lengths Match
                If Br.l(From - 1) <> Br.l(Located) Or Br.l(From) <> Br.l(Located - 1) Then
                    ' For example, mirroring from support 2 to support 4 requires Br.l(1) =
                    ' Br.l(4) and Br.l(2) = Br.l(3), so the entries on either side swap ends.
                    MessageBox.Show("Span Lengths to Mirror Must Match", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            Else
                'Doing Bottom Bars
                'Check if Span Lengths Match
                If Br.l(From) <> Br.l(Located) Then
                    ' Bottom bars compare the single entry at each chosen span against each other,
                    ' the same test in copy and mirror modes.
                    MessageBox.Show("Span Lengths to Mirror Must Match", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

        End If


        'Check User Wants this
        temp = MessageBox.Show("This will Overwrite the Reinforcing Layout. Do you Want to Continue?", "Overwrite Reinforcing Layout Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Answering No leaves the dialog open with DialogReturnFlag unchanged, so the user can
        ' pick other values or cancel.
        If temp = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        DialogReturnFlag = 1

        Me.Close()

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        DialogReturnFlag = -1
        Me.Close()
    End Sub

    Private Sub TopBars_CheckedChanged(sender As Object, e As EventArgs) Handles TopBars.CheckedChanged

        ' Only the newly checked option reconfigures the counters; the unchecking event is
        ' ignored.
        If TopBars.Checked = True Then

            If IsCopy = -1 Then
                'Doing a Copy
                FromLabel.Text = "Copy From Support"
                ToLabel.Text = "Copy To Support"

                ' Top bars are chosen by support from 2 up, and both counters are reset so a value
                ' left from span mode cannot carry over.
                FromHere.Minimum = 2
                FromHere.Value = 2
                FromHere.Maximum = Br.nspans

                ToHere.Minimum = 2
                ToHere.Value = 2
                ToHere.Maximum = Br.nspans
            Else
                FromLabel.Text = "Mirror From Support"
                ToLabel.Text = "Mirror To Support"

                FromHere.Minimum = 2
                FromHere.Value = 2
                FromHere.Maximum = Br.nspans

                ToHere.Minimum = 2
                ToHere.Value = 2
                ToHere.Maximum = Br.nspans
            End If

        End If

    End Sub

    Private Sub BottomBars_CheckedChanged(sender As Object, e As EventArgs) Handles BottomBars.CheckedChanged

        If BottomBars.Checked = True Then

            If IsCopy = -1 Then
                'Doing a Copy
                FromLabel.Text = "Copy From Span"
                ToLabel.Text = "Copy To Span"

                ' Bottom bars are chosen by span, from 1 to Br.nspans, with both counters reset to
                ' 1.
                FromHere.Minimum = 1
                FromHere.Value = 1
                FromHere.Maximum = Br.nspans

                ToHere.Minimum = 1
                ToHere.Value = 1
                ToHere.Maximum = Br.nspans
            Else
                FromLabel.Text = "Mirror From Span"
                ToLabel.Text = "Mirror To Span"

                FromHere.Minimum = 1
                FromHere.Value = 1
                FromHere.Maximum = Br.nspans

                ToHere.Minimum = 1
                ToHere.Value = 1
                ToHere.Maximum = Br.nspans
            End If

        End If


    End Sub

End Class

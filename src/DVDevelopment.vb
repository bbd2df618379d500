''' <summary>
''' Edits four development/splice option flags and a table of development and splice lengths for bar
''' sizes #4 to #11. On load, the flags come from My.Settings into the fields and checkboxes, and
''' the grid is filled from LdSplice. The CheckedChanged handlers keep the fields in step with the
''' checkboxes. Button3 can copy the same grid range from MainForm's table after the user confirms.
''' Button1 writes the flags and grid back to My.Settings and LdSplice before closing, while Button2
''' closes without writing anything.
''' </summary>
Public Class DVDevelopment
    Public UserDevelopment As Boolean
    Public LdBarEnd As Boolean
    Public TopSpliceA As Boolean
    Public BotSpliceA As Boolean
    Private Sub DVDevelopment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UserDevelopment = My.Settings.UserDevelopment
        LdBarEnd = My.Settings.LdBarEnd
        TopSpliceA = My.Settings.TopSpliceA
        BotSpliceA = My.Settings.BotSpliceA
        If UserDevelopment = True Then
            UserLdSplice.Checked = True
        Else
            UserLdSplice.Checked = False
        End If
        If LdBarEnd = True Then
            CutBarLdfromEnd.Checked = True
        Else
            CutBarLdfromEnd.Checked = False
        End If
        If TopSpliceA = True Then
            TopSpliceClassA.Checked = True
        Else
            TopSpliceClassA.Checked = False
        End If
        If BotSpliceA = True Then
            BotSpliceClassA.Checked = True
        Else
            BotSpliceClassA.Checked = False
        End If

        ' Bar sizes 4 to 11 fill grid rows 0 to 7; the designer defines the columns only, so the
        ' rows are added here. LdSplice columns 0 to 3 go into cells 1 to 4, after the bar size cell.
        For i = 4 To 11
            LdSpliceTable.Rows.Add("#" & i)
        Next
        For i = 4 To 11
            LdSpliceTable.Rows(i - 4).Cells(1).Value = LdSplice(i, 0).ToString
            LdSpliceTable.Rows(i - 4).Cells(2).Value = LdSplice(i, 1).ToString
            LdSpliceTable.Rows(i - 4).Cells(3).Value = LdSplice(i, 2).ToString
            LdSpliceTable.Rows(i - 4).Cells(4).Value = LdSplice(i, 3).ToString
        Next
        LdSpliceTable.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Reads UserLdSplice rather than its own control, so a change on either control of the pair
    ''' sets UserDevelopment from the same checkbox.
    ''' </summary>
    Private Sub CalcLdSplice_CheckedChanged(sender As Object, e As EventArgs) Handles CalcLdSplice.CheckedChanged
        If UserLdSplice.Checked = True Then
            UserDevelopment = True
        Else
            UserDevelopment = False
        End If
    End Sub
    Private Sub UserLdSplice_CheckedChanged(sender As Object, e As EventArgs) Handles UserLdSplice.CheckedChanged
        If UserLdSplice.Checked = True Then
            UserDevelopment = True
        Else
            UserDevelopment = False
        End If
    End Sub
    Private Sub CutBarLdfromEnd_CheckedChanged(sender As Object, e As EventArgs) Handles CutBarLdfromEnd.CheckedChanged
        If CutBarLdfromEnd.Checked = True Then
            LdBarEnd = True
        Else
            LdBarEnd = False
        End If
    End Sub
    ''' <summary>
    ''' Like the CutBarLdfromEnd handler, this takes LdBarEnd from CutBarLdfromEnd's state, so both
    ''' controls give the same result.
    ''' </summary>
    Private Sub CutBarLdfromExt_CheckedChanged(sender As Object, e As EventArgs) Handles CutBarLdfromExt.CheckedChanged
        If CutBarLdfromEnd.Checked = True Then
            LdBarEnd = True
        Else
            LdBarEnd = False
        End If
    End Sub
    Private Sub TopSpliceClassA_CheckedChanged(sender As Object, e As EventArgs) Handles TopSpliceClassA.CheckedChanged
        If TopSpliceClassA.Checked = True Then
            TopSpliceA = True
        Else
            TopSpliceA = False
        End If
    End Sub
    ''' <summary>
    ''' Takes TopSpliceA from TopSpliceClassA's state, so a change on either control gives the same
    ''' value.
    ''' </summary>
    Private Sub TopClassTypeB_CheckedChanged(sender As Object, e As EventArgs) Handles TopClassTypeB.CheckedChanged
        If TopSpliceClassA.Checked = True Then
            TopSpliceA = True
        Else
            TopSpliceA = False
        End If
    End Sub
    Private Sub BotSpliceClassA_CheckedChanged(sender As Object, e As EventArgs) Handles BotSpliceClassA.CheckedChanged
        If BotSpliceClassA.Checked = True Then
            BotSpliceA = True
        Else
            BotSpliceA = False
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim result = MessageBox.Show("Do You Want To Overwrite Default Values Table", "User Defined Development/Splice Table Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Answering No returns before any cell is touched, leaving the grid as loaded.
        If result = Windows.Forms.DialogResult.No Then Exit Sub
        ' Rows 0 to 7 and cells 1 to 4 match the layout built on load, so each value lands in the
        ' same bar size and column position in both grids.
        For i = 4 To 11
            For j = 1 To 4
                LdSpliceTable.Rows((i - 4)).Cells(j).Value = MainForm.LdSpliceTable.Rows(i - 4).Cells(j).Value
            Next
        Next
    End Sub


    ''' <summary>
    ''' The flags and the grid are all written inside one Try. Any exception shows the warning and
    ''' leaves the remaining steps undone, but the form still closes afterwards.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim TableString As String = ""
            My.Settings.UserDevelopment = UserDevelopment
            My.Settings.LdBarEnd = LdBarEnd
            My.Settings.TopSpliceA = TopSpliceA
            My.Settings.BotSpliceA = BotSpliceA
            ' Walks the grid row by row. The 8 rows times 4 cells give 32 values, and each value
            ' is followed by a Chr(1), so the string holds 32 separators.
            For i = 4 To 11
                For j = 1 To 4
                    TableString += LdSpliceTable.Rows(i - 4).Cells(j).Value + Chr(1) 'Chr(1) Used To Denote End of Point
                    ' Val reads the leading number in the cell text, so "12.5" stores 12.5 and
                    ' text with no leading digits stores 0.
                    LdSplice(i, j - 1) = Val(LdSpliceTable.Rows(i - 4).Cells(j).Value)
                Next
            Next
            My.Settings.LdSpliceTable = TableString
        Catch
            MessageBox.Show("User Defined Development and Splice Table Database Error Occurred.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closes without touching My.Settings, so checkbox changes made in this session reach only
        ' this form's fields.
        Me.Close()
    End Sub
End Class

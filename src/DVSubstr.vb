''' <summary>
''' Edits the stored substructure defaults: on load it copies My.Settings values into the public
''' fields and shows them in the text boxes, radio buttons and check box. Each text box's Validating
''' handler parses its entry into the matching field and rewrites the box, while the radio buttons
''' and the check box update IsCap and BRUseDynamic as they change. Button1 range-checks the fields,
''' writes all of them back to My.Settings and closes. Button2 closes without writing the fields,
''' restoring only UsePileDynamic from the copy kept at load.
''' </summary>
Public Class DVSubstr
    Public IsCap As Boolean
    Public BRUseDynamic As Boolean
    ''' <summary>
    ''' Copy of UsePileDynamic taken in DVSubstr_Load, kept so Button2 can put the setting back.
    ''' </summary>
    Private UseDynamicAtLoad As Boolean
    Public Bpos As Single
    Public Bneg As Single
    Public MinOH As Single
    Public Tcentroid As Single
    Public Bcentroid As Single
    Public CapDrop As Single
    Public PavementDL As Single


    ''' <summary>
    ''' Accepts the dialog. By default the focused box's Validating handler runs when the button
    ''' takes focus, so the last edit is already in its field when these checks run.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Code to ensure that default values are not massive finalize the default value settings
        If (Tcentroid < 2) Or (Tcentroid > 12) Then
            MessageBox.Show("Default Top Steel Centroid Must be Between 2 Inches and 12 Inches", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox28.Select()
            Exit Sub
        End If
        If (Bcentroid < 2) Or (Bcentroid > 12) Then
            MessageBox.Show("Default Bottom Steel Centroid Must be Between 2 Inches and 12 Inches", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox29.Select()
            Exit Sub
        End If
        ' Bpos is the top width and Bneg the bottom width, matching how the save below pairs them
        ' with TopWidth and BottomWidth.
        If (Bpos < 12) Or (Bpos > 60) Then
            MessageBox.Show("Default Top Width Must be Between 12 and 60 Inches", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox27.Select()
            Exit Sub
        End If
        If (Bneg < 12) Or (Bneg > 60) Then
            MessageBox.Show("Default Bottom Width Must be Between 12 and 60 Inches", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox30.Select()
            Exit Sub
        End If
        If (CapDrop < 6) Or (CapDrop > 300) Then
            MessageBox.Show("Default Cap Drop Must be Between 6 and 300 Inches", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox31.Select()
            Exit Sub
        End If
        ' Zero is allowed here. An entry Val could not read becomes 0, which passes this check but
        ' fails every other range.
        If (PavementDL < 0) Or (PavementDL > 20) Then
            MessageBox.Show("Default Pavement Dead Load Must be Between 0 and 20 Klf", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox32.Select()
            Exit Sub
        End If
        If (MinOH < 0.5) Or (MinOH > 5) Then
            MessageBox.Show("Default Minimum Overhang Must be Between 0.5 and 5 Ft.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox33.Select()
            Exit Sub
        End If
        'Save changes in settings
        My.Settings.BotCentroid = Bcentroid
        ' Every setting is assigned only after all seven checks pass, so a failed check leaves
        ' My.Settings as it was.
        My.Settings.TopCentroid = Tcentroid
        My.Settings.BottomWidth = Bneg
        My.Settings.TopWidth = Bpos
        My.Settings.CapDrop = CapDrop
        My.Settings.PavementDL = PavementDL
        My.Settings.MinOH = MinOH
        My.Settings.IsCapType = IsCap
        My.Settings.UsePileDynamic = BRUseDynamic
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' None of the working fields is written to My.Settings on this path. UsePileDynamic, which the
        ' UseDynamic binding wrote while the box was toggled, is put back.
        My.Settings.UsePileDynamic = UseDynamicAtLoad
        Me.Close()
    End Sub

    Private Sub DVSubstr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Page Load
        Bcentroid = My.Settings.BotCentroid
        Tcentroid = My.Settings.TopCentroid
        Bneg = My.Settings.BottomWidth
        Bpos = My.Settings.TopWidth
        CapDrop = My.Settings.CapDrop
        PavementDL = My.Settings.PavementDL
        MinOH = My.Settings.MinOH
        IsCap = My.Settings.IsCapType
        BRUseDynamic = My.Settings.UsePileDynamic
        ' Taken before UseDynamic.Checked is set on the next line. Setting Checked raises
        ' UseDynamic_CheckedChanged, which rewrites BRUseDynamic but not this copy.
        UseDynamicAtLoad = BRUseDynamic
        If BRUseDynamic = True Then UseDynamic.Checked = True Else UseDynamic.Checked = False
        'Set Default Values in Substructure Window
        TextBox27.Text = Str(Bpos)
        TextBox28.Text = Str(Tcentroid)
        TextBox30.Text = Str(Bneg)
        TextBox29.Text = Str(Bcentroid)
        TextBox31.Text = Str(CapDrop)
        TextBox32.Text = Str(PavementDL)
        TextBox33.Text = Str(MinOH)
        ' Only one radio button is set here. Setting Checked raises that button's CheckedChanged
        ' handler, which writes IsCap again.
        If IsCap Then CapType.Checked = True Else WallType.Checked = True
    End Sub

    Private Sub CapType_CheckedChanged(sender As Object, e As EventArgs) Handles CapType.CheckedChanged
        'Code for Cap Support Type
        Try
            ' Sets IsCap to True on any change of CapType.Checked, without reading the new Checked
            ' state.
            IsCap = True
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub WallType_CheckedChanged(sender As Object, e As EventArgs) Handles WallType.CheckedChanged
        'Code for Wall Support Type
        Try
            ' Sets IsCap to False on any change of WallType.Checked, without reading the new
            ' Checked state.
            IsCap = False
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub TextBox27_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox27.Validating
        'Set Default Values in Substructure Window
        Try
            ' Val reads the leading number and ignores the rest, so "24in" gives 24 and "abc"
            ' gives 0, and the Double it returns is narrowed to Single. Rewriting the box with Str
            ' shows the value actually stored. e.Cancel is never set, so focus can leave with any
            ' value; ranges are enforced only in Button1_Click.
            Bpos = Val(TextBox27.Text)
            TextBox27.Text = Str(Bpos)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox27.Select()
        End Try
    End Sub

    Private Sub TextBox28_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox28.Validating
        'Set Default Values in Substructure Window
        Try
            Tcentroid = Val(TextBox28.Text)
            TextBox28.Text = Str(Tcentroid)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox28.Select()
        End Try
    End Sub

    Private Sub TextBox29_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox29.Validating
        'Set Default Values in Substructure Window
        Try
            ' Same parse and rewrite as TextBox27, for the bottom steel centroid. An out-of-range
            ' value stays in Bcentroid until Button1 rejects it.
            Bcentroid = Val(TextBox29.Text)
            TextBox29.Text = Str(Bcentroid)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox29.Select()
        End Try
    End Sub

    Private Sub TextBox30_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox30.Validating
        'Set Default Values in Substructure Window
        Try
            ' Bneg is only limited to 12 through 60 inches when Button1 is clicked; here any
            ' number is kept.
            Bneg = Val(TextBox30.Text)
            TextBox30.Text = Str(Bneg)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox30.Select()
        End Try
    End Sub

    Private Sub TextBox31_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox31.Validating
        'Set Default Values in Substructure Window
        Try
            ' A cap drop of 5 is stored here but stops the save in Button1, whose lower bound is
            ' 6.
            CapDrop = Val(TextBox31.Text)
            TextBox31.Text = Str(CapDrop)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox31.Select()
        End Try
    End Sub

    Private Sub TextBox32_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox32.Validating
        'Set Default Values in Substructure Window
        Try
            ' A negative load is accepted here and only rejected when Button1 checks PavementDL
            ' against 0.
            PavementDL = Val(TextBox32.Text)
            TextBox32.Text = Str(PavementDL)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox32.Select()
        End Try
    End Sub

    Private Sub TextBox33_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox33.Validating
        'Set Default Values in Substructure Window
        Try
            ' MinOH is in feet, unlike the inch values above. An entry of 0.5 is shown back as "
            ' .5", because Str drops the leading zero.
            MinOH = Val(TextBox33.Text)
            TextBox33.Text = Str(MinOH)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox33.Select()
        End Try
    End Sub

    Private Sub UseDynamic_CheckedChanged(sender As Object, e As EventArgs) Handles UseDynamic.CheckedChanged
        'Dynamic load allowance changes
        Try
            ' Mirrors the box into BRUseDynamic, which Button1 saves and Button2 discards in
            ' favour of UseDynamicAtLoad.
            BRUseDynamic = UseDynamic.Checked
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class

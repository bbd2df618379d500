''' <summary>
''' A form for editing bridge and roadway widths, lane count, skew, clear covers, tire wear depth
''' and top/bottom exposure factors, all kept in application settings. On load, each setting is
''' copied into a public Single field and shown in its own text box. Each box's Validating handler
''' parses the entry back into that field, so the fields always hold the latest accepted entries.
''' Button1 checks the fields in a fixed order and, only if all checks pass, writes them back to
''' My.Settings and closes. Button2 closes without touching the settings.
''' </summary>
Public Class DVBridgeData

    ''' <summary>
    ''' Working copies of the settings, shared by the load, validating and OK handlers; they change
    ''' as soon as a box loses focus, before any limit check runs.
    ''' </summary>
    Public Rwidth, Bwidth, NL, skew, ucc, lcc, twd As Single
    Public TExposureFactor, BExposureFactor As Single

    Private Sub DVBridgeData_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    Bwidth = My.Settings.Bwidth
    Rwidth = My.Settings.Rwidth
    ' NL is stored in settings as text, so it is converted here and converted back with CStr when
    ' saved.
    NL = CSng(My.Settings.NL)
    skew = My.Settings.Skew
    ucc = My.Settings.ucc
    lcc = My.Settings.lcc
    twd = My.Settings.twd
    TExposureFactor = My.Settings.TExposureFactor
    BExposureFactor = My.Settings.BExposureFactor


        ' Str puts a leading space before non-negative numbers, so a width of 40 shows as " 40".
        TextBox17.Text = Str(My.Settings.Bwidth)
        TextBox18.Text = Str(My.Settings.Rwidth)
        TextBox22.Text = Str(My.Settings.NL)
        TextBox16.Text = Str(My.Settings.Skew)
        TextBox13.Text = Str(My.Settings.ucc)
        TextBox12.Text = Str(My.Settings.lcc)
        TextBox11.Text = Str(My.Settings.twd)
        TextBox24.Text = Str(My.Settings.TExposureFactor)
        TextBox25.Text = Str(My.Settings.BExposureFactor)
        ' Mono moves a label anchored neither top nor bottom up at every layout of its group box,
        ' and Label191's text follows the roadway width.
        Label191.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        ' Int truncates the quotient, so a roadway of 40 gives Int(3.33) = 3 and a roadway of 47.9
        ' also gives 3; the same expression drives the lane prompts in Button1_Click.
        Label191.Text = "Design Lanes (Road/12=" & stri2(Int(Rwidth / 12)) & "):"

    End Sub

    Private Sub TextBox17_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox17.Validating
    Try
        ' Val reads only the leading numeric part and yields 0 for text with no number, so "30 ft"
        ' becomes 30 and "abc" becomes 0; the rewrite on the next line shows the user which value
        ' was taken.
        Bwidth = Val(TextBox17.Text)
        TextBox17.Text = Str(Bwidth)
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox17.Select()
    End Try

    End Sub

    Private Sub TextBox18_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox18.Validating
    Try
        Rwidth = Val(TextBox18.Text)
        TextBox18.Text = Str(Rwidth)
        ' Refreshes the lane hint as soon as the roadway width changes, so the label matches the
        ' Int(Rwidth / 12) value that Button1_Click compares NL against.
        Label191.Text = "Design Lanes (Road/12=" & stri2(Int(Rwidth / 12)) & "):"
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox18.Select()
    End Try

    End Sub

    Private Sub TextBox22_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox22.Validating
    Try
        ' A fractional lane count such as 2.5 is kept as is; only the 1 to 10 range is enforced
        ' later, in Button1_Click.
        NL = Val(TextBox22.Text)
        TextBox22.Text = Str(NL)
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox22.Select()
    End Try
    End Sub


    Private Sub TextBox16_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox16.Validating
    Try
        skew = Val(TextBox16.Text)
        TextBox16.Text = Str(skew)
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox16.Select()
    End Try

    End Sub

    Private Sub TextBox13_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox13.Validating
    Try
        ucc = Val(TextBox13.Text)
        TextBox13.Text = Str(ucc)
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox13.Select()
    End Try

    End Sub

    Private Sub TextBox12_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox12.Validating
    Try
        lcc = Val(TextBox12.Text)
        TextBox12.Text = Str(lcc)
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox12.Select()
    End Try

    End Sub

    Private Sub TextBox11_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox11.Validating
    Try
        twd = Val(TextBox11.Text)
        TextBox11.Text = Str(twd)
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox11.Select()
    End Try

    End Sub

    Private Sub TextBox24_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox24.Validating
    Try
        TExposureFactor = Val(TextBox24.Text)
        TextBox24.Text = Str(TExposureFactor)
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox24.Select()
    End Try

    End Sub

    Private Sub TextBox25_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox25.Validating
    Try
        BExposureFactor = Val(TextBox25.Text)
        TextBox25.Text = Str(BExposureFactor)
    Catch
        MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        TextBox25.Select()
    End Try

    End Sub

    ''' <summary>
    ''' Checks run in this order, and the first failure or declined Yes/No prompt exits with focus
    ''' on the offending box. Nothing reaches My.Settings unless every check passes, so a partly
    ''' valid set is never saved.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ' This comparison runs before the range checks, so a bridge width of 10 with a roadway of
        ' 40 reports the width-versus-roadway message rather than the 12 to 120 limit.
        If Bwidth < Rwidth Then
            MessageBox.Show("Bridge Width must at Least Equal the Roadway Width", "Bridge Width Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox17.Select()
            Exit Sub
        End If

        If Bwidth < 12 Or Bwidth > 120 Then
            MessageBox.Show("Bridge Width Must be Between 12 and 120 Feet", "Bridge Width Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox17.Select()
            Exit Sub
        End If
        If Rwidth < 12 Or Rwidth > 120 Then
            MessageBox.Show("Roadway Width Must be Between 12 and 120 Feet", "Roadway Width Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox18.Select()
            Exit Sub
        End If
        If NL < 1 Or NL > 10 Then
            MessageBox.Show("# of Lanes Must be Between 1 and 10", "# of Lanes Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox22.Select()
            Exit Sub
        End If

        ' Soft check against the truncated quotient. With a 40 ft roadway, Int(40 / 12) = 3: NL =
        ' 2 triggers this prompt, NL = 4 triggers the next one, and NL = 3 triggers neither. The
        ' two prompts exclude each other, so at most one appears.
        If NL < Int(Rwidth / 12) Then
            Dim result = MessageBox.Show("# of Lanes is Less Than Roadway / 12, Continue Anyway?", "# of Lanes Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                TextBox22.Select()
                Exit Sub
            End If
        End If

        If NL > Int(Rwidth / 12) Then
            Dim result = MessageBox.Show("# of Lanes Exceeds Than Roadway / 12, Continue Anyway?", "# of Lanes Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                TextBox22.Select()
                Exit Sub
            End If
        End If

        If skew < 0 Or skew > 45 Then
            MessageBox.Show("Skew Must be Between 0 and 45 Degrees", "Skew Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox16.Select()
            Exit Sub
        End If

        If ucc < 0.5 Or ucc > 5 Then
            MessageBox.Show("Upper Clear Cover Must be Between 0.5 and 5 Inches", "Cover Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox13.Select()
            Exit Sub
        End If
        If lcc < 0.5 Or lcc > 5 Then
            MessageBox.Show("Lower Clear Cover Must be Between 0.5 and 5 Inches", "Cover Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox12.Select()
            Exit Sub
        End If

        ' The bounds are inclusive, so a tire wear depth equal to the upper clear cover, or zero,
        ' is accepted.
        If twd < 0 Or twd > ucc Then
            MessageBox.Show("Tire Wear Depth Must be Less than the Upper Clear Cover", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox11.Select()
            Exit Sub
        End If

        ' The hard 0.5 to 2.0 limit is tested before the advisory check below, so the Yes/No
        ' prompt only appears for in-range values.
        If TExposureFactor < 0.5 Or TExposureFactor > 2 Then
            MessageBox.Show("Exposure Factor Must be Between 0.5 and 2.0", "Top Exposure Factor Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox24.Select()
            Exit Sub
        End If
        ' Exact equality works because 0.75 and 1 are represented exactly as Single; any other
        ' value, such as 0.8, asks for confirmation.
        If TExposureFactor <> 0.75 And TExposureFactor <> 1 Then
            Dim result = MessageBox.Show("Typically Values are 1.0 for Class 1 Exposure or 0.75 for Class 2 Exposure, Continue Anyway?", "Top Exposure Factor Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                TextBox24.Select()
                Exit Sub
            End If
        End If

        If BExposureFactor < 0.5 Or BExposureFactor > 2 Then
            MessageBox.Show("Exposure Factor Must be Between 0.5 and 2.0", "Bottom Exposure Factor Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox25.Select()
            Exit Sub
        End If
        ' Same advisory as for the top factor, checked independently, so the user may be prompted
        ' twice in a single click.
        If BExposureFactor <> 0.75 And BExposureFactor <> 1 Then
            Dim result = MessageBox.Show("Typically Values are 1.0 for Class 1 Exposure or 0.75 for Class 2 Exposure, Continue Anyway?", "Bottom Exposure Factor Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                TextBox25.Select()
                Exit Sub
            End If
        End If

        ' Reached only after every check above; the widths, skew, covers and factors are stored as
        ' numbers, and NL is stored back as text.
        My.Settings.Bwidth = Bwidth
        My.Settings.Rwidth = Rwidth
        My.Settings.NL = CStr(NL)
        My.Settings.Skew = skew
        My.Settings.ucc = ucc
        My.Settings.lcc = lcc
        My.Settings.twd = twd
        My.Settings.TExposureFactor = TExposureFactor
        My.Settings.BExposureFactor = BExposureFactor


        Me.Close()

    End Sub


    ''' <summary>
    ''' Closes without writing the fields to My.Settings, so edits made in the boxes are dropped,
    ''' and the next load shows the last saved values.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class

''' <summary>
''' Edits the railing, wearing-surface, line-load and edge-beam dead-load values kept in
''' My.Settings. The Load handler copies every setting into a public field and then fills the
''' controls from those fields. After that, each control's Validating, Scroll, SelectedIndexChanged
''' or CheckedChanged handler writes its value back into the matching field, so the fields are the
''' working copy while the form is open. Button1 range-checks the fields and copies them all into
''' My.Settings only when every check passes. Button2 closes without touching My.Settings.
''' </summary>
Public Class DVLoadSpec
    Public rail As Single
    ''' <summary>
    ''' Percent of the railing load put directly on the edge beam, taken from HScrollBar1; the other
    ''' 100 - RailBar percent is spread over the full bridge width.
    ''' </summary>
    Public RailBar As Integer
    Public fws As Single
    Public SVnum As Single
    Public IsFirstPass As Boolean
    Public ISLineLoad As Single
    ''' <summary>
    ''' Holds the selected index of ISLoadFactor, not a factor value, so it must stay a valid index
    ''' for that list's items when Load assigns it back; ESLF does the same for ESLoadFactor.
    ''' </summary>
    Public ISLF As Integer
    Public ISFullLoad As Boolean
    ''' <summary>
    ''' When True, Button1 skips the ISUserWidth range check; ESUseCalcW does the same for
    ''' ESUserWidth.
    ''' </summary>
    Public ISUseCalcW As Boolean
    Public ISUserWidth As Single
    Public ESLineLoad As Single
    Public ESLF As Integer
    Public ESFullLoad As Boolean
    Public ESUseCalcW As Boolean
    Public ESUserWidth As Single
    Public ESDL As Single
    ''' <summary>
    ''' Checks run in a fixed order and only the first failure is reported, with focus sent to that
    ''' field's box, so the user fixes one field per click. Each range is inclusive: a rail of
    ''' exactly 10000 passes while 10000.1 or -1 fails. Clicking the button normally moves focus and
    ''' raises Validating on the box being edited first, which is how its last entry reaches the
    ''' field before these checks.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If rail < 0 Or rail > 10000.0 Then
            MessageBox.Show("Railing Load Must be Less than 10,000 Plf", "Railing Load Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox15.Select()
            Exit Sub
        End If
        If fws < 0 Or fws > 1000.0 Then
            MessageBox.Show("Future Wearing Surface Must be Less than 1,000 Psf", "Future Wearing Surface Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox14.Select()
            Exit Sub
        End If

        If ISLineLoad < 0 Or ISLineLoad > 1000.0 Then
            MessageBox.Show("Unit Line Load Must be Less than 1,000 Psf", "Loading Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox39.Select()
            Exit Sub
        End If
        If ESLineLoad < 0 Or ESLineLoad > 1000.0 Then
            MessageBox.Show("Unit Line Load Must be Less than 1,000 Psf", "Loading Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox42.Select()
            Exit Sub
        End If
        ' A user width is checked only when the calculated width is switched off; with ISUseCalcW
        ' True even a stored width of 0 passes and is saved unchanged.
        If ISUseCalcW = False AndAlso (ISUserWidth < 1 Or ISUserWidth > 20.0) Then
            MessageBox.Show("Distribution Width Must be Between 1 and 20 Feet", "Distribution Width Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox44.Select()
            Exit Sub
        End If
        If ESUseCalcW = False AndAlso (ESUserWidth < 1 Or ESUserWidth > 20.0) Then
            MessageBox.Show("Distribution Width Must be Between 1 and 20 Feet", "Distribution Width Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox43.Select()
            Exit Sub
        End If
        If ESDL < 0 Or ESDL > 1000.0 Then
            MessageBox.Show("Edge Beam Unit Dead Load Must be Less than 1,000 Psf", "Loading Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox45.Select()
            Exit Sub
        End If

        ' Nothing is copied until every check above has passed, so a rejected click leaves
        ' My.Settings as it was.
        My.Settings.Rail = rail
        My.Settings.RailBar = RailBar
        My.Settings.fws = fws

        My.Settings.ISLine = ISLineLoad
        My.Settings.ISLF = ISLF
        My.Settings.ISFull = ISFullLoad
        My.Settings.UseCalcIS = ISUseCalcW
        My.Settings.UserISW = ISUserWidth

        My.Settings.ESLine = ESLineLoad
        My.Settings.ESLF = ESLF
        My.Settings.ESFull = ESFullLoad
        My.Settings.UseCalcES = ESUseCalcW
        My.Settings.UserESW = ESUserWidth

        My.Settings.ESDead = ESDL
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fields are filled from My.Settings before any control is set, because setting Checked or
    ''' SelectedIndex raises the change handlers below, which write the control state back into
    ''' these same fields.
    ''' </summary>
    Private Sub DVLoadSpec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rail = My.Settings.Rail
        RailBar = My.Settings.RailBar
        fws = My.Settings.fws

        ISLineLoad = My.Settings.ISLine
        ISLF = My.Settings.ISLF
        ISFullLoad = My.Settings.ISFull
        ISUseCalcW = My.Settings.UseCalcIS
        ISUserWidth = My.Settings.UserISW

        ESLineLoad = My.Settings.ESLine
        ESLF = My.Settings.ESLF
        ESFullLoad = My.Settings.ESFull
        ESUseCalcW = My.Settings.UseCalcES
        ESUserWidth = My.Settings.UserESW

        ESDL = My.Settings.ESDead

        TextBox15.Text = Str(rail)
        TextBox14.Text = Str(fws)

        ' Assigning Value in code does not raise the Scroll event, so the two labels are filled
        ' here directly rather than by HScrollBar1_Scroll.
        HScrollBar1.Value = RailBar
        BridgeRailLoad.Text = stri3(100 - RailBar) + "% of Rail Load Distributed over Full Bridge Width"
        EdgeRailLoad.Text = stri3(RailBar) + "% of Rail Load Applied Directly to Edge Beam"

        TextBox39.Text = Str(ISLineLoad)
        ISLoadFactor.SelectedIndex = ISLF
        If ISFullLoad = True Then
            ISSLFull.Checked = True
        Else
            ISSLPattern.Checked = True
        End If

        TextBox42.Text = Str(ESLineLoad)
        ESLoadFactor.SelectedIndex = ESLF
        If ESFullLoad = True Then
            ESSLFull.Checked = True
        Else
            ESSLPattern.Checked = True
        End If

        TextBox44.Text = Str(ISUserWidth)
        ' With the calculated width in use the user-width box is disabled but still shows the
        ' stored value.
        If ISUseCalcW Then
            RadioButton8.Checked = True
            TextBox44.Enabled = False
        Else
            RadioButton7.Checked = True
            TextBox44.Enabled = True
        End If

        TextBox43.Text = Str(ESUserWidth)
        If ESUseCalcW Then
            RadioButton10.Checked = True
            TextBox43.Enabled = False
        Else
            RadioButton9.Checked = True
            TextBox43.Enabled = True
        End If

        TextBox45.Text = Str(ESDL)

    End Sub
    ''' <summary>
    ''' Val reads only the leading numeric part, so "12ab" gives 12 and "abc" gives 0. Str then
    ''' rewrites the box as " 12", with the leading space Str adds for non-negative numbers. If Val
    ''' raises, the message is shown, the box is reselected and rail keeps its earlier value.
    ''' </summary>
    Private Sub TextBox15_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox15.Validating
        Try
            rail = Val(TextBox15.Text)
            TextBox15.Text = Str(rail)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox15.Select()
        End Try

    End Sub

    ''' <summary>
    ''' Example: moving the bar to 30 makes RailBar 30, so the labels report 70 percent over the
    ''' full width and 30 percent on the edge beam.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        RailBar = HScrollBar1.Value
        BridgeRailLoad.Text = stri3(100 - RailBar) + "% of Rail Load Distributed over Full Bridge Width"
        EdgeRailLoad.Text = stri3(RailBar) + "% of Rail Load Applied Directly to Edge Beam"
    End Sub

    Private Sub TextBox14_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox14.Validating
        Try
            fws = Val(TextBox14.Text)
            TextBox14.Text = Str(fws)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox14.Select()
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same parse-and-rewrite steps as TextBox15; the 0 to 1000 limit is applied only
    ''' later by Button1.
    ''' </summary>
    Private Sub TextBox39_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox39.Validating
        Try
            ISLineLoad = Val(TextBox39.Text)
            TextBox39.Text = Str(ISLineLoad)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox39.Select()
        End Try
    End Sub

    Private Sub TextBox42_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox42.Validating
        Try
            ESLineLoad = Val(TextBox42.Text)
            TextBox42.Text = Str(ESLineLoad)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox42.Select()
        End Try
    End Sub


    Private Sub ISLoadFactor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ISLoadFactor.SelectedIndexChanged
        ISLF = ISLoadFactor.SelectedIndex
    End Sub

    Private Sub ESLoadFactor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ESLoadFactor.SelectedIndexChanged
        ESLF = ESLoadFactor.SelectedIndex
    End Sub
    ''' <summary>
    ''' Both buttons of a pair raise CheckedChanged when the choice flips, so each handler acts only
    ''' when its own button ends up checked, and ISFullLoad is set once per change.
    ''' </summary>
    Private Sub ISSLFull_CheckedChanged(sender As Object, e As EventArgs) Handles ISSLFull.CheckedChanged
        If ISSLFull.Checked Then ISFullLoad = True
    End Sub

    Private Sub ISSLPattern_CheckedChanged(sender As Object, e As EventArgs) Handles ISSLPattern.CheckedChanged
        If ISSLPattern.Checked Then ISFullLoad = False
    End Sub

    Private Sub ESSLFull_CheckedChanged(sender As Object, e As EventArgs) Handles ESSLFull.CheckedChanged
        If ESSLFull.Checked Then ESFullLoad = True
    End Sub

    Private Sub ESSLPattern_CheckedChanged(sender As Object, e As EventArgs) Handles ESSLPattern.CheckedChanged
        If ESSLPattern.Checked Then ESFullLoad = False
    End Sub

    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton8.Checked Then
            ISUseCalcW = True
            TextBox44.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Switching to a user width enables the box and moves focus into it so a width can be typed;
    ''' this also happens during Load when RadioButton7 is checked there.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton7.Checked Then
            ISUseCalcW = False
            TextBox44.Enabled = True
            TextBox44.Select()
        End If
    End Sub

    Private Sub RadioButton10_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton10.CheckedChanged
        If RadioButton10.Checked Then
            ESUseCalcW = True
            TextBox43.Enabled = False
        End If
    End Sub

    Private Sub RadioButton9_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton9.CheckedChanged
        If RadioButton9.Checked Then
            ESUseCalcW = False
            TextBox43.Enabled = True
            TextBox43.Select()
        End If
    End Sub

    ''' <summary>
    ''' The 1 to 20 foot limit on this width is enforced only by Button1, and only while ESUseCalcW
    ''' is False.
    ''' </summary>
    Private Sub TextBox43_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox43.Validating
        Try
            ESUserWidth = Val(TextBox43.Text)
            TextBox43.Text = Str(ESUserWidth)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox43.Select()
        End Try
    End Sub

    Private Sub TextBox44_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox44.Validating
        Try
            ISUserWidth = Val(TextBox44.Text)
            TextBox44.Text = Str(ISUserWidth)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox44.Select()
        End Try
    End Sub

    ''' <summary>
    ''' The 0 through 1000 limit on ESDL is applied only when Button1 is clicked.
    ''' </summary>
    Private Sub TextBox45_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox45.Validating
        Try
            ESDL = Val(TextBox45.Text)
            TextBox45.Text = Str(ESDL)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox45.Select()
        End Try
    End Sub
End Class

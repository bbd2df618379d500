Public Class DVMaterials
    Public Fy As Single
    Public EpoxyTop As Boolean
    Public EpoxyBottom As Boolean
    Public Cuwt As Single
    Public Fc As Single
    Public EDO As Boolean
    Public ELO As Boolean
    Public Eds As Single
    Public Els As Single
    Private Sub DVMaterials_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'This Loads the default values for the Material screen
        Fy = My.Settings.Fy
        EpoxyBottom = My.Settings.BottomEpoxy
        EpoxyTop = My.Settings.TopEpoxy
        Cuwt = My.Settings.ConcUnitWt
        Fc = My.Settings.Fc
        EDO = My.Settings.Edo
        Eds = My.Settings.Eds
        ELO = My.Settings.Elo
        Els = My.Settings.Els
        ' The fields must be loaded from settings before the controls are set, because setting a
        ' check box or radio button runs its handler, which writes the field back from the
        ' control.
        TextBox10.Text = Str(Fy)
        TextBox38.Text = Str(Cuwt)
        TextBox19.Text = Str(Fc)
        TextBox20.Text = Str(Els)
        TextBox21.Text = Str(Eds)
        If EpoxyBottom = True Then
            BottomEpoxy.Checked = True
        Else
            BottomEpoxy.Checked = False
        End If
        If EpoxyTop = True Then
            TopEpoxy.Checked = True
        Else
            TopEpoxy.Checked = False
        End If
        ' Checking RadioButton2 runs its CheckedChanged handler, which sets ELO again and enables
        ' TextBox20. When ELO is False, the designer default keeps RadioButton1 checked and
        ' TextBox20 disabled.
        If ELO = True Then
            RadioButton2.Checked = True
        End If
        ' Same as above for the dead load option, with RadioButton4 and TextBox21.
        If EDO = True Then
            RadioButton4.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Checks the fields, not the box text. A field changes only in its box's Validating handler,
    ''' so a typed value counts only once focus has left that box. The first out-of-range value
    ''' shows a warning, puts focus back in its box and keeps the dialog open with nothing saved.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'This Saves the Default values for the Material Screen
        If ((Fy < 40) Or (Fy > 100)) Then
            MessageBox.Show("Fy Must be Between 40 and 100 ksi", "Steel Yield Strength Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox10.Select()
            Exit Sub
        End If
        If ((Cuwt < 0.135F) Or (Cuwt > 0.155F)) Then
            MessageBox.Show("Reinforced Concrete Unit Weight Must be Between 0.135 and 0.155 kcf", "Reinforced Concrete Unit Weight Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox38.Select()
            Exit Sub
        End If
        If ((Fc < 2.5) Or (Fc > 10)) Then
            MessageBox.Show("F'c Must be Between 2.5 and 10 ksi", "Concrete Strength Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox19.Select()
            Exit Sub
        End If
        ' The modulus is range-checked only when the user-defined option is chosen. Otherwise Els
        ' is still saved as it stands.
        If ((ELO = True) And (Els < 1000 Or Els > 8000)) Then
            MessageBox.Show("E Must be Between 1000 and 8000 Ksi", "Concrete Modulus Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox20.Select()
            Exit Sub
        End If
        If ((EDO = True) And (Eds < 1000 Or Eds > 8000)) Then
            MessageBox.Show("E Must be Between 1000 and 8000 Ksi", "Concrete Modulus Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox21.Select()
            Exit Sub
        End If
        ' Reached only after every range check above has passed.
        My.Settings.Fy = Fy
        My.Settings.BottomEpoxy = EpoxyBottom
        My.Settings.TopEpoxy = EpoxyTop
        My.Settings.ConcUnitWt = Cuwt
        My.Settings.Fc = Fc
        My.Settings.Edo = EDO
        My.Settings.Eds = Eds
        My.Settings.Elo = ELO
        My.Settings.Els = Els
        Close()
    End Sub
    Private Sub TextBox10_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox10.Validating
        'This is the validation function for entering the Steel Yeild Strength
        Try
            ' Val does not fail on bad text. It reads the leading number and gives 0 when there is
            ' none, e.g. "60ksi" gives 60 and "abc" gives 0, which the save check then rejects as
            ' under 40.
            Fy = Val(TextBox10.Text)
            ' Str writes the number back in plain form, with a leading space when it is not
            ' negative, e.g. " 60".
            TextBox10.Text = Str(Fy)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox10.Select()
        End Try
    End Sub
    Private Sub TopEpoxy_CheckedChanged(sender As Object, e As EventArgs) Handles TopEpoxy.CheckedChanged
        'This checks to see if Top bars are Epoxy Coated
        EpoxyTop = TopEpoxy.Checked
    End Sub
    Private Sub BottomEpoxy_CheckedChanged(sender As Object, e As EventArgs) Handles BottomEpoxy.CheckedChanged
        'This checks to see if Bottom bars are Epoxy Coated
        EpoxyBottom = BottomEpoxy.Checked
    End Sub
    Private Sub TextBox38_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox38.Validating
        'This is the validation function for entering the Concrete Unit Weight
        Try
            Cuwt = Val(TextBox38.Text)
            TextBox38.Text = Str(Cuwt)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox38.Select()
        End Try
    End Sub
    Private Sub TextBox19_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox19.Validating
        'This is the validation function for entering the Concrete Strength
        Try
            Fc = Val(TextBox19.Text)
            TextBox19.Text = Str(Fc)
            LabelEc.Text = "Calculated Concrete Modulus of Elasticity" + (strs50(Br.Ec) + " (Ksi)")
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox19.Select()
        End Try
    End Sub
    Private Sub TextBox20_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox20.Validating
        'This is the validation function for entering the Concrete Live Load Deflection
        Try
            Els = Val(TextBox20.Text)
            TextBox20.Text = Str(Els)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox20.Select()
        End Try
    End Sub
    Private Sub TextBox21_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox21.Validating
        'This is the validation function for entering the Concrete Dead Load Deflection
        Try
            Eds = Val(TextBox21.Text)
            TextBox21.Text = Str(Eds)
        Catch
            MessageBox.Show("Entry Error, Please Revise Entry", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox21.Select()
        End Try
    End Sub
    ''' <summary>
    ''' Switching options fires this on both buttons, so only the newly checked one changes the flag
    ''' and the box.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        'This turns on/off the edit ablility for the Concrete User Defined Option
        If (RadioButton1.Checked = True) Then
            ELO = False
            TextBox20.Enabled = False
        End If
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        'This turns on/off the edit ablility for the Concrete User Defined Option
        If (RadioButton2.Checked = True) Then
            ELO = True
            TextBox20.Enabled = True
            TextBox20.Select()
        End If
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        'This turns on/off the edit ablility for the Concrete User Defined Option
        If (RadioButton3.Checked = True) Then
            EDO = False
            TextBox21.Enabled = False
        End If
    End Sub
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        'This turns on/off the edit ablility for the Concrete User Defined Option
        If (RadioButton4.Checked = True) Then
            EDO = True
            TextBox21.Enabled = True
            TextBox21.Select()
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'This closes the form
        Close()
    End Sub
End Class

' Edits two parallel groups of load-application options, one for design (DE) and one for load
' rating (LR), stored in application settings. The Load handler copies each setting into a public
' BR_ field and then into its control. Each CheckedChanged handler mirrors its control back into
' the matching field, and the Validating handler parses the combined factor text. Button1 checks
' that factor's range before copying every field into the settings and closing. Button2 closes
' without that copy and only restores the Use_rfactor value captured at load.
Imports System.ComponentModel

Public Class DVLoadAppl
    ''' <summary>
    ''' Public fields that hold the current design choices, so other code can read them while the
    ''' form is open; they change on every click, not only on Button1.
    ''' </summary>
    Public BR_DE_HL93 As Boolean
    Public BR_DE_SV As Boolean
    Public BR_DE_ISLine As Boolean
    Public BR_DE_ESLine As Boolean
    Public BR_DE_NoESVehicle As Boolean
    Public BR_DE_ESDeadLine As Boolean
    Public BR_DE_Fatigue As Integer
    ''' <summary>
    ''' Integer rather than Boolean because it comes from CInt of a Boolean: -1 when checked, 0 when
    ''' not.
    ''' </summary>
    Public BR_DE_rFactor As Integer
    ''' <summary>
    ''' Snapshot of Use_rfactor taken at load, written back by Button2 so cancelling leaves that
    ''' setting as it was.
    ''' </summary>
    Private DE_rFactorAtLoad As Integer

    Public BR_LR_HL93 As Boolean
    Public BR_LR_SV As Boolean
    Public BR_LR_ISLine As Boolean
    Public BR_LR_ESLine As Boolean
    Public BR_LR_NoESVehicle As Boolean
    Public BR_LR_ESDeadLine As Boolean
    Public BR_LR_Fatigue As Integer
    Public BR_LR_FWS As Boolean
    Public BR_LR_rFactor As Integer
    ''' <summary>
    ''' Product entered in CombinedRatingFactor; Button1 accepts it only from 0.8 to 1.0.
    ''' </summary>
    Public BR_LR_PhiCPhis As Single
    Private Sub DVLoadAppl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load Design Values
        BR_DE_HL93 = My.MySettings.Default.DE_HL93
        ' Setting Checked here raises the CheckedChanged handler, which writes the same value back
        ' into the field, so the field and the control stay equal from the start.
        DE_HL93.Checked = BR_DE_HL93

        BR_DE_rFactor = CInt(My.MySettings.Default.Use_rfactor) 'Over SJC values considering Skew
        DE_rFactorAtLoad = BR_DE_rFactor
        ' Implicit Integer-to-Boolean conversion: any nonzero value, such as the -1 stored for
        ' True, checks the box, and 0 clears it.
        DE_rfactor.Checked = BR_DE_rFactor
        BR_DE_SV = My.MySettings.Default.DE_SV
        DE_SV.Checked = BR_DE_SV
        BR_DE_ISLine = My.MySettings.Default.DE_ISLine
        DE_ISLine.Checked = BR_DE_ISLine
        BR_DE_ESLine = My.MySettings.Default.DE_ESLine
        DE_ESLine.Checked = BR_DE_ESLine
        BR_DE_ESDeadLine = My.MySettings.Default.DE_ESDeadLine
        DE_ESDeadLine.Checked = BR_DE_ESDeadLine
        BR_DE_NoESVehicle = My.MySettings.Default.DE_NoESVehicle
        DE_NoESVehicle.Checked = BR_DE_NoESVehicle
        BR_DE_Fatigue = My.MySettings.Default.DE_Fatigue
        ' Maps the stored fatigue code to one radio button; with no Case Else, a code outside 0, 1
        ' or 2 leaves the buttons as the designer set them.
        Select Case BR_DE_Fatigue
            Case 0
                DE_NoFatigue.Checked = True
            Case 1
                DE_FatigueI.Checked = True
            Case 2
                DE_FatigueII.Checked = True
        End Select

        'Load Load Rating Values
        BR_LR_HL93 = My.MySettings.Default.LR_HL93
        LR_HL93.Checked = BR_LR_HL93
        BR_LR_rFactor = CInt(My.MySettings.Default.LR_rFactor)
        LR_Rfactor.Checked = BR_LR_rFactor
        BR_LR_SV = My.MySettings.Default.LR_SV
        LR_SV.Checked = BR_LR_SV
        BR_LR_ISLine = My.MySettings.Default.LR_ISLine
        LR_ISLine.Checked = BR_LR_ISLine
        BR_LR_ESLine = My.MySettings.Default.LR_ESLine
        LR_ESLine.Checked = BR_LR_ESLine
        BR_LR_ESDeadLine = My.MySettings.Default.LR_ESDeadLine
        LR_ESDeadLine.Checked = BR_LR_ESDeadLine
        BR_LR_NoESVehicle = My.MySettings.Default.LR_NoESVehicle
        LR_NoESVehicle.Checked = BR_LR_NoESVehicle
        BR_LR_Fatigue = My.MySettings.Default.LR_Fatigue
        BR_LR_FWS = My.MySettings.Default.LR_FWS
        LR_FWS.Checked = BR_LR_FWS
        BR_LR_PhiCPhis = My.MySettings.Default.LR_PhicPhis
        ' Str always uses a period as the decimal separator, matching Val in the Validating
        ' handler, so the text reads back the same in any culture; positive numbers get a leading
        ' space for the sign.
        CombinedRatingFactor.Text = Str(BR_LR_PhiCPhis)

        Select Case BR_LR_Fatigue
            Case 0
                LR_NoFatigue.Checked = True
            Case 1
                LR_FatigueI.Checked = True
            Case 2
                LR_FatigueII.Checked = True
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Checks the value last parsed by the Validating handler, and both ends are accepted.
        ' Example: 0.75 shows the warning and returns with focus on the text box and no setting
        ' changed; 0.9 goes on to the copy.
        If BR_LR_PhiCPhis < 0.8 Or BR_LR_PhiCPhis > 1 Then
            MessageBox.Show("The Condition Factor Times the" + " System Factor must be" + " between 0.8 and 1.0",
                            "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CombinedRatingFactor.Select()
            Return
        End If


        'Store values in Application Defaults
        My.MySettings.Default.DE_HL93 = BR_DE_HL93
        My.MySettings.Default.Use_rfactor = BR_DE_rFactor
        My.MySettings.Default.DE_SV = BR_DE_SV
        My.MySettings.Default.DE_ISLine = BR_DE_ISLine
        My.MySettings.Default.DE_ESLine = BR_DE_ESLine
        My.MySettings.Default.DE_ESDeadLine = BR_DE_ESDeadLine
        My.MySettings.Default.DE_NoESVehicle = BR_DE_NoESVehicle
        My.MySettings.Default.DE_Fatigue = BR_DE_Fatigue

        My.MySettings.Default.LR_HL93 = BR_LR_HL93
        My.MySettings.Default.LR_rFactor = BR_LR_rFactor
        My.MySettings.Default.LR_SV = BR_LR_SV
        My.MySettings.Default.LR_ISLine = BR_LR_ISLine
        My.MySettings.Default.LR_ESLine = BR_LR_ESLine
        My.MySettings.Default.LR_ESDeadLine = BR_LR_ESDeadLine
        My.MySettings.Default.LR_NoESVehicle = BR_LR_NoESVehicle
        My.MySettings.Default.LR_Fatigue = BR_LR_Fatigue
        My.MySettings.Default.LR_FWS = BR_LR_FWS
        My.MySettings.Default.LR_PhicPhis = BR_LR_PhiCPhis

        ' Only reached after the range check passes, so a rejected factor keeps the form open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without copying any BR_ field into the settings, and puts back the Use_rfactor that the
    ''' DE_rfactor binding wrote while the box was toggled.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.MySettings.Default.Use_rfactor = DE_rFactorAtLoad
        Me.Close()
    End Sub

    Private Sub DE_HL93_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_HL93.CheckedChanged
        BR_DE_HL93 = DE_HL93.Checked

    End Sub

    Private Sub Use_rfactor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_rfactor.CheckedChanged
        ' CInt(True) is -1 in Visual Basic, so a checked box stores -1 and Load turns any nonzero
        ' value back into a checked box.
        BR_DE_rFactor = CInt(DE_rfactor.Checked)
    End Sub

    Private Sub DE_SV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_SV.CheckedChanged
        BR_DE_SV = DE_SV.Checked
    End Sub

    Private Sub DE_ISLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_ISLine.CheckedChanged
        BR_DE_ISLine = DE_ISLine.Checked
    End Sub

    Private Sub DE_ESLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_ESLine.CheckedChanged
        BR_DE_ESLine = DE_ESLine.Checked
    End Sub

    Private Sub DE_NoESVehicle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_NoESVehicle.CheckedChanged
        BR_DE_NoESVehicle = DE_NoESVehicle.Checked
    End Sub

    Private Sub DE_ESDeadLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_ESDeadLine.CheckedChanged
        BR_DE_ESDeadLine = DE_ESDeadLine.Checked
    End Sub

    Private Sub DE_NoFatigue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_NoFatigue.CheckedChanged
        ' The button being cleared also raises CheckedChanged; the guard lets only the newly
        ' checked button set the fatigue code.
        If DE_NoFatigue.Checked Then BR_DE_Fatigue = 0
    End Sub

    Private Sub DE_FatigueI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_FatigueI.CheckedChanged
        If DE_FatigueI.Checked Then BR_DE_Fatigue = 1
    End Sub

    Private Sub DE_FatigueII_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE_FatigueII.CheckedChanged
        If DE_FatigueII.Checked Then BR_DE_Fatigue = 2
    End Sub

    Private Sub LR_HL93_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_HL93.CheckedChanged
        BR_LR_HL93 = LR_HL93.Checked
    End Sub

    Private Sub LR_SV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_SV.CheckedChanged
        BR_LR_SV = LR_SV.Checked
    End Sub

    Private Sub LR_NoFatigue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_NoFatigue.CheckedChanged
        ' Same guard as the design fatigue buttons: only the button turning on writes its code.
        If LR_NoFatigue.Checked = True Then BR_LR_Fatigue = 0
    End Sub

    Private Sub LR_FatigueI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_FatigueI.CheckedChanged
        If LR_FatigueI.Checked = True Then BR_LR_Fatigue = 1
    End Sub

    Private Sub LR_FatigueII_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_FatigueII.CheckedChanged
        If LR_FatigueII.Checked = True Then BR_LR_Fatigue = 2
    End Sub

    Private Sub LR_ISLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_ISLine.CheckedChanged
        BR_LR_ISLine = LR_ISLine.Checked
    End Sub

    Private Sub LR_ESLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_ESLine.CheckedChanged
        BR_LR_ESLine = LR_ESLine.Checked
    End Sub

    Private Sub LR_FWS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_FWS.CheckedChanged
        BR_LR_FWS = LR_FWS.Checked
    End Sub

    Private Sub LR_NoESVehicle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_NoESVehicle.CheckedChanged
        BR_LR_NoESVehicle = LR_NoESVehicle.Checked
    End Sub

    Private Sub LR_Rfactor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_Rfactor.CheckedChanged
        ' Stores -1 when checked and 0 when not, the same convention as the design r-factor box.
        BR_LR_rFactor = CInt(LR_Rfactor.Checked)
    End Sub

    Private Sub LR_ESDeadLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LR_ESDeadLine.CheckedChanged
        BR_LR_ESDeadLine = LR_ESDeadLine.Checked
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the text box, which updates BR_LR_PhiCPhis before Button1 checks it.
    ''' </summary>
    Private Sub TextBox40_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CombinedRatingFactor.Validating

        Try
            ' Val reads only the leading numeric part and returns 0 when there is none, so "0.9x"
            ' becomes 0.9 and "abc" becomes 0, which Button1 then rejects as out of range.
            BR_LR_PhiCPhis = Val(CombinedRatingFactor.Text)
            ' Rewrites the box with the parsed number, so the user sees what was actually stored.
            CombinedRatingFactor.Text = Str(BR_LR_PhiCPhis)
        Catch
            ' e.Cancel is never set, so even after this message, focus can still leave the box.
            MessageBox.Show("Entry Error, Please Revise Entry",
                            "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CombinedRatingFactor.Select()
            Return
        End Try
    End Sub
End Class

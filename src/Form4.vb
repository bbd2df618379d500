''' <summary>
''' Dialog that edits one special vehicle: its description, axle count, per-axle loads and axle
''' distances, lane-load flag and load-factor choice. It works on the database entry DB(cSV) when
''' IsDB is -1, and otherwise on the project entry SV(cSV). On load it clears every box and the
''' scratch record TSV, then copies the chosen entry into TSV and the boxes, or leaves them blank
''' with one axle when SVadd is -1. While the user edits, each box's Leave handler parses its text
''' into TSV, so TSV, not the text, is what gets range-checked and saved. Button1 validates the
''' active axles, copies TSV into the target entry, refreshes the matching MainForm list and closes;
''' Button2 closes without writing anything back. The globals IsDB, SVadd and cSV are read during
''' Load, so they must be set before the form is shown.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Saves the edit. Checks run axle by axle in order and stop at the first failure, showing a
    ''' warning and focusing the offending box, so nothing is written unless every active axle
    ''' passes; axles above SVAxles.Value are never checked.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A blank description stops the save before any axle is checked.
        If SVDes.Text = "" Then Warning4("Special Vehicle Description Required") : SVDes.Select() : Exit Sub

        ' Axle 1 has no distance box. It sits at the 0.0 origin shown in Label2, and every other
        ' distance is measured from it, so only its load is checked, and row 2 compares against
        ' TSV.wdist(1).
        For i = 1 To CInt(SVAxles.Value)
            ' Blank-text checks catch only boxes the user never left. Once a box is left, its
            ' Leave handler rewrites it through Str, so an emptied box becomes " 0" and is caught
            ' instead by the range checks below.
            Select Case i
                Case 1
                    If SVP1.Text = "" Then Warning4("Entry Required") : SVP1.Select() : Exit Sub
                Case 2
                    If SVP2.Text = "" Then Warning4("Entry Required") : SVP2.Select() : Exit Sub
                    If SVd2.Text = "" Then Warning4("Entry Required") : SVd2.Select() : Exit Sub
                Case 3
                    If SVP3.Text = "" Then Warning4("Entry Required") : SVP3.Select() : Exit Sub
                    If SVd3.Text = "" Then Warning4("Entry Required") : SVd3.Select() : Exit Sub
                Case 4
                    If SVP4.Text = "" Then Warning4("Entry Required") : SVP4.Select() : Exit Sub
                    If SVd4.Text = "" Then Warning4("Entry Required") : SVd4.Select() : Exit Sub
                Case 5
                    If SVP5.Text = "" Then Warning4("Entry Required") : SVP5.Select() : Exit Sub
                    If SVd5.Text = "" Then Warning4("Entry Required") : SVd5.Select() : Exit Sub
                Case 6
                    If SVP6.Text = "" Then Warning4("Entry Required") : SVP6.Select() : Exit Sub
                    If Svd6.Text = "" Then Warning4("Entry Required") : Svd6.Select() : Exit Sub
                Case 7
                    If SVP7.Text = "" Then Warning4("Entry Required") : SVP7.Select() : Exit Sub
                    If SVd7.Text = "" Then Warning4("Entry Required") : SVd7.Select() : Exit Sub
                Case 8
                    If SVP8.Text = "" Then Warning4("Entry Required") : SVP8.Select() : Exit Sub
                    If Svd8.Text = "" Then Warning4("Entry Required") : Svd8.Select() : Exit Sub
                Case 9
                    If SVP9.Text = "" Then Warning4("Entry Required") : SVP9.Select() : Exit Sub
                    If SVd9.Text = "" Then Warning4("Entry Required") : SVd9.Select() : Exit Sub
                Case 10
                    If SVP10.Text = "" Then Warning4("Entry Required") : SVP10.Select() : Exit Sub
                    If SVd10.Text = "" Then Warning4("Entry Required") : SVd10.Select() : Exit Sub
                Case 11
                    If SVP11.Text = "" Then Warning4("Entry Required") : SVP11.Select() : Exit Sub
                    If SVd11.Text = "" Then Warning4("Entry Required") : SVd11.Select() : Exit Sub
                Case 12
                    If SVP12.Text = "" Then Warning4("Entry Required") : SVP12.Select() : Exit Sub
                    If SVd12.Text = "" Then Warning4("Entry Required") : SVd12.Select() : Exit Sub
            End Select
            ' Range checks read TSV, not the text. Val turns non-numeric text into 0 ("abc" gives
            ' 0, "12abc" gives 12), so junk entries fail here as a load below 1. For example, 300
            ' kips on axle 4 fails and focuses SVP4.
            If TSV.pwhl(i) < 1 Or TSV.pwhl(i) > 250 Then
                pWarning()
                Select Case i
                    Case 1
                        SVP1.Select()
                    Case 2
                        SVP2.Select()
                    Case 3
                        SVP3.Select()
                    Case 4
                        SVP4.Select()
                    Case 5
                        SVP5.Select()
                    Case 6
                        SVP6.Select()
                    Case 7
                        SVP7.Select()
                    Case 8
                        SVP8.Select()
                    Case 9
                        SVP9.Select()
                    Case 10
                        SVP10.Select()
                    Case 11
                        SVP11.Select()
                    Case 12
                        SVP12.Select()
                End Select
                Exit Sub
            End If
            ' AndAlso keeps axle 1 out of the distance test. A distance must lie in 1 to 100
            ' inclusive, so 100 passes and 100.5 fails.
            If i > 1 AndAlso (TSV.wdist(i) < 1 Or TSV.wdist(i) > 100) Then
                dWarning()
                Select Case i
                    Case 2
                        SVd2.Select()
                    Case 3
                        SVd3.Select()
                    Case 4
                        SVd4.Select()
                    Case 5
                        SVd5.Select()
                    Case 6
                        Svd6.Select()
                    Case 7
                        SVd7.Select()
                    Case 8
                        Svd8.Select()
                    Case 9
                        SVd9.Select()
                    Case 10
                        SVd10.Select()
                    Case 11
                        SVd11.Select()
                    Case 12
                        SVd12.Select()
                End Select
                Exit Sub
            End If
            ' Distances must strictly increase from axle to axle. With axle 2 at 12 and axle 3 at
            ' 10, or also at 12, the test 10 <= 12 or 12 <= 12 fails and SVd3 gets focus. Earlier
            ' axles already passed on earlier loop passes.
            If i > 1 AndAlso TSV.wdist(i) <= TSV.wdist(i - 1) Then
                Warning4("Wheel Distance Must Be Greater Than Previous Wheel")
                Select Case i
                    Case 2
                        SVd2.Select()
                    Case 3
                        SVd3.Select()
                    Case 4
                        SVd4.Select()
                    Case 5
                        SVd5.Select()
                    Case 6
                        Svd6.Select()
                    Case 7
                        SVd7.Select()
                    Case 8
                        Svd8.Select()
                    Case 9
                        SVd9.Select()
                    Case 10
                        SVd10.Select()
                    Case 11
                        SVd11.Select()
                    Case 12
                        SVd12.Select()
                End Select
                Exit Sub
            End If
        Next
        ' An IsDB of -1, the integer value of True, selects the database entry. All 12 slots are
        ' copied, not just the active ones, so slots above the axle count carry whatever TSV
        ' holds: zero from Load, or values typed before the axle count was lowered.
        If IsDB = -1 Then
            For i = 1 To 12
                DB(cSV).pwhl(i) = TSV.pwhl(i)
                DB(cSV).wdist(i) = TSV.wdist(i)
            Next
            ' Axle count, lane flag and load factor are read straight from the controls rather
            ' than TSV. The description comes from TSV.desc, which only SVDes_Leave writes.
            DB(cSV).nwhls = CInt(SVAxles.Value)
            DB(cSV).desc = TSV.desc
            DB(cSV).Lane = SVLaneLoad.Checked
            DB(cSV).strength = SVLoadFactor.SelectedIndex
            ' The database list is rebuilt from DB(1) to DB(DBnum) so an edited description shows
            ' in place; with DBnum of 0 it is left empty.
            MainForm.DBList.Items.Clear()
            If DBnum <> 0 Then
                For k = 1 To DBnum
                    MainForm.DBList.Items.Add(DB(k).desc)
                Next
            End If

        Else
            For i = 1 To 12
                SV(cSV).pwhl(i) = TSV.pwhl(i)
                SV(cSV).wdist(i) = TSV.wdist(i)
            Next
            SV(cSV).nwhls = CInt(SVAxles.Value)
            SV(cSV).desc = TSV.desc
            SV(cSV).Lane = SVLaneLoad.Checked
            SV(cSV).strength = SVLoadFactor.SelectedIndex
            ' An SVadd of -1 marks a new vehicle. cSV is stored into Br.SVnum, that entry's
            ' description is appended as one list item, the list and edit/delete buttons are
            ' enabled, and AddtoDB is turned off.
            If SVadd = -1 Then
                MainForm.SVList.Enabled = True
                MainForm.EditSV.Enabled = True
                MainForm.DeleteSV.Enabled = True
                MainForm.AddtoDB.Enabled = False
                Br.SVnum = cSV
                MainForm.SVList.Items.Add(SV(CInt(Br.SVnum)).desc)
            Else
                ' Editing an existing vehicle rebuilds the whole list from SV(1) to SV(Br.SVnum),
                ' so a changed description replaces the old text.
                MainForm.SVList.Items.Clear()
                If Br.SVnum <> 0 Then
                    For j As Integer = 1 To CInt(Br.SVnum)
                        MainForm.SVList.Items.Add(SV(j).desc)
                    Next
                End If
            End If
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancels. Only Button1 copies TSV into DB or SV, so closing here leaves the stored entry
    ''' unchanged.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns off all 12 load boxes and the 11 distance boxes. SVAxles_ValueChanged calls it first
    ''' so that lowering the axle count disables the boxes above the new count.
    ''' </summary>
    Sub DisableBoxes()
        SVP1.Enabled = False
        SVP2.Enabled = False
        SVP3.Enabled = False
        SVP4.Enabled = False
        SVP5.Enabled = False
        SVP6.Enabled = False
        SVP7.Enabled = False
        SVP8.Enabled = False
        SVP9.Enabled = False
        SVP10.Enabled = False
        SVP11.Enabled = False
        SVP12.Enabled = False
        SVd2.Enabled = False
        SVd3.Enabled = False
        SVd4.Enabled = False
        SVd5.Enabled = False
        Svd6.Enabled = False
        SVd7.Enabled = False
        Svd8.Enabled = False
        SVd9.Enabled = False
        SVd10.Enabled = False
        SVd11.Enabled = False
        SVd12.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-enables the first N axle rows for N = SVAxles.Value; for example, 3 enables SVP1 to SVP3
    ''' plus SVd2 and SVd3. Disabled boxes keep their text, and their TSV slots keep their values.
    ''' </summary>
    Private Sub SVAxles_ValueChanged(sender As Object, e As EventArgs) Handles SVAxles.ValueChanged
        DisableBoxes()
        For i = 1 To CInt(SVAxles.Value)
            Select Case i
                Case 1
                    SVP1.Enabled = True
                Case 2
                    SVP2.Enabled = True
                    SVd2.Enabled = True
                Case 3
                    SVP3.Enabled = True
                    SVd3.Enabled = True
                Case 4
                    SVP4.Enabled = True
                    SVd4.Enabled = True
                Case 5
                    SVP5.Enabled = True
                    SVd5.Enabled = True
                Case 6
                    SVP6.Enabled = True
                    Svd6.Enabled = True
                Case 7
                    SVP7.Enabled = True
                    SVd7.Enabled = True
                Case 8
                    SVP8.Enabled = True
                    Svd8.Enabled = True
                Case 9
                    SVP9.Enabled = True
                    SVd9.Enabled = True
                Case 10
                    SVP10.Enabled = True
                    SVd10.Enabled = True
                Case 11
                    SVP11.Enabled = True
                    SVd11.Enabled = True
                Case 12
                    SVP12.Enabled = True
                    SVd12.Enabled = True
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Resets every box and TSV's load and distance slots to 0 before filling, so no load or
    ''' distance values from a previous use of the form carry over. TSV.desc is not reset here.
    ''' </summary>
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IsDB = -1 Then Label1.Text = "Database Special Vehicle" Else Label1.Text = "Project Special Vehicle"
        SVP1.Text = ""
        SVP2.Text = ""
        SVd2.Text = ""
        SVP3.Text = ""
        SVd3.Text = ""
        SVP4.Text = ""
        SVd4.Text = ""
        SVP5.Text = ""
        SVd5.Text = ""
        SVP6.Text = ""
        Svd6.Text = ""
        SVP7.Text = ""
        SVd7.Text = ""
        SVP8.Text = ""
        Svd8.Text = ""
        SVP9.Text = ""
        SVd9.Text = ""
        SVP10.Text = ""
        SVd10.Text = ""
        SVP11.Text = ""
        SVd11.Text = ""
        SVP12.Text = ""
        SVd12.Text = ""
        SVDes.Text = ""
        For i = 1 To 12
            TSV.pwhl(i) = 0
            TSV.wdist(i) = 0
        Next
        If IsDB = -1 Then
            SVDes.Text = DB(cSV).desc
            ' Setting SVAxles.Value raises SVAxles_ValueChanged when the value changes, which
            ' enables the matching boxes. The loop below then reads the value back to know how
            ' many rows to fill.
            SVAxles.Value = DB(cSV).nwhls
            SVLoadFactor.SelectedIndex = DB(cSV).strength
            SVLaneLoad.Checked = DB(cSV).Lane
            ' Only the active axles are copied into TSV and shown; slots above the count stay at 0
            ' from the reset.
            For i = 1 To CInt(SVAxles.Value)
                TSV.pwhl(i) = DB(cSV).pwhl(i)
                TSV.wdist(i) = DB(cSV).wdist(i)
                Select Case i
                    Case 1
                        ' Str puts a leading space before non-negative numbers, so a stored load
                        ' of 12 appears as " 12"; the Leave handlers reformat the same way.
                        SVP1.Text = Str(DB(cSV).pwhl(1))
                    Case 2
                        SVP2.Text = Str(DB(cSV).pwhl(2))
                        SVd2.Text = Str(DB(cSV).wdist(2))
                    Case 3
                        SVP3.Text = Str(DB(cSV).pwhl(3))
                        SVd3.Text = Str(DB(cSV).wdist(3))
                    Case 4
                        SVP4.Text = Str(DB(cSV).pwhl(4))
                        SVd4.Text = Str(DB(cSV).wdist(4))
                    Case 5
                        SVP5.Text = Str(DB(cSV).pwhl(5))
                        SVd5.Text = Str(DB(cSV).wdist(5))
                    Case 6
                        SVP6.Text = Str(DB(cSV).pwhl(6))
                        Svd6.Text = Str(DB(cSV).wdist(6))
                    Case 7
                        SVP7.Text = Str(DB(cSV).pwhl(7))
                        SVd7.Text = Str(DB(cSV).wdist(7))
                    Case 8
                        SVP8.Text = Str(DB(cSV).pwhl(8))
                        Svd8.Text = Str(DB(cSV).wdist(8))
                    Case 9
                        SVP9.Text = Str(DB(cSV).pwhl(9))
                        SVd9.Text = Str(DB(cSV).wdist(9))
                    Case 10
                        SVP10.Text = Str(DB(cSV).pwhl(10))
                        SVd10.Text = Str(DB(cSV).wdist(10))
                    Case 11
                        SVP11.Text = Str(DB(cSV).pwhl(11))
                        SVd11.Text = Str(DB(cSV).wdist(11))
                    Case 12
                        SVP12.Text = Str(DB(cSV).pwhl(12))
                        SVd12.Text = Str(DB(cSV).wdist(12))
                End Select
            Next
        Else
            ' A new project vehicle starts with one axle and blank boxes; TSV already holds zeros
            ' from the reset above.
            If SVadd = -1 Then
                SVAxles.Value = 1
            Else
                ' Editing an existing project vehicle follows the database branch, reading from
                ' SV(cSV) instead of DB(cSV).
                SVDes.Text = SV(cSV).desc
                SVAxles.Value = SV(cSV).nwhls
                SVLoadFactor.SelectedIndex = SV(cSV).strength
                SVLaneLoad.Checked = SV(cSV).Lane
                For i = 1 To CInt(SVAxles.Value)
                    TSV.pwhl(i) = SV(cSV).pwhl(i)
                    TSV.wdist(i) = SV(cSV).wdist(i)
                    Select Case i
                        Case 1
                            SVP1.Text = Str(SV(cSV).pwhl(1))
                        Case 2
                            SVP2.Text = Str(SV(cSV).pwhl(2))
                            SVd2.Text = Str(SV(cSV).wdist(2))
                        Case 3
                            SVP3.Text = Str(SV(cSV).pwhl(3))
                            SVd3.Text = Str(SV(cSV).wdist(3))
                        Case 4
                            SVP4.Text = Str(SV(cSV).pwhl(4))
                            SVd4.Text = Str(SV(cSV).wdist(4))
                        Case 5
                            SVP5.Text = Str(SV(cSV).pwhl(5))
                            SVd5.Text = Str(SV(cSV).wdist(5))
                        Case 6
                            SVP6.Text = Str(SV(cSV).pwhl(6))
                            Svd6.Text = Str(SV(cSV).wdist(6))
                        Case 7
                            SVP7.Text = Str(SV(cSV).pwhl(7))
                            SVd7.Text = Str(SV(cSV).wdist(7))
                        Case 8
                            SVP8.Text = Str(SV(cSV).pwhl(8))
                            Svd8.Text = Str(SV(cSV).wdist(8))
                        Case 9
                            SVP9.Text = Str(SV(cSV).pwhl(9))
                            SVd9.Text = Str(SV(cSV).wdist(9))
                        Case 10
                            SVP10.Text = Str(SV(cSV).pwhl(10))
                            SVd10.Text = Str(SV(cSV).wdist(10))
                        Case 11
                            SVP11.Text = Str(SV(cSV).pwhl(11))
                            SVd11.Text = Str(SV(cSV).wdist(11))
                        Case 12
                            SVP12.Text = Str(SV(cSV).pwhl(12))
                            SVd12.Text = Str(SV(cSV).wdist(12))
                    End Select
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every warning goes through this one modal OK box with an exclamation icon and a fixed
    ''' caption. The call blocks until dismissed, so the focus calls that follow it run afterwards.
    ''' </summary>
    Sub Warning4(ByVal ws As String)
        System.Windows.Forms.MessageBox.Show(ws, "Special Vehicle Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
    Sub EntryWarning()
        Warning4("Entry Error, Please Revise Entry")
    End Sub
    ''' <summary>
    ''' The 1 and 100 ft limits in this text match the distance check in Button1_Click; change both
    ''' together.
    ''' </summary>
    Sub dWarning()
        Warning4("Distance Must be Between 1 Ft. and 100 Ft.")
    End Sub
    ''' <summary>
    ''' The 1 and 250 kip limits in this text match the load check in Button1_Click; change both
    ''' together.
    ''' </summary>
    Sub pWarning()
        Warning4("Axle Load Must be Between 1 Kip and 250 Kips.")
    End Sub

    ''' <summary>
    ''' The description is captured only when the box loses focus, and Button1 saves TSV.desc, not
    ''' SVDes.Text.
    ''' </summary>
    Private Sub SVDes_Leave(sender As Object, e As EventArgs) Handles SVDes.Leave
        TSV.desc = SVDes.Text
    End Sub

    ''' <summary>
    ''' Copies the selection into TSV.strength; the save path reads SVLoadFactor.SelectedIndex
    ''' directly instead.
    ''' </summary>
    Private Sub SVLoadFactor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SVLoadFactor.SelectedIndexChanged
        TSV.strength = SVLoadFactor.SelectedIndex
    End Sub

    ''' <summary>
    ''' Each load and distance box follows this pattern when it loses focus. Val parses the leading
    ''' number into TSV, giving 0 if there is none, then Str writes the parsed value back, so "7.5
    ''' t" becomes " 7.5". Only an exception from either call reaches the Catch, which warns and
    ''' returns focus to the box.
    ''' </summary>
    Private Sub SVP1_Leave(sender As Object, e As EventArgs) Handles SVP1.Leave
        Try
            TSV.pwhl(1) = Val(SVP1.Text)
            SVP1.Text = Str(TSV.pwhl(1))
        Catch ex As Exception
            EntryWarning() : SVP1.Select()
        End Try
    End Sub

    Private Sub SVP2_Leave(sender As Object, e As EventArgs) Handles SVP2.Leave
        Try
            TSV.pwhl(2) = Val(SVP2.Text)
            SVP2.Text = Str(TSV.pwhl(2))
        Catch ex As Exception
            EntryWarning() : SVP2.Select()
        End Try
    End Sub

    Private Sub SVP3_Leave(sender As Object, e As EventArgs) Handles SVP3.Leave
        Try
            TSV.pwhl(3) = Val(SVP3.Text)
            SVP3.Text = Str(TSV.pwhl(3))
        Catch ex As Exception
            EntryWarning() : SVP3.Select()
        End Try
    End Sub

    Private Sub SVP4_Leave(sender As Object, e As EventArgs) Handles SVP4.Leave
        Try
            TSV.pwhl(4) = Val(SVP4.Text)
            SVP4.Text = Str(TSV.pwhl(4))
        Catch ex As Exception
            EntryWarning() : SVP4.Select()
        End Try
    End Sub

    Private Sub SVP5_Leave(sender As Object, e As EventArgs) Handles SVP5.Leave
        Try
            TSV.pwhl(5) = Val(SVP5.Text)
            SVP5.Text = Str(TSV.pwhl(5))
        Catch ex As Exception
            EntryWarning() : SVP5.Select()
        End Try
    End Sub

    Private Sub SVP6_Leave(sender As Object, e As EventArgs) Handles SVP6.Leave
        Try
            TSV.pwhl(6) = Val(SVP6.Text)
            SVP6.Text = Str(TSV.pwhl(6))
        Catch ex As Exception
            EntryWarning() : SVP6.Select()
        End Try
    End Sub

    Private Sub SVP7_Leave(sender As Object, e As EventArgs) Handles SVP7.Leave
        Try
            TSV.pwhl(7) = Val(SVP7.Text)
            SVP7.Text = Str(TSV.pwhl(7))
        Catch ex As Exception
            EntryWarning() : SVP7.Select()
        End Try
    End Sub

    Private Sub SVP8_Leave(sender As Object, e As EventArgs) Handles SVP8.Leave
        Try
            TSV.pwhl(8) = Val(SVP8.Text)
            SVP8.Text = Str(TSV.pwhl(8))
        Catch ex As Exception
            EntryWarning() : SVP8.Select()
        End Try
    End Sub

    Private Sub SVP9_Leave(sender As Object, e As EventArgs) Handles SVP9.Leave
        Try
            TSV.pwhl(9) = Val(SVP9.Text)
            SVP9.Text = Str(TSV.pwhl(9))
        Catch ex As Exception
            EntryWarning() : SVP9.Select()
        End Try
    End Sub

    Private Sub SVP10_Leave(sender As Object, e As EventArgs) Handles SVP10.Leave
        Try
            TSV.pwhl(10) = Val(SVP10.Text)
            SVP10.Text = Str(TSV.pwhl(10))
        Catch ex As Exception
            EntryWarning() : SVP10.Select()
        End Try
    End Sub

    Private Sub SVP11_Leave(sender As Object, e As EventArgs) Handles SVP11.Leave
        Try
            TSV.pwhl(11) = Val(SVP11.Text)
            SVP11.Text = Str(TSV.pwhl(11))
        Catch ex As Exception
            EntryWarning() : SVP11.Select()
        End Try
    End Sub

    Private Sub SVP12_Leave(sender As Object, e As EventArgs) Handles SVP12.Leave
        Try
            TSV.pwhl(12) = Val(SVP12.Text)
            SVP12.Text = Str(TSV.pwhl(12))
        Catch ex As Exception
            EntryWarning() : SVP12.Select()
        End Try
    End Sub

    ''' <summary>
    ''' Distance handlers index wdist by the same axle number as the box, from 2 to 12, matching the
    ''' indices Button1_Click checks.
    ''' </summary>
    Private Sub SVd2_Leave(sender As Object, e As EventArgs) Handles SVd2.Leave
        Try
            TSV.wdist(2) = Val(SVd2.Text)
            SVd2.Text = Str(TSV.wdist(2))
        Catch ex As Exception
            EntryWarning() : SVd2.Select()
        End Try
    End Sub

    Private Sub SVd3_Leave(sender As Object, e As EventArgs) Handles SVd3.Leave
        Try
            TSV.wdist(3) = Val(SVd3.Text)
            SVd3.Text = Str(TSV.wdist(3))
        Catch ex As Exception
            EntryWarning() : SVd3.Select()
        End Try
    End Sub

    Private Sub SVd4_Leave(sender As Object, e As EventArgs) Handles SVd4.Leave
        Try
            TSV.wdist(4) = Val(SVd4.Text)
            SVd4.Text = Str(TSV.wdist(4))
        Catch ex As Exception
            EntryWarning() : SVd4.Select()
        End Try
    End Sub

    Private Sub SVd5_Leave(sender As Object, e As EventArgs) Handles SVd5.Leave
        Try
            TSV.wdist(5) = Val(SVd5.Text)
            SVd5.Text = Str(TSV.wdist(5))
        Catch ex As Exception
            EntryWarning() : SVd5.Select()
        End Try
    End Sub

    Private Sub Svd6_Leave(sender As Object, e As EventArgs) Handles Svd6.Leave
        Try
            TSV.wdist(6) = Val(Svd6.Text)
            Svd6.Text = Str(TSV.wdist(6))
        Catch ex As Exception
            EntryWarning() : Svd6.Select()
        End Try
    End Sub

    Private Sub SVd7_Leave(sender As Object, e As EventArgs) Handles SVd7.Leave
        Try
            TSV.wdist(7) = Val(SVd7.Text)
            SVd7.Text = Str(TSV.wdist(7))
        Catch ex As Exception
            EntryWarning() : SVd7.Select()
        End Try
    End Sub

    Private Sub Svd8_Leave(sender As Object, e As EventArgs) Handles Svd8.Leave
        Try
            TSV.wdist(8) = Val(Svd8.Text)
            Svd8.Text = Str(TSV.wdist(8))
        Catch ex As Exception
            EntryWarning() : Svd8.Select()
        End Try
    End Sub

    Private Sub SVd9_Leave(sender As Object, e As EventArgs) Handles SVd9.Leave
        Try
            TSV.wdist(9) = Val(SVd9.Text)
            SVd9.Text = Str(TSV.wdist(9))
        Catch ex As Exception
            EntryWarning() : SVd9.Select()
        End Try
    End Sub

    Private Sub SVd10_Leave(sender As Object, e As EventArgs) Handles SVd10.Leave
        Try
            TSV.wdist(10) = Val(SVd10.Text)
            SVd10.Text = Str(TSV.wdist(10))
        Catch ex As Exception
            EntryWarning() : SVd10.Select()
        End Try
    End Sub

    Private Sub SVd11_Leave(sender As Object, e As EventArgs) Handles SVd11.Leave
        Try
            TSV.wdist(11) = Val(SVd11.Text)
            SVd11.Text = Str(TSV.wdist(11))
        Catch ex As Exception
            EntryWarning() : SVd11.Select()
        End Try
    End Sub

    ''' <summary>
    ''' Axle 12 is the highest the form handles, matching the 12-slot copies in Form4_Load and
    ''' Button1_Click.
    ''' </summary>
    Private Sub SVd12_Leave(sender As Object, e As EventArgs) Handles SVd12.Leave
        Try
            TSV.wdist(12) = Val(SVd12.Text)
            SVd12.Text = Str(TSV.wdist(12))
        Catch ex As Exception
            EntryWarning() : SVd12.Select()
        End Try
    End Sub
End Class

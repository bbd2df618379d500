''' <summary>
''' Edits one splice bar and reports the outcome in DialogReturnFlag: -1 for cancel or error, 1 for
''' accepted, 2 for delete.
''' </summary>
Public Class Form5

#Region "Properties"
    ''' <summary>
    ''' Return value for Dialog box.
    ''' </summary>
    Public DialogReturnFlag As Integer
    ''' <summary>
    ''' Flag for top bars, when nonzero.
    ''' </summary>
    Public IsTopBar As Integer
    ''' <summary>
    ''' Minimum Barlap Splice Length
    ''' </summary>
    Dim BarSplice As Single
#End Region

#Region "Form Control"
    ''' <summary>
    ''' Pass Back canceled flag into form.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
      '
      ' Set Canceled flag value
      DialogReturnFlag = -1
      '
      ' Close Form
      Me.Close()
    End Sub
    '
    ''' <summary>
    ''' Pass flags and value back into form.
    ''' </summary>
    Private Sub Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok.Click
      ' Any exception below closes the form with -1, the same result as Cancel.
      Try
        '
        ' Dimension Variables for input
        Dim TotLength, LapLength As Single
        '
        ' ***************************************************************************************
        ' Data entered by the user is read and checked to make sure it makes sense. 
        ' ***************************************************************************************
        TotLength = Val(BarLength.Text)
        ' Val reads only the leading number, so blank or non-numeric text gives 0 and fails the
        ' checks below.
        LapLength = Val(SpliceLength.Text)
        '
        ' Check to be sure Total Length value is valid
        If TotLength <= 0 Then
          MessageBox.Show("Bar Length Must be Greater than Zero", "Bar Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          BarLength.Select()
          Exit Sub
        End If
        '
        ' Check to be sure Splice Length value is valid
        If LapLength <= 0 Then
          MessageBox.Show("Splice Length Must be Greater than Zero", "Splice Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          Me.SpliceLength.Select()
          Exit Sub
        End If
        '
        ' Check to be sure Total Length is greater than the Splice Length
        If TotLength <= LapLength Then
          MessageBox.Show("Bar Length Must be Greater than Splice Length", "Bar Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          BarLength.Select()
          Exit Sub
        End If
        '
        ' Check to be sure Total Length value is less than Maximum Value
        If TotLength > MaxBarLength Then
          MessageBox.Show("Maximum Total Splice Bar Length Exceeded", "Bar Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          BarLength.Select()
          Exit Sub
        End If
        '
        ' Check to see if splice length will overlap the previous splice
        If DialogReturnFlag = 1 Then '  SpliceL global variable was altered and is for the NEXT splice
          ' A flag of 1 on entry means SpliceL is for the next splice, so SpliceL itself is the
          ' limit.
          If LapLength > SpliceL Then
            MessageBox.Show("Splice Length Cannot Overlap Last Splice", "Splice Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.SpliceLength.Select()
            Exit Sub
          End If
        Else
          ' Otherwise the splice must fit in the bar length left after SpliceL, e.g. TotLength 20
          ' and SpliceL 3 allow up to 17.
          If LapLength > TotLength - SpliceL Then
            MessageBox.Show("Splice Length Cannot Overlap Last Splice", "Splice Length Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.SpliceLength.Select()
            Exit Sub
          End If
        End If
        '
        ' Check to see if Splice Length is less than the given table value. Give warning.
        If IsTopBar Then
          ' Table rows must be in the same order as the BarSize items; no selection gives index
          ' -1, which throws and ends as a cancel.
          BarSplice = Val(LdSpliceTable.Rows(BarSize.SelectedIndex).Cells(1).Value)
        Else
          BarSplice = Val(LdSpliceTable.Rows(BarSize.SelectedIndex).Cells(2).Value)
        End If
        ' A splice shorter than the table value is only a warning, so the user may still accept
        ' it.
        If LapLength < BarSplice Then
          If MessageBox.Show("Splice Length is Less than Table Value, Continue Anyway?", "Splice Length Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Me.SpliceLength.Select()
            Exit Sub
          End If
        End If
        '
        ' Set Ok flag value
        DialogReturnFlag = 1
        '  
        ' Close the Splice Form
        Me.Close()
        '
      Catch ex As Exception
        '
        ' Set Canceled flag value
        DialogReturnFlag = -1
        '
        ' Close Form
        Me.Close()
        '
      End Try
    End Sub
    '
    ''' <summary>
    ''' Pass flags and value back into form.
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Delete.Click
      '
      ' Set Delete Flag
      DialogReturnFlag = 2
      '
      ' Close Form
      Me.Close()
    End Sub
    '
    ''' <summary>
    '''  Clear Data Grid View Cell Selection
    ''' </summary>
    Private Sub LdSpliceTable_SelectionChanged(sender As Object, e As EventArgs) Handles LdSpliceTable.SelectionChanged
      '
      ' Clear tabular data cell selection
      LdSpliceTable.ClearSelection()
      '
    End Sub
#End Region

End Class

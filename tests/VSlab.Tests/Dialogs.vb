Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that a test's action opens. A WinForms timer hands each new modal
''' form to the next answer in turn (by default OK is pressed); the texts of the message boxes
''' seen are returned.
''' </summary>
Friend Module Dialogs

    Function Answering(action As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim nextAnswer As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If d.Modal AndAlso d.Visible AndAlso Not handled.Contains(d) Then
                        handled.Add(d)
                        seen.Add(MessageText(d))
                        ' Answered from the dialog's own message loop, so that a dialog the
                        ' answer opens is answered in its turn.
                        Dim answer As Action(Of Form) = Sub(x) Press(x, "OK")
                        If nextAnswer < answers.Length Then answer = answers(nextAnswer)
                        nextAnswer += 1
                        d.BeginInvoke(Sub() answer(d))
                    End If
                Next
            End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Clicks the dialog's button of that text (a message box's OK, Yes, No...).</summary>
    Sub Press(d As Form, text As String)
        For Each c As Control In AllControls(d)
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then
                CType(c, Button).PerformClick()
                Return
            End If
        Next
        d.Close()
    End Sub

    ''' <summary>An answer for a file dialog: types the path and presses Open or Save.</summary>
    Function FileName(path As String) As Action(Of Form)
        Return Sub(d As Form)
                   Dim box = AllControls(d).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   box.Text = path
                   Dim b = AllControls(d).OfType(Of Button)().First(Function(c) c.Text.Replace("&", "") = "Save" OrElse c.Text.Replace("&", "") = "Open")
                   b.PerformClick()
               End Sub
    End Function

    Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Function MessageText(d As Form) As String
        Dim f = d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If f Is Nothing Then Return d.Text
        Return CStr(f.GetValue(d))
    End Function

End Module

' Loads a remote page and reads a date from its text into Module1.VSLAB_Website_Date, setting
' Module1.Is_Website_Done to True only when that date parses. Load clears the flag and stores a
' fallback date first, so any failure leaves a known value behind.
Imports System.ComponentModel
Public Class HelpWindow

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Module1.Is_Website_Done = False
        Try
            Module1.VSLAB_Website_Date = New Date(2000, 1, 1, 0, 0, 0)
            If My.Computer.Network.IsAvailable Then
                Me.WebBrowser1.Navigate("about:blank")
                ' A fresh GUID in the query makes every request URL unique, so a cached copy is
                ' not reused; the completion handler skips the preceding blank page.
                Me.WebBrowser1.Navigate("https://vendor.example/?refresh=" + System.Guid.NewGuid.ToString)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim mnth As Integer
        Dim yr As Integer
        Dim day As Integer
        Dim TheString As String
        Dim AllWebText As String
        Dim SearchStr As String
        Dim DateStarts As Integer
        Try
            If Me.WebBrowser1.Url.ToString = "about:blank" Then
                Exit Sub
            End If
            If Me.WebBrowser1.Document IsNot Nothing Then ' WebBrowser.Document is your HTML
                AllWebText = Me.WebBrowser1.DocumentText
                SearchStr = "), All Rights Reserved"

                ' The ten characters before the marker are read as month, day and year at offsets
                ' 0, 3 and 6; a missing marker gives -1, a start of -11, and Substring throws into
                ' the Catch.
                DateStarts = AllWebText.IndexOf(SearchStr) - 10

                TheString = AllWebText.Substring(DateStarts, 10)

                mnth = Integer.Parse(TheString.Substring(0, 2))
                day = Integer.Parse(TheString.Substring(3, 2))
                yr = Integer.Parse(TheString.Substring(6, 4))
                Module1.VSLAB_Website_Date = New Date(yr, mnth, day, 0, 0, 0)
                Module1.Is_Website_Done = True
            Else
                Module1.VSLAB_Website_Date = New Date(2000, 1, 1, 0, 0, 0)
            End If
        Catch ex As Exception
            Module1.VSLAB_Website_Date = New Date(2000, 1, 1, 0, 0, 0)
        End Try
    End Sub

    Private Sub Form6_Closing(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Me.WebBrowser1.Dispose()
    End Sub

End Class

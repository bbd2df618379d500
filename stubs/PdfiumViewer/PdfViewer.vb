' Stand-in for PdfiumViewer's PdfViewer control (the library is not served by any registry):
' a scrolling UserControl that shows every page of its Document, rendered by PDFium.
Public Class PdfViewer
    Inherits UserControl

    Private _document As PdfDocument

    Public Sub New()
        AutoScroll = True
        BackColor = Drawing.Color.Gray
    End Sub

    Public Property ShowToolbar As Boolean = True

    ''' <summary>The document shown; setting it draws its pages one under the other.</summary>
    Public Property Document As PdfDocument
        Get
            Return _document
        End Get
        Set(value As PdfDocument)
            _document = value
            For Each c As Control In Controls.Cast(Of Control).ToList()
                c.Dispose()
            Next
            If value Is Nothing Then Return
            Dim y As Integer = 8
            For i = 0 To value.PageCount - 1
                Dim page As New PictureBox With {.Image = value.Render(i, 96, 96), .SizeMode = PictureBoxSizeMode.AutoSize}
                page.Location = New Drawing.Point(8, y)
                Controls.Add(page)
                y += page.Height + 8
            Next
        End Set
    End Property

End Class

' Stand-in for PdfiumViewer's PdfViewer control (the library is not served by any registry):
' a plain UserControl with the members the program's designer sets.
Public Class PdfViewer
    Inherits UserControl

    Public Property ShowToolbar As Boolean = True

End Class

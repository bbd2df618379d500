' Stand-in for PdfiumViewer's PdfDocument (the library is not served by any registry): a PDF
' held by PDFium (libpdfium.so from the bblanchon.PDFium.Linux package), whose pages it renders.
Imports System.Runtime.InteropServices

Public Class PdfDocument
    Implements IDisposable

    Private Shared initialized As Boolean
    Private buffer As IntPtr
    Private handle As IntPtr

    Private Sub New(data As Byte())
        If Not initialized Then
            FPDF_InitLibrary()
            initialized = True
        End If
        ' PDFium reads the document from this memory for as long as it is open.
        buffer = Marshal.AllocHGlobal(data.Length)
        Marshal.Copy(data, 0, buffer, data.Length)
        handle = FPDF_LoadMemDocument(buffer, data.Length, Nothing)
        If handle = IntPtr.Zero Then
            Marshal.FreeHGlobal(buffer)
            ' A PDF that PDFium cannot open raises InvalidDataException here, while PdfiumViewer's
            ' own PdfDocument raises its PdfException.
            Throw New IO.InvalidDataException("PDFium could not read the document (error " & FPDF_GetLastError() & ").")
        End If
    End Sub

    Public Shared Function Load(stream As IO.Stream) As PdfDocument
        Using copy As New IO.MemoryStream
            stream.CopyTo(copy)
            Return New PdfDocument(copy.ToArray())
        End Using
    End Function

    Public Shared Function Load(path As String) As PdfDocument
        Return New PdfDocument(IO.File.ReadAllBytes(path))
    End Function

    Public ReadOnly Property PageCount As Integer
        Get
            Return FPDF_GetPageCount(handle)
        End Get
    End Property

    ''' <summary>Draws page (from 0) on white at the given resolution.</summary>
    Public Function Render(page As Integer, dpiX As Single, dpiY As Single) As Drawing.Image
        Dim p As IntPtr = FPDF_LoadPage(handle, page)
        Dim w As Integer = CInt(FPDF_GetPageWidth(p) * dpiX / 72)
        Dim h As Integer = CInt(FPDF_GetPageHeight(p) * dpiY / 72)
        Dim bmp As IntPtr = FPDFBitmap_Create(w, h, 1)
        FPDFBitmap_FillRect(bmp, 0, 0, w, h, &HFFFFFFFFUI)
        FPDF_RenderPageBitmap(bmp, p, 0, 0, w, h, 0, 0)
        ' PDFium's BGRA rows are laid out as a 32bpp ARGB bitmap expects.
        Dim image As New Drawing.Bitmap(w, h, Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim lockData = image.LockBits(New Drawing.Rectangle(0, 0, w, h), Drawing.Imaging.ImageLockMode.WriteOnly, image.PixelFormat)
        Dim stride As Integer = FPDFBitmap_GetStride(bmp)
        Dim row(w * 4 - 1) As Byte
        For y = 0 To h - 1
            Marshal.Copy(FPDFBitmap_GetBuffer(bmp) + y * stride, row, 0, row.Length)
            Marshal.Copy(row, 0, lockData.Scan0 + y * lockData.Stride, row.Length)
        Next
        image.UnlockBits(lockData)
        FPDFBitmap_Destroy(bmp)
        FPDF_ClosePage(p)
        Return image
    End Function

    ''' <summary>The text of page (from 0), as PDFium reads it.</summary>
    Public Function GetPdfText(page As Integer) As String
        Dim p As IntPtr = FPDF_LoadPage(handle, page)
        Dim t As IntPtr = FPDFText_LoadPage(p)
        Dim n As Integer = FPDFText_CountChars(t)
        Dim chars(n) As UShort
        FPDFText_GetText(t, 0, n, chars)
        FPDFText_ClosePage(t)
        FPDF_ClosePage(p)
        Return New String(chars.Take(n).Select(Function(c) ChrW(c)).ToArray())
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If handle <> IntPtr.Zero Then
            FPDF_CloseDocument(handle)
            Marshal.FreeHGlobal(buffer)
            handle = IntPtr.Zero
        End If
    End Sub

    <DllImport("pdfium")> Private Shared Sub FPDF_InitLibrary()
    End Sub
    <DllImport("pdfium")> Private Shared Function FPDF_LoadMemDocument(data As IntPtr, size As Integer, password As String) As IntPtr
    End Function
    <DllImport("pdfium")> Private Shared Function FPDF_GetLastError() As UInteger
    End Function
    <DllImport("pdfium")> Private Shared Sub FPDF_CloseDocument(document As IntPtr)
    End Sub
    <DllImport("pdfium")> Private Shared Function FPDF_GetPageCount(document As IntPtr) As Integer
    End Function
    <DllImport("pdfium")> Private Shared Function FPDF_LoadPage(document As IntPtr, index As Integer) As IntPtr
    End Function
    <DllImport("pdfium")> Private Shared Sub FPDF_ClosePage(page As IntPtr)
    End Sub
    <DllImport("pdfium")> Private Shared Function FPDF_GetPageWidth(page As IntPtr) As Double
    End Function
    <DllImport("pdfium")> Private Shared Function FPDF_GetPageHeight(page As IntPtr) As Double
    End Function
    <DllImport("pdfium")> Private Shared Function FPDFBitmap_Create(width As Integer, height As Integer, alpha As Integer) As IntPtr
    End Function
    <DllImport("pdfium")> Private Shared Sub FPDFBitmap_FillRect(bitmap As IntPtr, left As Integer, top As Integer, width As Integer, height As Integer, color As UInteger)
    End Sub
    <DllImport("pdfium")> Private Shared Sub FPDF_RenderPageBitmap(bitmap As IntPtr, page As IntPtr, x As Integer, y As Integer, width As Integer, height As Integer, rotate As Integer, flags As Integer)
    End Sub
    <DllImport("pdfium")> Private Shared Function FPDFBitmap_GetBuffer(bitmap As IntPtr) As IntPtr
    End Function
    <DllImport("pdfium")> Private Shared Function FPDFBitmap_GetStride(bitmap As IntPtr) As Integer
    End Function
    <DllImport("pdfium")> Private Shared Sub FPDFBitmap_Destroy(bitmap As IntPtr)
    End Sub
    <DllImport("pdfium")> Private Shared Function FPDFText_LoadPage(page As IntPtr) As IntPtr
    End Function
    <DllImport("pdfium")> Private Shared Sub FPDFText_ClosePage(textPage As IntPtr)
    End Sub
    <DllImport("pdfium")> Private Shared Function FPDFText_CountChars(textPage As IntPtr) As Integer
    End Function
    <DllImport("pdfium")> Private Shared Function FPDFText_GetText(textPage As IntPtr, start As Integer, count As Integer, result As UShort()) As Integer
    End Function

End Class

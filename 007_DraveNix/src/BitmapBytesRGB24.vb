Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' <summary>
''' The pixels of a 24-bit bitmap as a byte array (B, G, R per pixel, rows RowSizeBytes apart) for
''' the waterfall scroll: LockBitmap copies them out, UnlockBitmap writes them back.
''' </summary>
Public Class BitmapBytesRGB24
    Public ImageBytes() As Byte
    Public RowSizeBytes As Integer
    Private ReadOnly bmp As Bitmap
    Private data As BitmapData

    Public Sub New(ByVal bm As Bitmap)
        bmp = bm
    End Sub

    Public Sub LockBitmap()
        Dim r As New Rectangle(0, 0, bmp.Width, bmp.Height)
        data = bmp.LockBits(r, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
        RowSizeBytes = data.Stride
        ReDim ImageBytes(RowSizeBytes * bmp.Height - 1)
        Marshal.Copy(data.Scan0, ImageBytes, 0, ImageBytes.Length)
    End Sub

    Public Sub UnlockBitmap()
        Marshal.Copy(ImageBytes, 0, data.Scan0, ImageBytes.Length)
        bmp.UnlockBits(data)
        ImageBytes = Nothing
        data = Nothing
    End Sub
End Class

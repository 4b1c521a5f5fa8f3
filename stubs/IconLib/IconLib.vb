' Stand-in for the outside library System.Drawing.IconLib, which no package registry serves: an
' icon of one image per size made from a bitmap, saved as an .ico file.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace System.Drawing.IconLib

    Public Enum IconOutputFormat
        ''' <summary>Every size this stand-in offers: 16, 24, 32, 48, 64, 128 and 256 pixels.</summary>
        All
    End Enum

    Public Class MultiIcon
        Private ReadOnly _icons As New List(Of SingleIcon)

        ''' <summary>
        ''' This stub ignores the name argument, unlike IconLib, whose Add gives the new SingleIcon
        ''' that name.
        ''' </summary>
        Public Function Add(name As String) As SingleIcon
            Dim icon As New SingleIcon()
            _icons.Add(icon)
            Return icon
        End Function
    End Class

    Public Class SingleIcon
        Private Shared ReadOnly Sizes As Integer() = {16, 24, 32, 48, 64, 128, 256}
        Private ReadOnly _images As New List(Of Bitmap)

        Friend Sub New()
        End Sub

        ''' <summary>Makes one 32-bit image of the bitmap at each size of the format.</summary>
        Public Sub CreateFrom(bitmap As Bitmap, format As IconOutputFormat)
            _images.Clear()
            ' This stub ignores the format argument and makes only 32-bit images at seven fixed
            ' sizes, unlike IconLib, whose All format also makes images at lower colour depths.
            For Each size As Integer In Sizes
                Dim image As New Bitmap(size, size, PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(image)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(bitmap, 0, 0, size, size)
                End Using
                _images.Add(image)
            Next
        End Sub

        ''' <summary>
        ''' Writes the images as one .ico file: ICONDIR, an ICONDIRENTRY per image, then each image
        ''' as a BITMAPINFOHEADER, its bottom-up BGRA rows and its AND mask.
        ''' </summary>
        Public Sub Save(fileName As String)
            Using writer As New BinaryWriter(File.Create(fileName))
                writer.Write(CUShort(0))
                writer.Write(CUShort(1))
                writer.Write(CUShort(_images.Count))
                Dim offset As Integer = 6 + 16 * _images.Count
                Dim data As New List(Of Byte())
                For Each image As Bitmap In _images
                    data.Add(Encode(image))
                    writer.Write(CByte(image.Width And &HFF))
                    writer.Write(CByte(image.Height And &HFF))
                    writer.Write(CUShort(0))
                    writer.Write(CUShort(1))
                    writer.Write(CUShort(32))
                    writer.Write(data(data.Count - 1).Length)
                    writer.Write(offset)
                    offset += data(data.Count - 1).Length
                Next
                For Each bytes As Byte() In data
                    writer.Write(bytes)
                Next
            End Using
        End Sub

        Private Shared Function Encode(image As Bitmap) As Byte()
            Dim w As Integer = image.Width
            Dim h As Integer = image.Height
            Dim pixels(w * h * 4 - 1) As Byte
            Dim locked As BitmapData = image.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To h - 1
                Marshal.Copy(locked.Scan0 + y * locked.Stride, pixels, y * w * 4, w * 4)
            Next
            image.UnlockBits(locked)
            Dim maskStride As Integer = ((w + 31) \ 32) * 4
            Using stream As New MemoryStream(), writer As New BinaryWriter(stream)
                For Each value As Integer In {40, w, 2 * h}
                    writer.Write(value)
                Next
                writer.Write(CUShort(1))
                writer.Write(CUShort(32))
                writer.Write(0)
                writer.Write(pixels.Length + maskStride * h)
                writer.Write(New Byte(15) {})
                For y As Integer = h - 1 To 0 Step -1
                    writer.Write(pixels, y * w * 4, w * 4)
                Next
                For y As Integer = h - 1 To 0 Step -1
                    Dim row(maskStride - 1) As Byte
                    For x As Integer = 0 To w - 1
                        If pixels((y * w + x) * 4 + 3) = 0 Then row(x \ 8) = row(x \ 8) Or CByte(&H80 >> (x Mod 8))
                    Next
                    writer.Write(row)
                Next
                Return stream.ToArray()
            End Using
        End Function
    End Class

End Namespace

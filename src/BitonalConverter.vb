Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace BitonalConverter

    ''' <summary>
    ''' Turns the drawn text into the black-and-white image that is shown and saved as a 1-bit BMP.
    ''' </summary>
    Public Class Converter

        ''' <summary>
        ''' Returns a new 1-bit bitmap of the same size and leaves the original as it is. A pixel is
        ''' white where its red + green + blue (0 to 765) is above the threshold, black otherwise.
        ''' </summary>
        Public Shared Function ConvertToBitonal(ByVal original As Bitmap, ByVal threshold As Integer) As Bitmap
            Dim destination As New Bitmap(original.Width, original.Height, PixelFormat.Format1bppIndexed)
            Dim data As BitmapData = destination.LockBits(New Rectangle(0, 0, original.Width, original.Height), ImageLockMode.WriteOnly, PixelFormat.Format1bppIndexed)
            Dim bits(data.Stride * data.Height - 1) As Byte
            Dim pixel As Color
            Dim x As Integer
            Dim y As Integer

            For y = 0 To original.Height - 1
                For x = 0 To original.Width - 1
                    pixel = original.GetPixel(x, y)
                    If CInt(pixel.R) + pixel.G + pixel.B > threshold Then
                        ' Index 1 of the 1-bit palette is white; the leftmost pixel is the high bit.
                        bits(y * data.Stride + x \ 8) = bits(y * data.Stride + x \ 8) Or CByte(&H80 >> (x Mod 8))
                    End If
                Next x
            Next y

            Marshal.Copy(bits, 0, data.Scan0, bits.Length)
            destination.UnlockBits(data)
            Return destination
        End Function

    End Class

End Namespace

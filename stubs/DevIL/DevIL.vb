' Stand-in for the DevIL .NET wrapper (DevIL.DevIL.LoadBitmap), which no registry serves. It loads
' the image through the DevIL library itself, libIL.so.1 from Debian's libdevil1c2, and returns
' the pixels as DevIL hands them over: rows in the file's own order, so a .tga comes bottom-up.
Imports System.Drawing
Imports System.Drawing.Imaging

Namespace DevIL

    Public Class DevIL

        Private Const IL_BGRA As Integer = &H80E1
        Private Const IL_UNSIGNED_BYTE As Integer = &H1401
        Private Const IL_IMAGE_WIDTH As Integer = &HDE4
        Private Const IL_IMAGE_HEIGHT As Integer = &HDE5

        Private Declare Sub ilInit Lib "libIL.so.1" ()
        Private Declare Function ilGenImage Lib "libIL.so.1" () As Integer
        Private Declare Sub ilBindImage Lib "libIL.so.1" (ByVal image As Integer)
        Private Declare Ansi Function ilLoadImage Lib "libIL.so.1" (ByVal fileName As String) As Byte
        Private Declare Function ilGetInteger Lib "libIL.so.1" (ByVal mode As Integer) As Integer
        Private Declare Function ilCopyPixels Lib "libIL.so.1" (ByVal x As Integer, ByVal y As Integer, ByVal z As Integer, ByVal width As Integer, ByVal height As Integer, ByVal depth As Integer, ByVal format As Integer, ByVal type As Integer, ByVal data As IntPtr) As Integer
        Private Declare Sub ilDeleteImage Lib "libIL.so.1" (ByVal image As Integer)

        Shared Sub New()
            ilInit()
        End Sub

        Public Shared Function LoadBitmap(ByVal fileName As String) As Bitmap
            Dim image As Integer = ilGenImage()
            ilBindImage(image)
            Try
                ' A path with Windows' backslashes, as Mono's file dialog gives for a folder named
                ' that way, reaches libIL with this system's separator.
                If ilLoadImage(fileName.Replace("\"c, IO.Path.DirectorySeparatorChar)) = 0 Then
                    Throw New IO.FileLoadException("DevIL could not load the image.", fileName)
                End If
                Dim width As Integer = ilGetInteger(IL_IMAGE_WIDTH)
                Dim height As Integer = ilGetInteger(IL_IMAGE_HEIGHT)
                Dim bmp As New Bitmap(width, height, PixelFormat.Format32bppArgb)
                ' 32 bits a pixel make rows of exactly width * 4 bytes, in the BGRA order of GDI+.
                Dim pixels As BitmapData = bmp.LockBits(New Rectangle(0, 0, width, height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                ilCopyPixels(0, 0, 0, width, height, 1, IL_BGRA, IL_UNSIGNED_BYTE, pixels.Scan0)
                bmp.UnlockBits(pixels)
                Return bmp
            Finally
                ilDeleteImage(image)
            End Try
        End Function

    End Class

End Namespace

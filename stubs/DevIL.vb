' Stands in for the DevIL.NET wrapper (DevIL.DevIL.LoadBitmap/SaveBitmap): hands on to Debian's DevIL (libIL.so.1).
Imports System.Drawing.Imaging

Namespace DevIL

    Public NotInheritable Class DevIL
        Private Declare Sub ilInit Lib "libIL.so.1" ()
        Private Declare Function ilEnable Lib "libIL.so.1" (ByVal Mode As Integer) As Byte
        Private Declare Function ilOriginFunc Lib "libIL.so.1" (ByVal Mode As Integer) As Byte
        Private Declare Sub ilGenImages Lib "libIL.so.1" (ByVal Num As Integer, ByRef Images As Integer)
        Private Declare Sub ilBindImage Lib "libIL.so.1" (ByVal Image As Integer)
        Private Declare Sub ilDeleteImages Lib "libIL.so.1" (ByVal Num As Integer, ByRef Images As Integer)
        Private Declare Ansi Function ilLoadImage Lib "libIL.so.1" (ByVal FileName As String) As Byte
        Private Declare Ansi Function ilSaveImage Lib "libIL.so.1" (ByVal FileName As String) As Byte
        Private Declare Function ilGetInteger Lib "libIL.so.1" (ByVal Mode As Integer) As Integer
        Private Declare Function ilCopyPixels Lib "libIL.so.1" (ByVal XOff As Integer, ByVal YOff As Integer, ByVal ZOff As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Depth As Integer, ByVal Format As Integer, ByVal Type As Integer, ByVal Data As IntPtr) As Integer
        Private Declare Sub ilRegisterOrigin Lib "libIL.so.1" (ByVal Origin As Integer)
        Private Declare Function ilTexImage Lib "libIL.so.1" (ByVal Width As Integer, ByVal Height As Integer, ByVal Depth As Integer, ByVal NumChannels As Byte, ByVal Format As Integer, ByVal Type As Integer, ByVal Data As IntPtr) As Byte
        Private Const IL_BGRA As Integer = &H80E1
        Private Const IL_UNSIGNED_BYTE As Integer = &H1401

        Shared Sub New()
            ilInit()
            ilEnable(&H600)         'IL_ORIGIN_SET
            ilOriginFunc(&H602)     'IL_ORIGIN_UPPER_LEFT
            ilEnable(&H620)         'IL_FILE_OVERWRITE
        End Sub

        ''' <summary>
        ''' Loads any image DevIL reads; throws when the file is not one.
        ''' </summary>
        Public Shared Function LoadBitmap(ByVal filename As String) As Bitmap
            Dim id As Integer
            ilGenImages(1, id)
            ilBindImage(id)
            Try
                If ilLoadImage(filename.Replace("\", "/")) = 0 Then Throw New Exception("DevIL could not load " & filename)
                Dim bmp As New Bitmap(ilGetInteger(&HDE4), ilGetInteger(&HDE5), PixelFormat.Format32bppArgb)
                Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                ilCopyPixels(0, 0, 0, bmp.Width, bmp.Height, 1, IL_BGRA, IL_UNSIGNED_BYTE, data.Scan0)
                bmp.UnlockBits(data)
                Return bmp
            Finally
                ilDeleteImages(1, id)
            End Try
        End Function

        ''' <summary>
        ''' Saves in the format DevIL takes from the extension, overwriting; throws on failure.
        ''' </summary>
        Public Shared Sub SaveBitmap(ByVal filename As String, ByVal bitmap As Bitmap)
            Dim id As Integer
            ilGenImages(1, id)
            ilBindImage(id)
            Dim data As BitmapData = bitmap.LockBits(New Rectangle(0, 0, bitmap.Width, bitmap.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Try
                ilTexImage(bitmap.Width, bitmap.Height, 1, 4, IL_BGRA, IL_UNSIGNED_BYTE, data.Scan0)
                ilRegisterOrigin(&H602)     'IL_ORIGIN_UPPER_LEFT: the rows were copied top down
                If ilSaveImage(filename.Replace("\", "/")) = 0 Then Throw New Exception("DevIL could not save " & filename)
            Finally
                bitmap.UnlockBits(data)
                ilDeleteImages(1, id)
            End Try
        End Sub
    End Class

End Namespace

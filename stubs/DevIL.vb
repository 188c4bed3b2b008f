' Stands in for the DevIL.NET wrapper (DevIL.DevIL.LoadBitmap/SaveBitmap): hands on to Debian's DevIL (libIL.so.1).
' That libIL has no OpenEXR or JPEG 2000 codec, so .exr and .jp2 go through Debian's ffmpeg by way of a
' temporary .png; .pnm is saved by DevIL's PNM writer by type, as its ilSaveImage does not map that extension.
Imports System.Drawing.Imaging
Imports System.IO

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
        Private Declare Ansi Function ilSave Lib "libIL.so.1" (ByVal Type As Integer, ByVal FileName As String) As Byte
        Private Declare Function ilGetInteger Lib "libIL.so.1" (ByVal Mode As Integer) As Integer
        Private Declare Function ilCopyPixels Lib "libIL.so.1" (ByVal XOff As Integer, ByVal YOff As Integer, ByVal ZOff As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Depth As Integer, ByVal Format As Integer, ByVal Type As Integer, ByVal Data As IntPtr) As Integer
        Private Declare Sub ilRegisterOrigin Lib "libIL.so.1" (ByVal Origin As Integer)
        Private Declare Function ilTexImage Lib "libIL.so.1" (ByVal Width As Integer, ByVal Height As Integer, ByVal Depth As Integer, ByVal NumChannels As Byte, ByVal Format As Integer, ByVal Type As Integer, ByVal Data As IntPtr) As Byte
        Private Const IL_BGRA As Integer = &H80E1
        Private Const IL_UNSIGNED_BYTE As Integer = &H1401
        Private Const IL_PNM As Integer = &H42B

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
            If ByFFmpeg(filename) Then
                Dim png As String = TempPng()
                Try
                    FFmpeg(filename, png)
                    Return LoadBitmap(png)
                Finally
                    File.Delete(png)
                End Try
            End If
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
            If ByFFmpeg(filename) Then
                Dim png As String = TempPng()
                Try
                    SaveBitmap(png, bitmap)
                    FFmpeg(png, filename)
                Finally
                    File.Delete(png)
                End Try
                Return
            End If
            Dim id As Integer
            ilGenImages(1, id)
            ilBindImage(id)
            Dim data As BitmapData = bitmap.LockBits(New Rectangle(0, 0, bitmap.Width, bitmap.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Try
                ilTexImage(bitmap.Width, bitmap.Height, 1, 4, IL_BGRA, IL_UNSIGNED_BYTE, data.Scan0)
                ilRegisterOrigin(&H602)     'IL_ORIGIN_UPPER_LEFT: the rows were copied top down
                Dim saved As Byte = If(Path.GetExtension(filename).ToLower = ".pnm", ilSave(IL_PNM, filename.Replace("\", "/")), ilSaveImage(filename.Replace("\", "/")))
                If saved = 0 Then Throw New Exception("DevIL could not save " & filename)
            Finally
                bitmap.UnlockBits(data)
                ilDeleteImages(1, id)
            End Try
        End Sub

        ''' <summary>.exr and .jp2, which this libIL neither reads nor writes.</summary>
        Private Shared Function ByFFmpeg(ByVal filename As String) As Boolean
            Return {".exr", ".jp2"}.Contains(Path.GetExtension(filename).ToLower)
        End Function

        Private Shared Function TempPng() As String
            Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        End Function

        ''' <summary>
        ''' Converts one image file into another with Debian's ffmpeg, overwriting; throws on failure.
        ''' </summary>
        Private Shared Sub FFmpeg(ByVal source As String, ByVal target As String)
            Dim info As New Diagnostics.ProcessStartInfo("ffmpeg", "-nostdin -v error -y -i """ & source.Replace("\", "/") & """ """ & target.Replace("\", "/") & """") With {.UseShellExecute = False}
            Using p As Diagnostics.Process = Diagnostics.Process.Start(info)
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New Exception("ffmpeg could not convert " & source & " to " & target)
            End Using
        End Sub
    End Class

End Namespace

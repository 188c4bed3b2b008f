'' Stand-in for the program's installer: lays, where absent, what the installer put in place and
'' the program reads: the registry values "Language" ("en") and "Value" (the install date, as a
'' date string) under HKEY_LOCAL_MACHINE\Software\Ixteto\DrameLor Converter Lite\V3.0, and the
'' error-tracking database (My Documents\Ixteto\DrameLor Converter Lite\V3.0\error_tracking.mdb,
'' a SQLite file) made from error_tracking.sql beside this exe.
Imports System.IO
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

Module Setup
    Sub Main()
        Dim key As String = "HKEY_LOCAL_MACHINE\Software\Ixteto\DrameLor Converter Lite\V3.0"
        If Registry.GetValue(key, "Language", Nothing) Is Nothing Then Registry.SetValue(key, "Language", "en")
        If Registry.GetValue(key, "Value", Nothing) Is Nothing Then Registry.SetValue(key, "Value", Now.ToString("yyyy-MM-dd"))
        Dim db As String = FileIO.SpecialDirectories.MyDocuments & "/Ixteto/DrameLor Converter Lite/V3.0/error_tracking.mdb"
        If Not File.Exists(db) Then
            Directory.CreateDirectory(Path.GetDirectoryName(db))
            Using cn As New SqliteConnection("Data Source=" & db)
                cn.Open()
                Using cmd As New SqliteCommand(File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "error_tracking.sql"), cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End If
    End Sub
End Module

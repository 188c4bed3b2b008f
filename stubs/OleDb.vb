' Stands in for the Jet OLEDB provider (System.Data.OleDb): hands on to SQLite through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Friend Sqlite As SqliteConnection

        ''' <summary>
        ''' Only the Data Source of the connection string is used; like Jet, a missing file is not created.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim path As String = ""
            For Each part As String In connectionString.Split(";"c)
                ' The value is kept exactly as written after "Data Source=", so quotes around a
                ' path stay part of it, whereas System.Data.OleDb's connection string parsing
                ' strips such quotes; a path holding ";" is also cut short here.
                If part.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then path = part.Trim.Substring(12)
            Next
            Sqlite = New SqliteConnection("Data Source=" & path.Replace("\", "/") & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private Sqlite As SqliteCommand
        Public ReadOnly Property Parameters As OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Sqlite = New SqliteCommand(cmdText, connection.Sqlite)
            Parameters = New OleDbParameterCollection(Sqlite)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Sqlite.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Sqlite.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private Sqlite As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Sqlite = command
        End Sub

        ''' <summary>
        ''' Parameters are positional (? in the SQL), so the name is not used.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Sqlite.Parameters.Add(New SqliteParameter With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataReader
        Private Sqlite As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Sqlite = reader
        End Sub

        Public Function Read() As Boolean
            Return Sqlite.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Sqlite(ordinal)
            End Get
        End Property

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

End Namespace

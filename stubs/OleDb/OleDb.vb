' Replacement for the Jet OLE DB provider (System.Data.OleDb), which can't be had here: Mono's
' OleDbConnection.Open throws. Only what ModuleAccess calls. It hands on to SQLite
' (Mono.Data.Sqlite): Open reads the Data Source and loads the SQL script of the same name with
' the extension .sql into an in-memory database; the SQL runs as given, '?' parameters bound in
' order.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly source As String
        Friend Db As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().ToLowerInvariant() = "data source" Then source = pair(1).Trim()
            Next
        End Sub

        Public Sub Open()
            Dim script As String = File.ReadAllText(Path.ChangeExtension(source, ".sql"))
            Db = New SqliteConnection("Data Source=:memory:")
            Db.Open()
            Using load As New SqliteCommand(script, Db)
                load.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Close()
            Db = Nothing
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection()

        Public Sub New(ByVal cmdText As String, ByVal conn As OleDbConnection)
            sql = cmdText
            connection = conn
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd As New SqliteCommand(sql, connection.Db)
            For Each value As Object In Parameters.Values
                cmd.Parameters.Add(New SqliteParameter() With {.Value = value})
            Next
            Return New OleDbDataReader(cmd.ExecuteReader())
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New Collections.Generic.List(Of Object)

        ' Parameters are positional ('?'), so the name is not used.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal sqliteReader As SqliteDataReader)
            reader = sqliteReader
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return reader.GetValue(ordinal)
            End Get
        End Property

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

End Namespace

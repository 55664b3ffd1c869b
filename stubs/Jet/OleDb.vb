' Stands in for System.Data.OleDb with the Jet 4.0 provider, which Mono does not implement:
' only the members the program calls, handing on to SQLite through Mono.Data.Sqlite.
' Database.mdb is a SQLite file. Compiled into the program off Windows only.
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            ' Jet names the file after "Data Source=", with Windows backslashes; like Jet, a
            ' missing file is an error, not a new database.
            Dim File As String = Regex.Match(connectionString, "Data Source=([^;]*)").Groups(1).Value
            Sqlite = New SqliteConnection("Data Source=" & File.Replace("\", "/") & ";FailIfMissing=True")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Private ReadOnly Testo As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Testo = cmdText
            Me.Connection = connection
        End Sub

        Private Function Comando() As SqliteCommand
            ' Jet's COUNTER is SQLite's auto-numbered INTEGER primary key; ? is bound by position.
            Dim cmd As New SqliteCommand(Regex.Replace(Testo, "\bCOUNTER\b", "INTEGER", RegexOptions.IgnoreCase), Connection.Sqlite)
            For Each Valore As Object In Parameters.Valori
                cmd.Parameters.Add(New SqliteParameter With {.Value = Valore})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Comando().ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Return Comando().ExecuteScalar()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Valori As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Valori.Add(value)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Lettore As SqliteDataReader

        Friend Sub New(ByVal lettore As SqliteDataReader)
            Me.Lettore = lettore
        End Sub

        Public Function Read() As Boolean
            Return Lettore.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return Lettore.GetValue(i)
            End Get
        End Property

        Public Sub Close()
            Lettore.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
    End Class

End Namespace

' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), a Windows database engine that
' Mono does not implement. It holds only the OleDb members that src/Data/DataBase.vb calls and
' hands their work on to SQLite (Mono.Data.Sqlite), so the database file is an SQLite file.
Imports System.Collections.Generic
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbException
        Inherits Exception
        Public Sub New(ByVal Inner As Exception)
            MyBase.New(Inner.Message, Inner)
        End Sub
    End Class

    Friend Class OleDbConnection
        Friend ReadOnly Sqlite As New SqliteConnection
        Private Text As String = ""

        Public Property ConnectionString() As String
            Get
                Return Text
            End Get
            Set(ByVal Value As String)
                Text = Value
                ' The Provider part names Jet; like Jet, SQLite is told not to make a missing file.
                Sqlite.ConnectionString = Text.Replace("Provider=Microsoft.Jet.OLEDB.4.0;", "") & ";FailIfMissing=True"
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Try
                Sqlite.Open()
            Catch Ex As SqliteException
                Throw New OleDbException(Ex)
            End Try
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Friend Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>The name is ignored: values are bound to the ? marks by order.</summary>
        Public Sub AddWithValue(ByVal Name As String, ByVal Value As Object)
            Values.Add(Value)
        End Sub
    End Class

    Friend Class OleDbCommand
        Public CommandText As String
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New(ByVal CMD As String, ByVal Conn As OleDbConnection)
            CommandText = CMD
            Connection = Conn
        End Sub

        Friend Function ToSqlite() As SqliteCommand
            Dim Command As New SqliteCommand(CommandText, Connection.Sqlite)
            For Each Value As Object In Parameters.Values
                Command.Parameters.Add(New SqliteParameter With {.Value = Value})
            Next
            Return Command
        End Function

        Public Function ExecuteNonQuery() As Integer
            Try
                Return ToSqlite().ExecuteNonQuery()
            Catch Ex As SqliteException
                Throw New OleDbException(Ex)
            End Try
        End Function
    End Class

    Friend Class OleDbDataAdapter
        Public SelectCommand As OleDbCommand

        Public Sub New(ByVal CMD As String, ByVal Conn As OleDbConnection)
            SelectCommand = New OleDbCommand(CMD, Conn)
        End Sub

        Public Sub New(ByVal Command As OleDbCommand)
            SelectCommand = Command
        End Sub

        Public Function Fill(ByVal DataSet As DataSet, ByVal TableName As String) As Integer
            Try
                Return New SqliteDataAdapter(SelectCommand.ToSqlite()).Fill(DataSet, TableName)
            Catch Ex As SqliteException
                Throw New OleDbException(Ex)
            End Try
        End Function
    End Class

End Namespace

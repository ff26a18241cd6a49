' Wraps one OLE DB connection to a Jet database file together with one DataSet that callers read
' results from. The constructor turns the file name into a connection string and opens the
' connection straight away, and every command afterwards runs on that same connection. The Fill
' overloads load a query's rows into DataSet under a table name and replace any earlier table of
' that name, so callers index DataSet.Tables by that name right after the call. Errors are shown
' in message boxes instead of being thrown, so callers carry on after a failure.
Option Compare Text
#Region " ClassHeader "
Option Explicit On
Option Strict On

#End Region

#Region " Imports "
Imports System
Imports System.Data
Imports System.Data.OleDb

#End Region


Namespace Data
    Public Class DataBase


#Region " Members "
        ''' <summary>
        ''' Shared by the adapter and every command built below; the commands need it open, which
        ''' the constructor does.
        ''' </summary>
        Private Connection As New OleDb.OleDbConnection
        Public DataSet As New DataSet
        ''' <summary>
        ''' Created with empty command text; the Fill overloads without values set
        ''' SelectCommand.CommandText before each use.
        ''' </summary>
        Private Adapter As New OleDb.OleDbDataAdapter("", Connection)

#End Region

#Region " Properties "

        Public Property ConnectionString() As String
            Get
                Return Connection.ConnectionString
            End Get
            Set(ByVal Value As String)
                Connection.ConnectionString = Value
            End Set
        End Property

#End Region


#Region " Constructors "
        Public Sub New(ByVal FileName As String)
            ConnectionString = CreateOLEDBConnectionString(FileName)
            ' A failure here is only shown in a message box, so the object still exists with a
            ' closed connection.
            OpenConnection()
        End Sub

#End Region

#Region " Public Methods "
        Public Sub CloseConnection()
            Connection.Close()

        End Sub
        Public Sub OpenConnection()
            Try
                Connection.Open()
            Catch Ex As OleDb.OleDbException
                Beep()
                MsgBox(Ex.ToString, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "OLEDB Error")
            Catch ex As Exception
                Beep()
                MsgBox(ex.ToString)
            End Try
        End Sub
        Public Sub Fill(ByVal CMD As String, ByVal TableName As String)
            Try
                ' The old table is removed first, because Fill into an existing table would add
                ' rows to it. If the query then fails, an empty table takes its place.
                If DataSet.Tables.Contains(TableName) Then DataSet.Tables.Remove(TableName)
                Adapter.SelectCommand.CommandText = CMD
                Adapter.Fill(DataSet, TableName)
            Catch Ex As Exception
                MsgBox(Ex.ToString)
                If Not DataSet.Tables.Contains(TableName) Then DataSet.Tables.Add(TableName)
            End Try
        End Sub
        ''' <summary>
        ''' Values bind in order to the ? marks in CMD, since OLE DB parameters are positional; a
        ''' Nothing value is sent as an empty string. A call with only two strings goes to the
        ''' overload above instead.
        ''' </summary>
        Public Sub Fill(ByVal CMD As String, ByVal TableName As String, ByVal ParamArray Values() As Object)
            Try
                If DataSet.Tables.Contains(TableName) Then DataSet.Tables.Remove(TableName)
                Dim SelectCommand As New OleDbCommand(CMD, Connection)
                For Each Value As Object In Values
                    SelectCommand.Parameters.AddWithValue("?", If(Value, String.Empty))
                Next
                Dim ParamAdapter As New OleDbDataAdapter(SelectCommand)
                ParamAdapter.Fill(DataSet, TableName)
            Catch Ex As Exception
                MsgBox(Ex.ToString)
                If Not DataSet.Tables.Contains(TableName) Then DataSet.Tables.Add(TableName)
            End Try
        End Sub
        Public Sub Fill(ByVal TableName As String)
            Try
                ' TableName serves both as the SQL table name and as the DataSet key.
                Adapter.SelectCommand.CommandText = "Select * From " & TableName
                If DataSet.Tables.Contains(TableName) Then DataSet.Tables.Remove(TableName)
                Adapter.Fill(DataSet, TableName)
            Catch Ex As Exception
                MsgBox(Ex.ToString)
                If Not DataSet.Tables.Contains(TableName) Then DataSet.Tables.Add(TableName)
            End Try
        End Sub
        Public Sub ExecuteNonQuery(ByVal SQL As String)
            Try
                Dim OleDbCommand As New OleDbCommand(SQL, Connection)
                OleDbCommand.ExecuteNonQuery()
            Catch Ex As OleDb.OleDbException
                Beep()
                MsgBox(Ex.ToString)
            Catch ex As Exception
                Beep()
                MsgBox(ex.ToString)
            End Try
        End Sub
        ''' <summary>
        ''' Returns the affected row count; when the command fails the Catch blocks fall through to
        ''' End Function, so the result is 0, which AddDisc relies on.
        ''' </summary>
        Public Function ExecuteNonQuery(ByVal SQL As String, ByVal ParamArray Values() As Object) As Integer
            Try
                Dim OleDbCommand As New OleDbCommand(SQL, Connection)
                For Each Value As Object In Values
                    OleDbCommand.Parameters.AddWithValue("?", If(Value, String.Empty))
                Next
                Return OleDbCommand.ExecuteNonQuery()
            Catch Ex As OleDb.OleDbException
                Beep()
                MsgBox(Ex.ToString)
            Catch ex As Exception
                Beep()
                MsgBox(ex.ToString)
            End Try
        End Function
        Public Function ConnectionState() As ConnectionState
            Return Connection.State
        End Function
#Region "SQL Functions Done By Me"
        ''' <summary>
        ''' Builds a Jet 4.0 provider string with the file name as Data Source, used as given.
        ''' </summary>
        Private Shared Function CreateOLEDBConnectionString(ByVal DataSource As String) As String
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataSource
        End Function
        Public Sub CreateTable(ByVal TableName As String, ByVal Columns As String)
            Dim CMD As String = "CREATE TABLE " & TableName & "(" & Columns & ")"
            MsgBox(CMD)
        End Sub
        ''' <summary>
        ''' Uses its own DataSet and adapter, so the shared DataSet is untouched. Condition is
        ''' placed in the WHERE clause as given, and errors here are not caught. Returns the first
        ''' matching row, or Nothing when none match.
        ''' </summary>
        Public Function GetDataRow(ByVal TableName As String, ByVal Condition As String) As DataRow
            Dim RowDataSet As New DataSet
            Dim RowAdapter As New OleDbDataAdapter("SELECT * FROM " & TableName & " WHERE " & Condition, Connection)
            RowAdapter.Fill(RowDataSet, TableName)
            If RowDataSet.Tables(TableName).Rows.Count > 0 Then
                Return RowDataSet.Tables(TableName).Rows(0)
            Else
                Return Nothing
            End If
        End Function
#End Region

#End Region

    End Class

End Namespace

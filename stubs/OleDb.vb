' Stand-in for System.Data.OleDb and the Jet engine behind it (Mono's OleDb classes throw in every
' constructor): the members the program calls, handing the work on to SQLite (Mono.Data.Sqlite).
' Like OLE DB it binds parameters by position, not by name. A database file that is not there yet
' is made from the schema file beside it (same name, extension .sql).
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        LongVarBinary = 205
    End Enum

    Public Class OleDbConnection
        Private sqlite As SqliteConnection

        Public Property ConnectionString() As String

        Public ReadOnly Property State() As ConnectionState
            Get
                Return If(sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Sub Open()
            If sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim builder As New Common.DbConnectionStringBuilder
            builder.ConnectionString = ConnectionString
            ' Jet takes a Windows path.
            Dim file As String = CStr(builder("Data Source")).Replace("\"c, Path.DirectorySeparatorChar)
            Dim schema As String = Nothing
            If Not IO.File.Exists(file) Then schema = IO.File.ReadAllText(Path.ChangeExtension(file, ".sql"))
            sqlite = New SqliteConnection("Data Source=" & file)
            sqlite.Open()
            If schema IsNot Nothing Then CreateCommand(schema, New OleDbParameterCollection).ExecuteNonQuery()
        End Sub

        Public Sub Close()
            If sqlite IsNot Nothing Then sqlite.Dispose()
            sqlite = Nothing
        End Sub

        ' Each @name in the SQL takes the next parameter in the collection.
        Friend Function CreateCommand(ByVal sql As String, ByVal parameters As OleDbParameterCollection) As SqliteCommand
            Dim command As New SqliteCommand(Regex.Replace(sql, "@\w+", "?"), sqlite)
            For Each parameter As OleDbParameter In parameters
                If parameter.Value Is Nothing Then Throw New InvalidOperationException("No value given for one or more required parameters.")
                command.Parameters.Add(New SqliteParameter With {.Value = parameter.Value})
            Next
            Return command
        End Function
    End Class

    Public Class OleDbParameter
        Public Property Value() As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        ' The name is not used: parameters bind by position.
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.Value = value}
            Add(parameter)
            Return parameter
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Return AddWithValue(parameterName, Nothing)
        End Function
    End Class

    Public Class OleDbCommand
        Public Property Connection() As OleDbConnection
        Public Property CommandText() As String
        Public Property CommandType() As CommandType
        Public ReadOnly Property Parameters() As New OleDbParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = Connection.CreateCommand(CommandText, Parameters)
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits ComponentModel.Component

        Public Property SelectCommand() As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand With {.CommandText = selectCommandText, .Connection = selectConnection}
        End Sub

        ' Opens a closed connection for the fill and closes it again, as a data adapter does.
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim connection As OleDbConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = connection.State = ConnectionState.Closed
            If wasClosed Then connection.Open()
            Try
                Using command As SqliteCommand = connection.CreateCommand(SelectCommand.CommandText, SelectCommand.Parameters), adapter As New SqliteDataAdapter(command)
                    Return adapter.Fill(dataSet, srcTable)
                End Using
            Finally
                If wasClosed Then connection.Close()
            End Try
        End Function
    End Class

End Namespace

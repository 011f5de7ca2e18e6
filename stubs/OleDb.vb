' Stand-in for System.Data.OleDb (provider Microsoft.ACE.OLEDB.12.0, Windows only) as Mackerel2 calls it.
' Compiled only where the real provider can't be had. The connection string's Data Source is an SQLite
' database file (schema: src/Mackerel.sql); the work is done by Mono.Data.Sqlite.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Db As SqliteConnection
        Private ReadOnly source As String

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Dim b As New Common.DbConnectionStringBuilder()
            b.ConnectionString = connectionString
            source = CStr(b("Data Source"))
        End Sub

        Public Sub Open()
            ' A missing file is refused, as the real provider refuses it.
            Db = New SqliteConnection("Data Source=" & source & ";FailIfMissing=True")
            Db.Open()
        End Sub

        Public Sub Close()
            Db.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        ' OLE DB binds parameters by position, in the order added; the name is not used.
        Public Sub AddWithValue(parameterName As String, value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function

        ' The Access SQL in SQLite's words: every @name becomes a positional ?, and SELECT TOP n ... becomes ... LIMIT n.
        Friend Function ToSqlite() As SqliteCommand
            Dim sql As String = Regex.Replace(CommandText, "@\w+", "?")
            sql = Regex.Replace(sql, "^\s*SELECT\s+TOP\s+(\d+)\s+(.*)$", "SELECT $2 LIMIT $1", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Dim c As New SqliteCommand(sql, Connection.Db)
            For Each v As Object In Parameters
                c.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return c
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly command As OleDbCommand

        Public Sub New(selectCommand As OleDbCommand)
            command = selectCommand
        End Sub

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return New SqliteDataAdapter(command.ToSqlite()).Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace

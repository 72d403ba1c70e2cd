' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which does not run here.
' It declares only the classes and members that the program calls and hands the work on to
' SQLite through Mono.Data.Sqlite, on the file that "Data Source=" names. Jet's date literals
' (#...# in the current culture) become SQLite text dates 'yyyy-MM-dd', as the tables store them.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim file As String = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            Sqlite = New SqliteConnection("Data Source=" & file)
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub

        ' Jet's #date# literals outside quoted strings become 'yyyy-MM-dd'.
        Friend Shared Function ToSqlite(ByVal sql As String) As String
            Return Regex.Replace(sql, "'(?:[^']|'')*'|#([^#']+)#", _
                Function(m As Match) If(m.Groups(1).Success, _
                    "'" & Date.Parse(m.Groups(1).Value, CultureInfo.CurrentCulture).ToString("yyyy-MM-dd") & "'", m.Value))
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private adapter As SqliteDataAdapter

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            adapter = New SqliteDataAdapter(OleDbConnection.ToSqlite(sql), connection.Sqlite)
        End Sub

        ' Mono's DataGrid fails when it takes the focus on an empty read-only grid whose view offers
        ' a new row. Every grid here is read-only, so the filled tables' views offer none.
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Fill = adapter.Fill(dataSet)
            For Each table As DataTable In dataSet.Tables
                table.DefaultView.AllowNew = False
            Next
        End Function
    End Class

    Public Class OleDbCommand
        Private command As SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            command = New SqliteCommand(OleDbConnection.ToSqlite(sql), connection.Sqlite)
            Parameters = New OleDbParameterCollection(command)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return command.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return command.ExecuteScalar()
        End Function
    End Class

    ' Jet's parameters are positional (?), so the name is not kept.
    Public Class OleDbParameterCollection
        Private command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.command = command
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Dim p As SqliteParameter = command.CreateParameter()
            p.Value = value
            command.Parameters.Add(p)
        End Sub
    End Class

End Namespace

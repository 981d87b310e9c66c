' Stand-in for the Jet OLE DB provider (System.Data.OleDb with Provider=Microsoft.Jet.OLEDB.4.0), which
' Mono does not implement: only the members that MojePripojení calls, the work done by SQLite through
' Mono.Data.Sqlite on the file that Data Source names.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ' As the provider, an open connection cannot be opened again.
        Public Sub Open()
            If Sqlite IsNot Nothing AndAlso Sqlite.State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim zdroj As String = ""
            For Each cast As String In ConnectionString.Split(";"c)
                If cast.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then zdroj = cast.Trim.Substring(12)
            Next
            Sqlite = OpenFile(zdroj)
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        ' As Jet, a missing file is an error. A Windows path (D:\a\b.mdb) is read as D/a/b.mdb under
        ' the current folder.
        Friend Shared Function OpenFile(ByVal soubor As String) As SqliteConnection
            If soubor.Length > 1 AndAlso soubor(1) = ":"c Then soubor = soubor(0) & soubor.Substring(2)
            soubor = soubor.Replace("\"c, Path.DirectorySeparatorChar)
            Dim spojeni As New SqliteConnection("Data Source=" & soubor & ";FailIfMissing=True")
            spojeni.Open()
            Return spojeni
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend Hodnoty As New List(Of Object)

        ' Jet binds ? parameters by position: the name is not used.
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            Hodnoty.Add(value)
            Return value
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function

        ' Jet's "DELETE T.* FROM T", which SQLite does not accept, runs as "DELETE FROM T".
        Friend Function ToSqlite() As SqliteCommand
            Dim sql As String = Regex.Replace(CommandText, "^\s*DELETE\s+\S+\.\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            Dim prikaz As New SqliteCommand(sql, Connection.Sqlite)
            For Each hodnota As Object In Parameters.Hodnoty
                prikaz.Parameters.Add(New SqliteParameter With {.Value = hodnota})
            Next
            Return prikaz
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return New SqliteDataAdapter(SelectCommand.ToSqlite()).Fill(dataSet)
        End Function
    End Class

End Namespace

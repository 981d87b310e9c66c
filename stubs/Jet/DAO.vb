' Stand-in for DAO (COM, not on this machine): only the members that MojePripojení.JmenaTabulek calls.
' The tables are read from SQLite's catalogue of the file that the Jet stand-in opens.
Imports System.Data.OleDb
Imports Mono.Data.Sqlite

Namespace Global.DAO

    Public Class DBEngine
        Public Function OpenDatabase(ByVal Name As String) As Database
            Dim db As New Database With {.Sqlite = OleDbConnection.OpenFile(Name)}
            Using cteni As SqliteDataReader = New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'table' ORDER BY name", db.Sqlite).ExecuteReader()
                While cteni.Read()
                    db.TableDefs.Add(New TableDef With {.Name = cteni.GetString(0)})
                End While
            End Using
            Return db
        End Function
    End Class

    Public Class Database
        Public ReadOnly Property TableDefs As New List(Of TableDef)
        Friend Sqlite As SqliteConnection

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class TableDef
        Public Property Name As String
    End Class

End Namespace

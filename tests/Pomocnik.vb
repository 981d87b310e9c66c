Imports System.Diagnostics
Imports MojePripojeniNet.N1
Imports Barvy

Module Pomocnik

    ' An empty file is an empty SQLite database.
    Function NovaDatabaze(Optional ByVal slozka As String = Nothing) As String
        Dim soubor As String = Path.Combine(If(slozka, Path.GetTempPath()), Guid.NewGuid().ToString("N") & ".mdb")
        File.WriteAllBytes(soubor, {})
        Return soubor
    End Function

    ' A new database whose table T (A TEXT, B INTEGER) holds the row ('x', 1).
    Function Tabulka(Optional ByVal slozka As String = Nothing) As String
        Dim db As String = NovaDatabaze(slozka)
        MojePripojení.VlozRadek(db, "CREATE TABLE T (A TEXT, B INTEGER); INSERT INTO T VALUES ('x', 1);")
        Return db
    End Function

    Function Cti(ByVal db As String, ByVal sql As String) As DataTable
        Dim data As DataSet = Nothing
        Call New MojePripojení With {.SQL = sql}.spojení(db, data)
        Return data.Tables(0)
    End Function

    Function Tabulky(ByVal db As String) As String()
        Dim jmena As New Collection
        Call New MojePripojení().JmenaTabulek(db, jmena)
        Return jmena.Cast(Of String).ToArray()
    End Function

    Private casovac As Timer

    ' Answers the modal boxes that the next clicks open, in turn: each pair of arguments is the text to
    ' type into the box's focused field (Nothing: none) and the button to press. What is left unanswered
    ' stays in the queue until the next call.
    Function Odpovidej(ByVal ParamArray odpovedi() As String) As Queue(Of String)
        Dim fronta As New Queue(Of String)(odpovedi)
        If casovac IsNot Nothing Then casovac.Dispose()
        casovac = New Timer With {.Interval = 50}
        AddHandler casovac.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                    Dim tlacitko As Control = Ovladace(box).FirstOrDefault(Function(c) TypeOf c Is Button AndAlso c.Text = fronta.ElementAt(1))
                    If tlacitko Is Nothing Then Continue For
                    Dim text As String = fronta.Dequeue()
                    fronta.Dequeue()
                    If text IsNot Nothing Then box.ActiveControl.Text = text
                    CType(tlacitko, Button).PerformClick()
                    If fronta.Count = 0 Then casovac.Dispose()
                    Exit For
                Next
            End Sub
        casovac.Start()
        Return fronta
    End Function

    Function Ovladace(ByVal rodic As Control) As IEnumerable(Of Control)
        Return rodic.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Ovladace(c)))
    End Function

End Module

' The Service1 stand-in on localhost:8091, working in a folder of its own where Barvy's
' D:\soubory_barvy\*.mdb are made from the shipped SQL. Barvy's setting points at it: under Mono the
' settings come from the runner's config file, not from this assembly's.
Public Class Sluzba
    Implements IDisposable

    Private Shared ReadOnly Koren As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Public ReadOnly Slozka As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "D", "soubory_barvy")
    Private ReadOnly host As Process

    Public Sub New()
        Directory.CreateDirectory(Slozka)
        For Each db As String In {"Barvy", "vysledky"}
            File.WriteAllBytes(Path.Combine(Slozka, db & ".mdb"), {})
            MojePripojení.VlozRadek(Path.Combine(Slozka, db & ".mdb"), File.ReadAllText(Path.Combine(Koren, "002_Barvy", "data", db & ".sql")))
        Next
        host = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Koren, "stubs", "Service1", "bin", "Service1Host.exe") & """ 8091 """ & Path.Combine(Koren, "stubs", "Service1") & """") With {
            .WorkingDirectory = Path.GetFullPath(Path.Combine(Slozka, "..", "..")), .UseShellExecute = False, .RedirectStandardOutput = True})
        host.StandardOutput.ReadLine()
        MySettings.Default("Barvy_cz_quavitec_ped_boss_Service1") = "http://localhost:8091/Service1.asmx"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Kill()
    End Sub

End Class

<CollectionDefinition("Sluzba")>
Public Class SluzbaKolekce
    Implements ICollectionFixture(Of Sluzba)
End Class

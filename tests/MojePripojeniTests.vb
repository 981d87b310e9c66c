Imports MojePripojeniNet.N1

Public Class MojePripojeniTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so an SQL value set in one test never reaches
    ''' another.
    ''' </summary>
    Private ReadOnly knihovna As New MojePripojení

    <Fact>
    Public Sub SpojeniFillsTheDataSetFromTheSqlProperty()
        ' Tabulka makes a new file for each test, so no test sees another's rows.
        Dim radek As DataRow = Cti(Tabulka(), "SELECT A, B FROM T;").Rows(0)
        Assert.Equal({"x", "1"}, {radek(0).ToString(), radek(1).ToString()})
    End Sub

    <Fact>
    Public Sub AFailedQueryClosesTheConnectionForTheNextOne()
        Dim db As String = Tabulka()
        Dim data As DataSet = Nothing
        knihovna.SQL = "SELECT * FROM Chybi;"
        Assert.ThrowsAny(Of Exception)(Sub() knihovna.spojení(db, data))
        knihovna.SQL = "SELECT A FROM T;"
        ' The same instance must work again straight after the query that threw.
        knihovna.spojení(db, data)
        Assert.Equal(1, data.Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub VlozRadekBindsTheValuesAsParameters()
        Dim db As String = Tabulka()
        ' The apostrophe would end the string literal if the value were pasted into the SQL text;
        ' bound as a parameter, it is stored as it is and found with the quote doubled.
        MojePripojení.VlozRadek(db, "T", "O'Brien", 2)
        Assert.Equal(1, Cti(db, "SELECT * FROM T WHERE A = 'O''Brien' AND B = 2;").Rows.Count)
        MojePripojení.VlozRadek(db, "T", Nothing, 3)
        Assert.Equal(1, Cti(db, "SELECT * FROM T WHERE A IS NULL AND B = 3;").Rows.Count)
    End Sub

    <Fact>
    Public Sub VytvorTabulkuVlozRadekAndUpdateRunTheirStatements()
        Dim db As String = NovaDatabaze()
        knihovna.VytvorTabulku(db, "CREATE TABLE Zaci (Jmeno TEXT);")
        MojePripojení.VlozRadek(db, "INSERT INTO Zaci VALUES ('Eva');")
        knihovna.Update(db, "UPDATE Zaci SET Jmeno = 'Petr';")
        Assert.Equal("Petr", Cti(db, "SELECT * FROM Zaci;").Rows.Cast(Of DataRow).Single()(0))
    End Sub

    <Fact>
    Public Sub VymazDeletesAllRowsAndKeepsTheTable()
        Dim db As String = Tabulka()
        knihovna.Vymaz(db, "T")
        Assert.Equal(0, Cti(db, "SELECT * FROM T;").Rows.Count)
    End Sub

    <Fact>
    Public Sub OdstranTabulkuDropsTheTable()
        Dim db As String = Tabulka()
        knihovna.OdstranTabulku(db, "T")
        Assert.Empty(Tabulky(db))
    End Sub

    <Fact>
    Public Sub JmenaTabulekSkipsMSysTables()
        Dim db As String = Tabulka()
        knihovna.VytvorTabulku(db, "CREATE TABLE MSysObjects (Id INTEGER);")
        knihovna.VytvorTabulku(db, "CREATE TABLE Zaci (Jmeno TEXT);")
        Assert.Equal({"T", "Zaci"}, Tabulky(db))
    End Sub

    <Fact>
    Public Sub AMissingDatabaseFileIsAnErrorAndIsNotCreated()
        ' A fresh GUID name in the temp folder cannot already exist.
        Dim db As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")
        knihovna.SQL = "SELECT 1;"
        Assert.ThrowsAny(Of Exception)(Sub() knihovna.spojení(db, Nothing))
        ' The failed open must not leave behind an empty file, which would then count as a
        ' database.
        Assert.False(File.Exists(db))
    End Sub

End Class

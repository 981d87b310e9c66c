' The library's example: runs each job of MojePripojení on the database file given on the command line.
Module Program

    ''' <summary>
    ''' Each step works on the one file named by the first argument, in this order: the table is
    ''' created, filled, changed, listed, emptied and finally dropped, so a later run can create it
    ''' again.
    ''' </summary>
    Sub Main(ByVal args() As String)
        Dim db As String = args(0)
        Dim knihovna As New MojePripojeniNet.N1.MojePripojení

        knihovna.VytvorTabulku(db, "CREATE TABLE Zaci (Jmeno TEXT, Body INTEGER);")
        ' VlozRadek is called on the type, once with a table name and the row's values and once
        ' with a whole statement.
        MojePripojeniNet.N1.MojePripojení.VlozRadek(db, "Zaci", "Eva", 12)
        MojePripojeniNet.N1.MojePripojení.VlozRadek(db, "INSERT INTO Zaci VALUES ('Petr', 7);")
        knihovna.Update(db, "UPDATE Zaci SET Body = 9 WHERE Jmeno = 'Petr';")
        Vypis(knihovna, db)

        Dim tabulky As New Collection
        knihovna.JmenaTabulek(db, tabulky)
        For Each jmeno As String In tabulky
            Console.WriteLine("tabulka: " & jmeno)
        Next

        knihovna.Vymaz(db, "Zaci")
        Vypis(knihovna, db)
        knihovna.OdstranTabulku(db, "Zaci")
        tabulky = New Collection
        knihovna.JmenaTabulek(db, tabulky)
        Console.WriteLine("tabulek po odstranění: " & tabulky.Count)
    End Sub

    Private Sub Vypis(ByVal knihovna As MojePripojeniNet.N1.MojePripojení, ByVal db As String)
        Dim data As DataSet = Nothing
        ' spojení reads its query from the SQL property and gives the filled DataSet back through
        ' data, which is why data can start as Nothing.
        knihovna.SQL = "SELECT * FROM Zaci;"
        knihovna.spojení(db, data)
        ' The first listing gives 2 rows, "Eva 12" and "Petr 9"; the one after Vymaz gives 0 and
        ' prints no rows.
        Console.WriteLine("řádků: " & data.Tables(0).Rows.Count)
        For Each radek As DataRow In data.Tables(0).Rows
            Console.WriteLine(radek(0) & " " & radek(1))
        Next
    End Sub

End Module

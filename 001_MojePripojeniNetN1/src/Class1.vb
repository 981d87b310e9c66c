Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.OleDb
Imports DAO

Public Class MojePripojení

#Region " Kód vygenerovaný pomocí Návrháře komponent "

    ''' <summary>
    ''' The constructor only creates the designer-held commands and connection through
    ''' InitializeComponent, so OleDbDataAdapter1 stays Nothing until spojení assigns it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Tento volající je vyžadován Návrhářem komponent.
        InitializeComponent()

    End Sub

    'UPOZORNĚNÍ: Následující procedura je vyžadována Návrhářem komponent.
    'Může být upravována pomocí Návrháře komponent. 
    'Neupravujte ji prostřednictvím editoru kódu.
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' OleDbInsertCommand1 is not created in InitializeComponent; spojení creates the adapter and
    ''' uses only OleDbCommand1 as its select command.
    ''' </summary>
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Private Sub InitializeComponent()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
    End Sub

#End Region

    ''' <summary>
    ''' Reads whatever query is stored in the SQL property, so set SQL before calling; the results
    ''' come back through the ByRef mDataSet.
    ''' </summary>
    Sub spojení(ByVal JmenoDatabaze As String, ByRef mDataSet As DataSet)

        ' The same Jet OLE DB connection string is built in each of the five methods that open a
        ' connection; change a setting in all five, because the file path is spliced in as plain
        ' text.
        Dim ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";" & _
                                         "User ID=Admin;Data Source=" & JmenoDatabaze & ";Mode=Share Deny None;Extended Properties="""";" & _
                                          "Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";" & _
                                          "Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;" & _
                                          "Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;" & _
                                          "Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;" & _
                                          "Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        ' A new adapter replaces any earlier one on each call, so successive calls do not share
        ' adapter state.
        OleDbDataAdapter1 = New OleDb.OleDbDataAdapter
        ' The caller's DataSet is replaced before any validation, so even when the method exits
        ' early the caller receives a new, empty DataSet rather than its old one.
        mDataSet = New DataSet


        ' VB.Len returns 0 for Nothing as well as for an empty string, so a missing path also
        ' shows the message and returns without touching the database.
        If VB.Len(JmenoDatabaze) < 1 Then
            MsgBox("Špatné jmeno databaze nebo databaze neexzistuje")
            Exit Sub
        End If

        ' vSQL is filled only through the SQL property; without it there is nothing to run.
        If VB.Len(vSQL) < 1 Then
            MsgBox("Není zadán SQL dotaz")
            Exit Sub
        End If

        OleDbConnection1.ConnectionString = ConnectionString
        ' The connection is opened before the Try, so the Finally block only ever closes a
        ' connection that actually opened.
        OleDbConnection1.Open()
        Try
            ' The designer command is reused and rebound on every call, so its text and connection
            ' always reflect the latest query.
            OleDbCommand1.CommandText = vSQL
            OleDbCommand1.Connection = OleDbConnection1
            OleDbDataAdapter1.SelectCommand = OleDbCommand1
            OleDbDataAdapter1.Fill(mDataSet)
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row whose values fill the table's columns in order. The statement gets one
    ''' positional placeholder per value and the values are bound as parameters in the same order.
    ''' </summary>
    Public Shared Sub VlozRadek(ByVal JmenoDatabaze As String, ByVal Tabulka1 As String, ByVal ParamArray Hodnota() As Object)
        Dim LineSQL As String
        Dim s As Integer
        Dim i As Integer
        Dim Str() As String
        Dim HodnotaStr() As String

        Dim Tex As String = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";" & _
                                          "User ID=Admin;Data Source=" & JmenoDatabaze & ";Mode=Share Deny None;Extended Properties="""";" & _
                                          "Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";" & _
                                          "Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;" & _
                                          "Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;" & _
                                          "Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;" & _
                                          "Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"


        ' The connection is created here but opened only just before execution and closed in the
        ' Finally block.
        Dim Spoj As New OleDb.OleDbConnection(Tex)

        Try
            ' Counts the supplied values, so s ends equal to Hodnota.Length. If Hodnota is
            ' Nothing, the exception is swallowed and s stays 0, so no placeholders or parameters
            ' are added.
            While s < Hodnota.Length
                s += 1
            End While
        Catch
        End Try


        ' ReDim to s + 1 gives s + 2 slots (indices 0 to s + 1), enough for every value index used
        ' below.
        ReDim Preserve Str(s + 1)
        ReDim Preserve HodnotaStr(s + 1)


        LineSQL = "INSERT INTO " & Tabulka1 & " values ("


        ' Visits each value once. Both branches append the same "?" marker, so the SQL text does
        ' not depend on the value's type.
        For i = 0 To s - 1

            ' For a Nothing value the ?. operator yields Nothing, and comparing Nothing with a
            ' type name in VB is False, so null values fall into the Else branch.
            HodnotaStr(i) = Hodnota(i)?.GetType.ToString

            ' získáme datový typ proměnné
            If Hodnota(i)?.GetType.ToString = "System.Int32" Or _
            Hodnota(i)?.GetType.ToString = "System.Single" Or _
            Hodnota(i)?.GetType.ToString = "System.Int16" Or _
            Hodnota(i)?.GetType.ToString = "System.Int64" Or _
            Hodnota(i)?.GetType.ToString = "System.Double" Then

                ' u číselných datových typů
                Str(i) = VB.Str(Hodnota(i))
                ' VB.Str gives a non-negative number a leading space, for example 5 becomes " 5",
                ' and always uses a period as the decimal separator.
                LineSQL = LineSQL & "?" & " ,"

            Else

                ' u ostatních hodnot, tedy i u řetězců
                Str(i) = Hodnota(i)
                LineSQL = LineSQL & "?" & " ,"

            End If

        Next

        ' Drops the trailing comma and closes the list. For two values, "INSERT INTO T values (?
        ' ,? ," becomes "INSERT INTO T values (? ,?  );".
        LineSQL = LineSQL.Substring(0, LineSQL.Length - 1) & " );"

        Dim Prikaz As System.Data.OleDb.OleDbCommand
        ' Naplňme příkaz SQL pomocí spojení
        Prikaz = New OleDb.OleDbCommand(LineSQL, Spoj)
        For i = 0 To s - 1
            ' OleDb binds "?" markers by position, not by name, so parameters must be added in
            ' value order. Nothing is replaced by DBNull.Value so that the column receives SQL
            ' NULL.
            Prikaz.Parameters.AddWithValue("?", If(Hodnota(i), DBNull.Value))
        Next
        ' Otevřeme spojení dotazem
        Prikaz.Connection.Open()
        Try
            Prikaz.ExecuteNonQuery()
        Finally
            'Spojení uzavřeme
            Spoj.Close()
        End Try

    End Sub

    '*************************************************
    '**                                             **
    '** Vloží nový řádek, na vstupu existující SQL **
    '**                                             **
    '*************************************************

    ' INSERT INTO  ..... 

    Public Shared Sub VlozRadek(ByVal JmenoDatabaze As String, ByVal SQL As String)

        ' Runs any complete statement that returns no rows; Update and VytvorTabulku both route
        ' through this overload.
        Dim Tex As String = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";" & _
                                          "User ID=Admin;Data Source=" & JmenoDatabaze & ";Mode=Share Deny None;Extended Properties="""";" & _
                                          "Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";" & _
                                          "Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;" & _
                                          "Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;" & _
                                          "Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;" & _
                                          "Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"


        Dim Spoj As New OleDb.OleDbConnection(Tex)


        Dim Prikaz As System.Data.OleDb.OleDbCommand

        ' Naplňme příkaz SQL pomocí spojení
        Prikaz = New OleDb.OleDbCommand(SQL, Spoj)
        ' Otevřeme spojení dotazem
        Prikaz.Connection.Open()
        Try
            ' Statement errors surface to the caller as exceptions, but the connection is still
            ' closed by Finally.
            Prikaz.ExecuteNonQuery()
        Finally
            'Spojení uzavřeme
            Spoj.Close()
        End Try
    End Sub

    ' Update ...
    Public Sub Update(ByVal JmenoDatabaze As String, ByVal SQL As String)
        ' The method is Shared, so this call needs no instance state; any non-query statement
        ' works here, not just UPDATE.
        VlozRadek(JmenoDatabaze, SQL)
    End Sub

    ' Delete *.* FROM ....
    Public Sub Vymaz(ByVal JmenoDatabaze As String, ByVal Tabulka1 As String)

        Dim Tex As String = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";" & _
                                          "User ID=Admin;Data Source=" & JmenoDatabaze & ";Mode=Share Deny None;Extended Properties="""";" & _
                                          "Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";" & _
                                          "Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;" & _
                                          "Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;" & _
                                          "Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;" & _
                                          "Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"


        Dim Spoj As New OleDb.OleDbConnection(Tex)

        ' Uses Jet's "DELETE table.* FROM table" form, so it removes every row but keeps the
        ' table. For "Osoby" the statement is "DELETE Osoby.* FROM Osoby ;". The name is inserted
        ' unquoted, so a name with spaces must already carry brackets.
        Dim SQL As String = "DELETE " & Tabulka1 & ".* FROM " & Tabulka1 & " ;"
        Dim Prikaz As System.Data.OleDb.OleDbCommand

        ' Naplňme příkaz SQL pomocí spojení
        Prikaz = New OleDb.OleDbCommand(SQL, Spoj)
        ' Otevřeme spojení dotazem
        Prikaz.Connection.Open()
        Try
            Prikaz.ExecuteNonQuery()
        Finally
            'Spojení uzavřeme
            Spoj.Close()
        End Try

    End Sub


    '*************************
    '**                     **
    '** Odstraní celou      **
    '** tabulku z databáze  **
    '**                     **
    '*************************
    Public Sub OdstranTabulku(ByVal JmenoDatabaze As String, ByVal Tabulka1 As String)


        Dim Tex As String = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";" & _
                                          "User ID=Admin;Data Source=" & JmenoDatabaze & ";Mode=Share Deny None;Extended Properties="""";" & _
                                          "Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";" & _
                                          "Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;" & _
                                          "Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;" & _
                                          "Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;" & _
                                          "Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"


        Dim Spoj As New OleDb.OleDbConnection(Tex)

        ' DROP TABLE removes both the structure and the data; the table name is inserted exactly
        ' as given.
        Dim SQL As String = "Drop table " & Tabulka1 & ";"
        Dim Prikaz As System.Data.OleDb.OleDbCommand

        ' Naplňme příkaz SQL pomocí spojení
        Prikaz = New OleDb.OleDbCommand(SQL, Spoj)
        ' Otevřeme spojení dotazem
        Prikaz.Connection.Open()
        Try
            Prikaz.ExecuteNonQuery()
        Finally
            'Spojení uzavřeme
            Spoj.Close()
        End Try
    End Sub

    '*******************************
    '**                           **
    '** vloží novou tabulku       **
    '** do databáze dodatkem SQL  **
    '**                           ** 
    '*******************************

    '     CREATE TABLE   [table_name] ( [column_name] [datatype] [1] .. )

    Public Sub VytvorTabulku(ByVal JmenoDatabaze As String, ByVal SQL As String)
        ' The CREATE TABLE text is passed straight through and executed without checks.
        VlozRadek(JmenoDatabaze, SQL)
    End Sub


    ''' <summary>
    ''' Shared only between the SQL property and spojení; the other methods take their SQL as
    ''' arguments.
    ''' </summary>
    Private vSQL As String

    Public Property SQL() As String
        Get
            Return vSQL
        End Get
        Set(ByVal Value As String)
            vSQL = Value
        End Set
    End Property

    ''' <summary>
    ''' Appends names to the caller's Collection without clearing it, so calling twice with the same
    ''' collection lists each table twice; Tabulky must already exist.
    ''' </summary>
    Sub JmenaTabulek(ByVal JmenoDatabase As String, ByRef Tabulky As Collection)

        ' Funkce pro získání seznamu tabulek v databázi
        Dim db As DAO.DBEngine = New DAO.DBEngine
        ' Uses DAO rather than OleDb because DAO's TableDefs collection lists the tables directly.
        Dim JmenoDb As DAO.Database = db.OpenDatabase(JmenoDatabase)

        Dim cyklus As Integer

        Try
            ' Projede všechny tabulky v DB
            For cyklus = 0 To JmenoDb.TableDefs.Count - 1
                ' Pokud tabulka začíná s MSys....., přeskočí ji
                If Not JmenoDb.TableDefs(cyklus).Name.StartsWith("MSys") Then
                    ' StartsWith is case-sensitive, so only names beginning with "MSys" exactly,
                    ' the Jet system tables, are skipped.
                    Tabulky.Add(JmenoDb.TableDefs(cyklus).Name)
                End If
            Next
        Finally
            ' Uvolní proměnné
            JmenoDb.Close()
        End Try
        ' The references are cleared only after the Finally block has closed the database.
        JmenoDb = Nothing
        db = Nothing

    End Sub
End Class

Imports System.Web.Services.Protocols
Imports Barvy.cz.quavitec.ped.boss

<Collection("Sluzba")>
Public Class Service1Tests

    Private ReadOnly sluzba As Sluzba
    Private ReadOnly proxy As New Service1()

    Public Sub New(ByVal sluzba As Sluzba)
        Me.sluzba = sluzba
    End Sub

    <Fact>
    Public Sub SpojeniReturnsTheRowsOfTheQuery()
        Dim data As DataSet = Nothing
        proxy.spojení("D:\soubory_barvy\Barvy.mdb", "SELECT * FROM Test3;", data)
        Assert.Equal({"škola", "domov", "kamarád", "konec"}, data.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub VlozRadek1InsertsTheRow()
        ' Tabulka in Slozka gives a full path, which the service opens as it is; Cti then reads
        ' the same file directly.
        Dim db As String = Tabulka(sluzba.Slozka)
        proxy.VlozRadek1(db, "INSERT INTO T VALUES ('y', 2);")
        Assert.Equal(2, Cti(db, "SELECT * FROM T;").Rows.Count)
    End Sub

    <Fact>
    Public Sub UpdateChangesTheRow()
        Dim db As String = Tabulka(sluzba.Slozka)
        proxy.update(db, "UPDATE T SET A = 'z';")
        Assert.Equal("z", Cti(db, "SELECT A FROM T;").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub VymaztabulkuDeletesAllRows()
        Dim db As String = Tabulka(sluzba.Slozka)
        proxy.Vymaztabulku(db, "T")
        Assert.Equal(0, Cti(db, "SELECT * FROM T;").Rows.Count)
    End Sub

    <Fact>
    Public Sub VytvortabulkuCreatesTheTable()
        Dim db As String = NovaDatabaze(sluzba.Slozka)
        proxy.Vytvortabulku(db, "CREATE TABLE Zaci (Jmeno TEXT);")
        Assert.Equal({"Zaci"}, Tabulky(db))
    End Sub

    <Fact>
    Public Sub AMissingDatabaseFileIsASoapFault()
        ' The service's exception for the missing file reaches the proxy as a SOAP fault, which
        ' the client raises as SoapException.
        Assert.Throws(Of SoapException)(Sub() proxy.spojení(Path.Combine(sluzba.Slozka, "chybi.mdb"), "SELECT 1;", Nothing))
    End Sub

End Class

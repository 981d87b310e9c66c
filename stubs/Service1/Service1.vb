' Stand-in for the Service1 web service that Barvy's proxy (cz/quavitec/ped/boss/Reference.vb) calls:
' the same five operations, each handed on to the project's library MojePripojení.
Imports System.Web.Services
Imports MojePripojeniNet.N1

<WebService([Namespace]:="http://tempuri.org/")>
Public Class Service1
    Inherits WebService

    <WebMethod()>
    Public Sub spojení(ByVal iJmenoDatabaze As String, ByVal Isql As String, ByRef IDataset As DataSet)
        Dim knihovna As New MojePripojení With {.SQL = Isql}
        knihovna.spojení(iJmenoDatabaze, IDataset)
    End Sub

    <WebMethod()>
    Public Sub VlozRadek1(ByVal iJmenoDatabaze As String, ByVal isql As String)
        MojePripojení.VlozRadek(iJmenoDatabaze, isql)
    End Sub

    <WebMethod()>
    Public Sub update(ByVal iJmenoDatabaze As String, ByVal isql As String)
        Dim knihovna As New MojePripojení
        knihovna.Update(iJmenoDatabaze, isql)
    End Sub

    <WebMethod()>
    Public Sub Vymaztabulku(ByVal iJmenoDatabaze As String, ByVal iTabulka As String)
        Dim knihovna As New MojePripojení
        knihovna.Vymaz(iJmenoDatabaze, iTabulka)
    End Sub

    <WebMethod()>
    Public Sub Vytvortabulku(ByVal iJmenoDatabaze As String, ByVal isql As String)
        Dim knihovna As New MojePripojení
        knihovna.VytvorTabulku(iJmenoDatabaze, isql)
    End Sub

End Class

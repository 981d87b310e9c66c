' Stand-in host for the Service1 web service (Debian's xsp4 does not start on this Mono): serves the
' folder's Service1.asmx through ASP.NET's runtime over an HttpListener on localhost.
' Usage: Service1Host.exe PORT FOLDER
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Web
Imports System.Web.Hosting

Public Class Host
    Inherits MarshalByRefObject

    Public Shared Sub Main(ByVal args() As String)
        Dim aplikace As Host = CType(ApplicationHost.CreateApplicationHost(GetType(Host), "/", Path.GetFullPath(args(1))), Host)
        Dim naslouchac As New HttpListener()
        naslouchac.Prefixes.Add("http://localhost:" & args(0) & "/")
        naslouchac.Start()
        Console.WriteLine("Service1 na http://localhost:" & args(0) & "/Service1.asmx")
        Do
            Dim kontext As HttpListenerContext = naslouchac.GetContext()
            Dim pozadavek As HttpListenerRequest = kontext.Request
            Dim telo As New MemoryStream()
            pozadavek.InputStream.CopyTo(telo)
            Dim odpoved() As Object = aplikace.Zpracuj(pozadavek.HttpMethod, pozadavek.Url.AbsolutePath.TrimStart("/"c), pozadavek.Url.Query.TrimStart("?"c),
                                                         pozadavek.ContentType, pozadavek.Headers("SOAPAction"), telo.ToArray())
            kontext.Response.StatusCode = CInt(odpoved(0))
            kontext.Response.ContentType = CStr(odpoved(1))
            kontext.Response.OutputStream.Write(CType(odpoved(2), Byte()), 0, CType(odpoved(2), Byte()).Length)
            kontext.Response.Close()
        Loop
    End Sub

    ' Runs in ASP.NET's application domain; gives the status, content type and body.
    Public Function Zpracuj(ByVal sloveso As String, ByVal stranka As String, ByVal dotaz As String,
                            ByVal typObsahu As String, ByVal soapAction As String, ByVal telo() As Byte) As Object()
        Dim pozadavek As New Pozadavek(sloveso, stranka, dotaz, typObsahu, soapAction, telo)
        HttpRuntime.ProcessRequest(pozadavek)
        pozadavek.Hotovo.WaitOne()
        Return New Object() {pozadavek.Stav, pozadavek.Typ, pozadavek.Odpoved.ToArray()}
    End Function

End Class

Public Class Pozadavek
    Inherits SimpleWorkerRequest

    Private ReadOnly sloveso, typObsahu, soapAction As String
    Private ReadOnly telo() As Byte
    Public Stav As Integer = 200
    Public Typ As String
    Public ReadOnly Odpoved As New MemoryStream()
    Public ReadOnly Hotovo As New ManualResetEvent(False)

    Public Sub New(ByVal sloveso As String, ByVal stranka As String, ByVal dotaz As String,
                   ByVal typObsahu As String, ByVal soapAction As String, ByVal telo() As Byte)
        MyBase.New(stranka, dotaz, TextWriter.Null)
        Me.sloveso = sloveso
        Me.typObsahu = typObsahu
        Me.soapAction = soapAction
        Me.telo = telo
    End Sub

    Public Overrides Function GetHttpVerbName() As String
        Return sloveso
    End Function

    ''' <summary>
    ''' Of the known request headers, only Content-Type and Content-Length reach ASP.NET here, and
    ''' of the others only SOAPAction. A real server such as xsp4 passes on every header the client
    ''' sent.
    ''' </summary>
    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        If index = HeaderContentType Then Return typObsahu
        If index = HeaderContentLength Then Return telo.Length.ToString()
        Return Nothing
    End Function

    Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
        If String.Equals(name, "SOAPAction", StringComparison.OrdinalIgnoreCase) Then Return soapAction
        Return Nothing
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        If soapAction Is Nothing Then Return New String()() {}
        Return New String()() {New String() {"SOAPAction", soapAction}}
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return telo
    End Function

    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return True
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        Stav = statusCode
    End Sub

    ''' <summary>
    ''' Of the response headers, only Content-Type reaches the client, while a real server sends
    ''' them all.
    ''' </summary>
    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        If index = HeaderContentType Then Typ = value
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
        Odpoved.Write(data, 0, length)
    End Sub

    Public Overrides Sub EndOfRequest()
        Hotovo.Set()
    End Sub

End Class

' Stand-in for the maker's licence web service (the SOAP service that Obrino/ServiceQuaveTia.vb
' calls). It answers the two operations that the program makes: RegisterFuze always answers
' false, a licence server's stand-in refuses every registration; ReportOlympicLogUse is taken and
' logged. Every other operation gets a SOAP fault. Run: mono Stubs.exe [address]
Imports System.Net
Imports System.Xml

''' <summary>
''' Answers SOAP requests over HTTP on the address's scheme, host and port, whatever the path:
''' RegisterFuze always gets false, ReportOlympicLogUse's parameters are logged to UsageLog and the
''' console, and other operations get a status-500 fault. Serve handles one request at a time until
''' Close stops the listener.
''' </summary>
Public Class LicenceServiceStandIn
    Public Const DefaultAddress As String = "http://127.0.0.1:8731/ServiceQuaveTia.asmx"
    Private Const ServiceNamespace As String = "http://tempuri.org/"
    Private ReadOnly listener As New HttpListener
    Public ReadOnly UsageLog As New List(Of String)

    Public Shared Sub Main(ByVal args As String())
        Dim service As New LicenceServiceStandIn(If(args.Length > 0, args(0), DefaultAddress))
        Console.WriteLine("Licence service stand-in listening on " & If(args.Length > 0, args(0), DefaultAddress))
        service.Serve()
    End Sub

    Public Sub New(ByVal address As String)
        Dim uri As New Uri(address)
        listener.Prefixes.Add(uri.GetLeftPart(UriPartial.Authority) & "/")
        listener.Start()
    End Sub

    ''' <summary>Answers requests until Close; call it on a thread of its own.</summary>
    Public Sub Serve()
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As HttpListenerException
                Return
            Catch ex As ObjectDisposedException
                Return
            End Try
            Answer(context)
        End While
    End Sub

    Public Sub Close()
        listener.Close()
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim request As New XmlDocument
        request.Load(context.Request.InputStream)
        Dim names As New XmlNamespaceManager(request.NameTable)
        names.AddNamespace("soap", "http://schemas.xmlsoap.org/soap/envelope/")
        Dim operation As XmlElement = CType(request.SelectSingleNode("/soap:Envelope/soap:Body/*", names), XmlElement)
        Dim body As String
        Select Case operation.LocalName
            Case "RegisterFuze"
                body = String.Format("<RegisterFuzeResponse xmlns=""{0}""><RegisterFuzeResult>false</RegisterFuzeResult></RegisterFuzeResponse>", ServiceNamespace)
            Case "ReportOlympicLogUse"
                Dim values As New List(Of String)
                For Each parameter As XmlNode In operation.ChildNodes
                    values.Add(parameter.LocalName & "=" & parameter.InnerText)
                Next
                SyncLock UsageLog
                    UsageLog.Add(String.Join(", ", values))
                End SyncLock
                Console.WriteLine("ReportOlympicLogUse: " & String.Join(", ", values))
                body = String.Format("<ReportOlympicLogUseResponse xmlns=""{0}"" />", ServiceNamespace)
            Case Else
                context.Response.StatusCode = 500
                body = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & System.Security.SecurityElement.Escape(operation.LocalName) & " is not offered by this stand-in</faultstring></soap:Fault>"
        End Select
        Dim envelope As Byte() = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & body & "</soap:Body></soap:Envelope>")
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = envelope.Length
        context.Response.OutputStream.Write(envelope, 0, envelope.Length)
        context.Response.Close()
    End Sub
End Class

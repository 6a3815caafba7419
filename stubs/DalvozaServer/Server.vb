' Stand-in for the remoting.asmx web service: answers the SOAP 1.1 calls GetData and
' ExecuteScript of the client's proxy (namespace http://tempuri.org/) on 127.0.0.1 only.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

''' <summary>
''' Serves SOAP over HTTP. Start loads the data store, then a background thread takes each request
''' in turn. For each one it reads ScriptName and Arguments from the first element under the SOAP
''' Body and passes them to Scripts.Run. The reply text goes back inside a &lt;Name&gt;Response
''' element. Any exception while parsing or running becomes a SOAP fault with status 500.
''' </summary>
Public Module Server
    Public Const SoapNamespace As String = "http://tempuri.org/"
    Private Listener As HttpListener

    ''' <summary>Usage: DalvozaServer.exe [port] [data file]. Runs until the process ends.</summary>
    Public Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8080)
        Dim dataFile As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServerData.xml"))
        Start(port, dataFile)
        Console.WriteLine("DalvozaServer listening on http://127.0.0.1:{0}/remws/remoting.asmx", port)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Loads the data file and serves requests on a background thread.</summary>
    Public Sub Start(ByVal port As Integer, ByVal dataFile As String)
        Store.Load(dataFile)
        Listener = New HttpListener
        Listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
        Listener.Start()
        Dim worker As New Threading.Thread(AddressOf Serve)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub Serve()
        Dim l As HttpListener = Listener
        Do While l.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = l.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                Answer(ctx)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
            End Try
        Loop
    End Sub

    Private Sub Answer(ByVal ctx As HttpListenerContext)
        Dim body As String
        Using reader As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
            body = reader.ReadToEnd()
        End Using
        Dim status As Integer = 200
        Dim reply As String
        Try
            Dim doc As New XmlDocument
            doc.LoadXml(body)
            Dim ns As New XmlNamespaceManager(doc.NameTable)
            ns.AddNamespace("soap", "http://schemas.xmlsoap.org/soap/envelope/")
            Dim call_ As XmlElement = CType(doc.SelectSingleNode("/soap:Envelope/soap:Body/*", ns), XmlElement)
            Dim scriptName As String = ChildText(call_, "ScriptName")
            Dim arguments As String = ChildText(call_, "Arguments")
            Dim result As String = Scripts.Run(call_.LocalName, scriptName, arguments)
            reply = Envelope(String.Format("<{0}Response xmlns=""{1}""><{0}Result>{2}</{0}Result></{0}Response>",
                                           call_.LocalName, SoapNamespace, SecurityElement(result)))
        Catch ex As Exception
            status = 500
            reply = Envelope("<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & SecurityElement(ex.Message) & "</faultstring></soap:Fault>")
        End Try
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = "text/xml; charset=utf-8"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    Private Function ChildText(ByVal parent As XmlElement, ByVal name As String) As String
        For Each n As XmlNode In parent.ChildNodes
            If n.LocalName = name Then Return n.InnerText
        Next
        Return Nothing
    End Function

    Private Function Envelope(ByVal inner As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body>" & inner & "</soap:Body></soap:Envelope>"
    End Function

    Private Function SecurityElement(ByVal text As String) As String
        If text Is Nothing Then Return ""
        ' CR as a character reference, or the client's XML reader turns the CSV's CRLF into LF.
        Return System.Security.SecurityElement.Escape(text).Replace(vbCr, "&#xD;")
    End Function
End Module

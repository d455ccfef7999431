' Stand-in for the vendor's ServiceQuaveTia web service, which can't be had: an HttpListener on
' 127.0.0.1 that answers its SOAP operations, records each usage and build report (prints and
' counts it) and answers the latest version it was started with.
' Usage: ServiceStandIn.exe PORT LATEST-VERSION
Imports System.Net
Imports System.Text
Imports <xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">

Module ServiceStandIn
    Private ReadOnly Service As XNamespace = "http://tempuri.org/"

    Sub Main(ByVal args As String())
        Dim latestVersion As String = args(1)
        Dim usageReports As Integer = 0
        Dim buildReports As Integer = 0
        Dim listener As New HttpListener()
        listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", Integer.Parse(args(0))))
        listener.Start()
        Console.WriteLine("Service stand-in on port {0}, latest version {1}", args(0), latestVersion)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim status As Integer = 200
            Dim answer As XElement
            Try
                Dim operation As XElement = XDocument.Load(context.Request.InputStream).Root.<soap:Body>.Elements().First()
                Select Case operation.Name.LocalName
                    Case "ReportUse"
                        usageReports += 1
                        Console.WriteLine("Usage report {0}", usageReports)
                        answer = New XElement(Service + "ReportUseResponse")
                    Case "ReportBuild"
                        buildReports += 1
                        Console.WriteLine("Build report {0}: {1}", buildReports, operation.Value)
                        answer = New XElement(Service + "ReportBuildResponse")
                    Case "GetLatestVersion"
                        Console.WriteLine("Version check: {0}", latestVersion)
                        answer = New XElement(Service + "GetLatestVersionResponse", New XElement(Service + "GetLatestVersionResult", latestVersion))
                    Case Else
                        Throw New NotSupportedException("Unknown operation " & operation.Name.LocalName)
                End Select
            Catch ex As Exception
                status = 500
                answer = <soap:Fault><faultcode>soap:Client</faultcode><faultstring><%= ex.Message %></faultstring></soap:Fault>
            End Try
            Dim body As Byte() = Encoding.UTF8.GetBytes(<soap:Envelope><soap:Body><%= answer %></soap:Body></soap:Envelope>.ToString())
            context.Response.StatusCode = status
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub
End Module

' Stand-in for the activation web service (the SOAP service "Service1" that the program's
' com.dravivia.www.Service1 proxy calls from the System Keys screen). A licence server on
' 127.0.0.1 that answers every CheckKey call with "ILLEGAL": it refuses every key.
' Start: mono Activation.exe [port]   (default port 8790; the program's setting points at
' http://127.0.0.1:<port>/activate/Service1.asmx). Stops on Ctrl+C.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Module Activation
    Const ServiceNs As String = "http://www.telterel.com"
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8790)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Activation stand-in listening on http://127.0.0.1:" & port & "/activate/Service1.asmx (every key is refused)")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Try
                Answer(ctx)
            Catch ex As Exception
                Console.WriteLine(Now.ToString("s") & " error: " & ex.Message)
            Finally
                ctx.Response.Close()
            End Try
        Loop
    End Sub

    ' Reads the SOAP 1.1 request; a CheckKey call gets the refusal, anything else a SOAP fault.
    Private Sub Answer(ByVal ctx As HttpListenerContext)
        Dim body As String
        Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
            body = r.ReadToEnd()
        End Using
        Dim call1 As XmlElement = Nothing
        If ctx.Request.HttpMethod = "POST" Then
            Try
                Dim doc As New XmlDocument()
                doc.LoadXml(body)
                Dim ns As New XmlNamespaceManager(doc.NameTable)
                ns.AddNamespace("s", SoapNs)
                ns.AddNamespace("t", ServiceNs)
                call1 = CType(doc.SelectSingleNode("/s:Envelope/s:Body/t:CheckKey", ns), XmlElement)
            Catch ex As XmlException
            End Try
        End If
        Dim reply As String
        If call1 Is Nothing Then
            ctx.Response.StatusCode = 500
            reply = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>Not a CheckKey request.</faultstring></soap:Fault>"
            Console.WriteLine(Now.ToString("s") & " " & ctx.Request.HttpMethod & " " & ctx.Request.RawUrl & ": not a CheckKey request")
        Else
            reply = "<CheckKeyResponse xmlns=""" & ServiceNs & """><CheckKeyResult>ILLEGAL</CheckKeyResult></CheckKeyResponse>"
            Console.WriteLine(Now.ToString("s") & " CheckKey from " & ctx.Request.RemoteEndPoint.ToString & ": refused")
        End If
        Dim bytes() As Byte = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SoapNs & """><soap:Body>" & reply & "</soap:Body></soap:Envelope>")
        ctx.Response.ContentType = "text/xml; charset=utf-8"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub
End Module

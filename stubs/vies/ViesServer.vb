' Stand-in for the EU VIES checkVat SOAP service, written for DallaNix from its callers
' (viescheck/ReferenceClient.vb and frmFatturaOrdinaria.btnVies_Click).
' Usage: mono ViesServer.exe [port] [register file]   (defaults: 8766, registro.txt beside the exe)
' It listens on http://127.0.0.1:<port>/ (any path) until the process is ended.
Imports System.IO
Imports System.Net
Imports System.Text

Module ViesServer

    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Const TypesNs As String = "urn:ec.europa.eu:taxud:vies:services:checkVat:types"

    ' Key is country code & VAT number; value is name and address.
    Private registro As New Dictionary(Of String, String())

    Sub Main(args() As String)
        Dim port As String = If(args.Length > 0, args(0), "8766")
        Dim file As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "registro.txt"))
        For Each riga As String In System.IO.File.ReadAllLines(file)
            Dim campi() As String = riga.Split(vbTab)
            If Not riga.StartsWith("#") AndAlso campi.Length = 4 Then
                registro(campi(0) & campi(1)) = {campi(2), campi(3).Replace("\n", vbLf)}
            End If
        Next

        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("VIES stand-in listening on http://127.0.0.1:" & port & "/ with " & registro.Count & " numbers")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim status As Integer = 200
            Dim risposta As XElement
            Try
                Dim body As XDocument = XDocument.Load(ctx.Request.InputStream)
                Dim richiesta As XElement = body.Descendants(XName.Get("checkVat", TypesNs)).Single()
                Dim country As String = richiesta.Element(XName.Get("countryCode", TypesNs)).Value
                Dim vat As String = richiesta.Element(XName.Get("vatNumber", TypesNs)).Value
                If Not System.Text.RegularExpressions.Regex.IsMatch(country, "^[A-Z]{2}$") OrElse vat = "" Then
                    Throw New ArgumentException("INVALID_INPUT")
                End If
                Dim dati() As String = Nothing
                Dim valid As Boolean = registro.TryGetValue(country & vat, dati)
                If Not valid Then dati = {"---", "---"}
                risposta = New XElement(XName.Get("checkVatResponse", TypesNs),
                                        New XElement(XName.Get("countryCode", TypesNs), country),
                                        New XElement(XName.Get("vatNumber", TypesNs), vat),
                                        New XElement(XName.Get("requestDate", TypesNs), Date.Now.ToString("yyyy-MM-ddzzz")),
                                        New XElement(XName.Get("valid", TypesNs), If(valid, "true", "false")),
                                        New XElement(XName.Get("name", TypesNs), dati(0)),
                                        New XElement(XName.Get("address", TypesNs), dati(1)))
                Console.WriteLine("checkVat " & country & " " & vat & " valid=" & valid)
            Catch ex As Exception
                ' Whatever is not a well-formed checkVat gets the service's fault.
                status = 500
                risposta = New XElement(XName.Get("Fault", SoapNs),
                                        New XElement("faultcode", "soap:Server"),
                                        New XElement("faultstring", "INVALID_INPUT"))
                Console.WriteLine("fault INVALID_INPUT")
            End Try
            Dim envelope As New XElement(XName.Get("Envelope", SoapNs),
                                         New XAttribute(XNamespace.Xmlns + "soap", SoapNs),
                                         New XElement(XName.Get("Body", SoapNs), risposta))
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
            ctx.Response.StatusCode = status
            ' Each answer closes its connection: a kept-alive one, used again by Mono's client,
            ' now and then lost an answer and the call waited for its timeout.
            ctx.Response.KeepAlive = False
            ctx.Response.ContentType = "text/xml; charset=utf-8"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub

End Module

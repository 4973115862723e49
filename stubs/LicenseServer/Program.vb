' Stand-in for the licence server that eStockOnlineActivation.Activation calls: a SOAP 1.1 service
' on HttpListener, bound to localhost only, that refuses every operation the library calls. Status
' operations answer -1, validity checks answer "-1" (read as invalid), code generators answer an
' empty code and record lookups answer no record; any other operation gets a SOAP fault.
' Usage: LicenseServer.exe [prefix]   (default http://localhost:8731/, the library's setting)
Module Program

    Private ReadOnly Tempuri As XNamespace = "http://tempuri.org/"
    Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ReadOnly Refusals As New Dictionary(Of String, String) From {
        {"UserAuthentication", "-1"}, {"IsValidWebCredential", "-1"}, {"InsertCustomerRecord", "-1"},
        {"InsertCustomerRecordByProductSerial", "-1"}, {"SaveActivationCode", "-1"}, {"SaveActivationCodeNew", "-1"},
        {"SavePDAActivationCode", "-1"}, {"IsValidProductSerialNumber", "-1"}, {"IsValidProductSerialNumberAlreadyActivated", "-1"},
        {"IsValidProductSerialNumberByEmail", "-1"}, {"IsActivationCodeCorrectGen", "-1"}, {"GenerateActivationCode", ""},
        {"GenerateActivationCodeNew", ""}, {"GenerateModuleCode", ""}, {"GenerateModuleCodeUsingProductSerialNumber", ""},
        {"GenerateMobileActivationCode", ""}, {"GetActivatedActivationCode", ""}, {"GetPackageModuleByProductSerial", ""},
        {"GetMemberRecord", Nothing}}

    Sub Main(ByVal args As String())
        Dim listener As New HttpListener
        listener.Prefixes.Add(If(args.Length > 0, args(0), "http://localhost:8731/"))
        listener.Start()
        Console.WriteLine("Licence server stand-in listening on " & listener.Prefixes.First())
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim operation As String = If(context.Request.Headers("SOAPAction"), String.Empty).Trim(""""c)
        operation = operation.Substring(operation.LastIndexOf("/"c) + 1)
        Dim body As XElement
        If Refusals.ContainsKey(operation) Then
            ' A lookup that finds no record leaves the result element out.
            body = New XElement(Tempuri + (operation & "Response"), If(Refusals(operation) Is Nothing, Nothing, New XElement(Tempuri + (operation & "Result"), Refusals(operation))))
        Else
            context.Response.StatusCode = 500
            body = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", "Unknown operation: " & operation))
        End If
        Console.WriteLine(operation & " -> " & context.Response.StatusCode)
        Dim envelope As New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", body))
        Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub

End Module

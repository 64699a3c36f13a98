' Stand-in for the login web service (www.login-service.example), which can't be reached here.
' It answers SOAP 1.1 POSTs for Authorize, Authorize2, Authorize3 and AuthorizeMobile on
' localhost: it looks the user up in users.xml, checks the password with the project's own
' GarvidexUserManager, and answers that user's UserAuth fields with a new AuthKey, or a soap:Client
' fault with a detail element.
Imports System.IO
Imports System.Net
Imports System.Threading

Public Module LoginServiceStub
    Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Saas As XNamespace = "http://www.login-service.example/saas/"

    Sub Main(ByVal args As String())
        Dim prefix As String = If(args.Length > 0, args(0), "http://localhost:8731/")
        Start(prefix)
        Console.WriteLine("Login service stand-in listening at " & prefix)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Function Start(ByVal prefix As String) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim worker As New Thread(Sub() Serve(listener)) With {.IsBackground = True}
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener)
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception When Not listener.IsListening
                Return
            End Try
            Dim body As XElement
            Try
                Dim operation As XElement = XDocument.Load(context.Request.InputStream).Root.Element(Soap + "Body").Elements().First()
                body = New XElement(Saas + (operation.Name.LocalName & "Response"),
                    New XElement(Saas + (operation.Name.LocalName & "Result"),
                        Authorize(CStr(operation.Element(Saas + "UserName")), CStr(operation.Element(Saas + "Password")))))
            Catch ex As Exception
                context.Response.StatusCode = 500
                body = New XElement(Soap + "Fault",
                    New XElement("faultcode", "soap:Client"),
                    New XElement("faultstring", ex.Message),
                    New XElement("detail"))
            End Try
            context.Response.ContentType = "text/xml; charset=utf-8"
            Using writer As New StreamWriter(context.Response.OutputStream)
                writer.Write(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", body)))
            End Using
        End While
    End Sub

    Private Function Authorize(ByVal userName As String, ByVal password As String) As IEnumerable(Of XElement)
        If String.IsNullOrEmpty(userName) Then Throw New ArgumentException("A user name is required.")
        Dim users As XElement = XElement.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "users.xml"))
        Dim user As XElement = users.Elements("User").FirstOrDefault(Function(u) CStr(u.Attribute("UserName")) = userName)
        If user Is Nothing OrElse Not New ProphetLoginTest.GarvidexUserManager().ValidateUser(password, CStr(user.Attribute("PassHash")), New Guid(CStr(user.Attribute("Salt")))) Then
            Throw New ArgumentException("Unknown user name or wrong password.")
        End If
        Return {New XElement(Saas + "AuthKey", Guid.NewGuid())}.Concat(user.Elements().Select(Function(field) New XElement(Saas + field.Name.LocalName, field.Value)))
    End Function
End Module

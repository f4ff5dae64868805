' Stand-in for the Wi-Fi portal that the Connection Manager logs in at, which can't be had here.
' Started as "portal.exe PORT ACCOUNTS", it answers POST /login with the form fields user and
' password: 200 when the pair is a line "user,password" of the ACCOUNTS file, 403 when it is not;
' anything else gets 404. Clients reach it through the http_proxy setting, so it takes requests
' in absolute form for any host.
Module portal
    Sub Main(ByVal args As String())
        Dim accountsFile As String = args(1)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Portal listening on port " & args(0))
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Dim status As Integer = 404
            Dim answer As String = "Not found"
            If context.Request.HttpMethod = "POST" AndAlso context.Request.Url.AbsolutePath = "/login" Then
                Dim fields As Collections.Specialized.NameValueCollection
                Using reader As New StreamReader(context.Request.InputStream)
                    fields = Web.HttpUtility.ParseQueryString(reader.ReadToEnd())
                End Using
                If File.ReadAllLines(accountsFile).Contains(fields("user") & "," & fields("password")) Then
                    status = 200
                    answer = "User " & fields("user") & " is connected"
                Else
                    status = 403
                    answer = "The registration number or password is not valid"
                End If
            End If
            Console.WriteLine(context.Request.HttpMethod & " " & context.Request.Url.ToString() & " " & status)
            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(answer)
            context.Response.StatusCode = status
            context.Response.ContentType = "text/plain; charset=utf-8"
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End While
    End Sub
End Module

' Stand-in for Windows' command prompt with netsh's hosted network, which this machine lacks.
' Like CMD with redirected input, it prints a banner and its prompt (the current directory and
' ">"), echoes each line it reads, runs it and prompts again until "exit". It knows only
' "netsh wlan" for the hosted network; the network's state is kept in hostednetwork.txt beside
' this program so that it lasts from one run to the next. No radio is driven.
Module CMD
    Private ReadOnly stateFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hostednetwork.txt")
    Private mode As String = "Disallowed"
    Private ssid As String = ""
    Private key As String = ""
    Private started As Boolean = False

    Sub Main()
        Console.Out.NewLine = vbCrLf
        If File.Exists(stateFile) Then
            Dim state As String() = File.ReadAllLines(stateFile)
            mode = state(0)
            ssid = state(1)
            key = state(2)
            started = Boolean.Parse(state(3))
        End If

        Console.WriteLine("Hosted network command prompt stand-in")
        Console.WriteLine()
        Console.Write(Directory.GetCurrentDirectory() & ">")
        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            Console.WriteLine(line)
            If line.Trim().ToLower() = "exit" Then
                Exit While
            End If
            Run(line.Trim())
            Console.WriteLine()
            Console.Write(Directory.GetCurrentDirectory() & ">")
            line = Console.ReadLine()
        End While
        File.WriteAllLines(stateFile, {mode, ssid, key, started.ToString()})
    End Sub

    Private Sub Run(ByVal command As String)
        Dim words As String = Text.RegularExpressions.Regex.Replace(command.ToLower(), "\s+", " ")
        If words = "" Then
            Return
        ElseIf words.StartsWith("netsh wlan set hostednetwork ") Then
            Dim values As New Collections.Generic.Dictionary(Of String, String)
            For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(command, "(\w+)=(?:""([^""]*)""|(\S*))")
                values(m.Groups(1).Value.ToLower()) = m.Groups(2).Value & m.Groups(3).Value
            Next
            If values.ContainsKey("mode") AndAlso values("mode").ToLower() = "allow" Then
                mode = "Allowed"
                Console.WriteLine("The hosted network mode has been set to allow.")
            ElseIf values.ContainsKey("mode") AndAlso values("mode").ToLower() = "disallow" Then
                mode = "Disallowed"
                started = False
                Console.WriteLine("The hosted network mode has been set to disallow.")
            End If
            If values.ContainsKey("ssid") Then
                ssid = values("ssid")
                Console.WriteLine("The SSID of the hosted network has been changed.")
            End If
            ' A key of any length is stored here, whereas the real netsh refuses a key outside 8
            ' to 63 characters.
            If values.ContainsKey("key") Then
                key = values("key")
                Console.WriteLine("The key of the hosted network has been changed.")
            End If
        ElseIf words = "netsh wlan start hostednetwork" Then
            ' Starting succeeds whenever the mode is allowed; the real netsh also needs a wireless
            ' adapter that supports a hosted network and fails without one.
            If mode = "Allowed" Then
                started = True
                Console.WriteLine("The hosted network started.")
            Else
                Console.WriteLine("The hosted network couldn't be started: its mode is not allowed.")
            End If
        ElseIf words = "netsh wlan stop hostednetwork" Then
            started = False
            Console.WriteLine("The hosted network stopped.")
        ElseIf words = "netsh wlan show hostednetwork" Then
            Console.WriteLine("Hosted network settings")
            Console.WriteLine("-----------------------")
            Console.WriteLine("    Mode                   : " & mode)
            Console.WriteLine("    SSID name              : """ & ssid & """")
            Console.WriteLine("    Max number of clients  : 100")
            Console.WriteLine("    Authentication         : WPA2-Personal")
            Console.WriteLine("    Cipher                 : CCMP")
            Console.WriteLine()
            Console.WriteLine("Hosted network status")
            Console.WriteLine("---------------------")
            Console.WriteLine("    Status                 : " & If(mode <> "Allowed", "Not available", If(started, "Started", "Not started")))
        Else
            ' Any other command gets this line, whereas the real command prompt would run a
            ' program it finds on the PATH.
            Console.WriteLine("'" & command & "' is not recognized as a command.")
        End If
    End Sub
End Module

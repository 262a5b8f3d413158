' Stand-in for theNorraria's own server and for the other web hosts that the client reaches: the
' update host, the web pages, the comments page, two geolocation services and the channels'
' streams. It listens as an HTTP proxy: the client is pointed at it with http_proxy, and each
' request's original host and path arrive in Request.Url. Users, sessions, favourites and
' comments live in memory, seeded from the files in data/; mail is appended to an outbox file.
' Usage: NorrariaServer.exe [port] [outbox file]
Imports System.Security.Cryptography

Module Server

    Private Class User
        Public Name, Pass, Mail, Hint As String
        Public Favs As New List(Of String)
    End Class

    Private ReadOnly dataDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
    Private outboxPath As String
    Private ReadOnly users As New List(Of User)
    Private ReadOnly sessions As New Dictionary(Of String, User)
    Private ReadOnly channelLines As New List(Of String)
    Private ReadOnly frameRates As New Dictionary(Of String, String)
    Private ReadOnly comments As New List(Of String())
    Private ReadOnly geo As New List(Of String())
    Private ReadOnly counts As New Dictionary(Of String, Integer)
    Private ReadOnly random As New Random()
    Private ReadOnly gate As New Object()
    Private Const noSession As String = "NO|SessionID does not exist or already logged out"

    Sub Main(ByVal args() As String)
        Dim port As String = If(args.Length > 0, args(0), "8642")
        outboxPath = If(args.Length > 1, args(1), Path.Combine(dataDir, "outbox.txt"))
        loadData()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        log("listening on port " & port & ", outbox " & outboxPath)
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() serve(context))
        End While
    End Sub

    ' Answers one request; a stream whose frame rate is "hang" keeps its caller waiting a minute.
    Private Sub serve(ByVal context As HttpListenerContext)
        Dim status As Integer = 200
        Dim body() As Byte
        If context.Request.Url.Host = "streams.mobiletv.example" And frameRate(context.Request.Url) = "hang" Then
            Threading.Thread.Sleep(60000)
        End If
        Try
            SyncLock gate
                body = answer(context.Request, status)
            End SyncLock
        Catch ex As Exception
            status = 500
            body = Encoding.UTF8.GetBytes(ex.Message)
        End Try
        log(status & " " & context.Request.Url.ToString())
        Try
            context.Response.StatusCode = status
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub log(ByVal text As String)
        Console.Out.WriteLine(DateTime.Now.ToString("HH:mm:ss") & " " & text)
        Console.Out.Flush()
    End Sub

    Private Function rows(ByVal name As String) As List(Of String())
        Dim result As New List(Of String())
        For Each line As String In File.ReadAllLines(Path.Combine(dataDir, name))
            If line.Trim() <> "" And Not line.StartsWith("#") Then result.Add(line.Split("|"c))
        Next
        Return result
    End Function

    Private Sub loadData()
        For Each r As String() In rows("users.txt")
            Dim u As New User With {.Name = r(0), .Pass = r(1), .Mail = r(2), .Hint = r(3)}
            u.Favs.AddRange(r(4).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries))
            users.Add(u)
        Next
        For Each r As String() In rows("channels.txt")
            channelLines.Add(String.Join("|", r))
        Next
        For Each r As String() In rows("streams.txt")
            frameRates(r(0)) = r(1)
        Next
        comments.AddRange(rows("comments.txt"))
        geo.AddRange(rows("geo.txt"))
    End Sub

    Private Function query(ByVal url As Uri) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each pair As String In url.Query.TrimStart("?"c).Split("&"c)
            Dim eq As Integer = pair.IndexOf("="c)
            If eq > 0 Then result(pair.Substring(0, eq)) = Uri.UnescapeDataString(pair.Substring(eq + 1).Replace("+", " "))
        Next
        Return result
    End Function

    Private Function page(ByVal name As String) As Byte()
        Return File.ReadAllBytes(Path.Combine(Path.Combine(dataDir, "pages"), name))
    End Function

    Private Function answer(ByVal request As HttpListenerRequest, ByRef status As Integer) As Byte()
        Dim url As Uri = request.Url
        Dim q As Dictionary(Of String, String) = query(url)
        Dim text As String = Nothing
        Select Case url.Host.ToLower() & url.AbsolutePath
            Case "tell.mobiletv.example/check.php"
                text = "Server is online"
            Case "tell.mobiletv.example/do.php"
                If arg(q, "ac") = "legal" Then Return page("legal.html")
                text = action(q)
            Case "legal.example/do.php"
                Return page("legal.html")
            Case "www.mobiletv.example/mobile-news"
                Return page("news.html")
            Case "www.mobiletv.example/mobile-help"
                Return page("help.html")
            Case "www.mobiletv.example/mobile-contact/"
                Return page("contact.html")
            Case "comments.example/do.php"
                text = commentsPage(arg(q, "cid"))
            Case "get.mobiletv.example/currentversion/wince/update/theNorrariap.exe"
                Return File.ReadAllBytes(Path.Combine(dataDir, "update.txt"))
            Case "api.hostip.info/country.php"
                Dim place As String() = locate(request.RemoteEndPoint.Address)
                text = If(place Is Nothing, "XX", place(2))
            Case "gd.geobytes.com/gd"
                Dim place As String() = locate(request.RemoteEndPoint.Address)
                If place IsNot Nothing Then
                    text = "var sGeobytesInternet=""" & place(2) & """;var sGeobytesTimezone=""" & place(3) & """;"
                Else
                    text = "var sGeobytesInternet="""";var sGeobytesTimezone="""";"
                End If
            Case Else
                If url.Host.ToLower() <> "streams.mobiletv.example" Then
                    status = 502
                    text = "Host not served here"
                ElseIf frameRate(url) <> "" And frameRate(url) <> "hang" Then
                    text = "frameRate=" & frameRate(url)
                Else
                    status = 404
                    text = "Not broadcasting"
                End If
        End Select
        Return Encoding.UTF8.GetBytes(text)
    End Function

    ' The frame rate that streams.txt gives the stream at this address, or "".
    Private Function frameRate(ByVal url As Uri) As String
        Dim stream As String = url.AbsolutePath.Trim("/"c)
        Return If(frameRates.ContainsKey(stream), frameRates(stream), "")
    End Function

    Private Function arg(ByVal q As Dictionary(Of String, String), ByVal name As String) As String
        Return If(q.ContainsKey(name), q(name), "")
    End Function

    ' The row of geo.txt whose address range holds the caller's address, or Nothing.
    Private Function locate(ByVal address As IPAddress) As String()
        Dim value As Long = addressValue(address.ToString())
        For Each r As String() In geo
            If addressValue(r(0)) <= value And value <= addressValue(r(1)) Then Return r
        Next
        Return Nothing
    End Function

    Private Function addressValue(ByVal address As String) As Long
        Dim value As Long = 0
        For Each part As String In address.Split("."c)
            value = value * 256 + CLng(Val(part))
        Next
        Return value
    End Function

    Private Function findUser(ByVal nameOrMail As String) As User
        For Each u As User In users
            If String.Equals(u.Name, nameOrMail, StringComparison.OrdinalIgnoreCase) Or String.Equals(u.Mail, nameOrMail, StringComparison.OrdinalIgnoreCase) Then Return u
        Next
        Return Nothing
    End Function

    Private Function md5(ByVal text As String) As String
        Dim hash() As Byte = MD5CryptoServiceProvider.Create().ComputeHash(Encoding.UTF8.GetBytes(text))
        Return String.Concat(hash.Select(Function(b) b.ToString("x2")))
    End Function

    Private Function mail(ByVal address As String, ByVal subject As String, ByVal body As String) As Boolean
        Try
            File.AppendAllText(outboxPath, "To: " & address & vbLf & "Subject: " & subject & vbLf & vbLf & body & vbLf & "----" & vbLf)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function count(ByVal ac As String, ByVal id As String) As String
        Dim key As String = ac & " " & id
        counts(key) = If(counts.ContainsKey(key), counts(key), 0) + 1
        log(ac & " channel " & id & ": " & counts(key))
        Return "OK"
    End Function

    Private Function action(ByVal q As Dictionary(Of String, String)) As String
        Dim ac As String = arg(q, "ac")
        Dim sid As String = arg(q, "sid")
        Dim user As User = If(sessions.ContainsKey(sid), sessions(sid), Nothing)
        Select Case ac
            Case "lin"
                Dim found As User = findUser(arg(q, "u"))
                If found Is Nothing Then Return "NO|Username does not seem to be valid."
                If found.Pass <> arg(q, "p") Then Return "NO|Username or password do not match. Please re-type them again."
                Dim newSid As String = Guid.NewGuid().ToString("N")
                sessions(newSid) = found
                log("login " & found.Name & " country " & arg(q, "gc") & " time zone " & arg(q, "gtz"))
                Return "OK|" & CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalSeconds) & "|" & newSid & "|" & found.Name & "|" & found.Mail
            Case "reg"
                If arg(q, "u") = "" Or arg(q, "p") = "" Or arg(q, "e") = "" Then Return "NO|Missing Parameters."
                If findUser(arg(q, "u")) IsNot Nothing Then Return "NO|Username already exists."
                If findUser(arg(q, "e")) IsNot Nothing Then Return "NO|Mail is already in database."
                users.Add(New User With {.Name = arg(q, "u"), .Pass = arg(q, "p"), .Mail = arg(q, "e"), .Hint = ""})
                Return "OK"
            Case "sp"
                Return spread(q, user)
            Case "sys"
                Return File.ReadAllText(Path.Combine(dataDir, "version.txt")).Trim()
        End Select
        If user Is Nothing Then Return noSession
        Select Case ac
            Case "lout"
                sessions.Remove(sid)
                Return "OK"
            Case "lfav"
                Return "OK|" & user.Favs.Count & String.Concat(user.Favs.Select(Function(id) "|" & id))
            Case "cfav"
                If Not user.Favs.Contains(arg(q, "i")) Then user.Favs.Add(arg(q, "i"))
                Return "OK"
            Case "crfav"
                user.Favs.Remove(arg(q, "i"))
                Return "OK"
            Case "pf", "csel", "cv", "cs"
                Return count(ac, arg(q, "i"))
            Case "cg"
                Return "OK" & vbCrLf & String.Join(vbCrLf, channelLines)
            Case "ppos"
                If arg(q, "t").Trim() = "" Then Return "NO|Comment couldn't be entered"
                comments.Add(New String() {arg(q, "cid"), user.Name, arg(q, "t")})
                Return "OK"
            Case "cd"
                If q.ContainsKey("name") Then
                    Dim other As User = findUser(q("name"))
                    If other IsNot Nothing And other IsNot user Then Return "NO|Username already exists."
                    user.Name = q("name")
                ElseIf q.ContainsKey("mail") Then
                    Dim other As User = findUser(q("mail"))
                    If other IsNot Nothing And other IsNot user Then Return "NO|Mail is already in database."
                    user.Mail = q("mail")
                ElseIf q.ContainsKey("pass") Then
                    user.Pass = q("pass")
                Else
                    Return "NO|Missing Parameters."
                End If
                Return "OK"
        End Select
        Return "NO|Unknown action"
    End Function

    ' ac=sp: password recovery (c=pr) needs no session; sharing (c=bt, sms, mail) does.
    Private Function spread(ByVal q As Dictionary(Of String, String), ByVal user As User) As String
        If arg(q, "c") = "pr" Then
            Dim found As User = findUser(arg(q, "e"))
            If found Is Nothing OrElse Not String.Equals(found.Mail, arg(q, "e"), StringComparison.OrdinalIgnoreCase) Then Return "NO|Mail Does Not Exist"
            If arg(q, "sm") = "1" Then
                Dim newPass As String = ""
                For i As Integer = 1 To 8
                    newPass &= "abcdefghjkmnpqrstuvwxyz23456789"(random.Next(31))
                Next
                If Not mail(found.Mail, "Your new theNorraria password", "User " & found.Name & ", your new password is " & newPass) Then Return "NO|Error Sending Mail"
                found.Pass = md5(newPass)
                Return "OK|New password sent|"
            End If
            If found.Hint <> "" Then Return "OK|Hint found|" & found.Hint
            If Not mail(found.Mail, "Recover your theNorraria password", "User " & found.Name & ", answer this mail to get a new password.") Then Return "NO|Error Sending Mail"
            Return "OK|Instructions sent|"
        End If
        If user Is Nothing Then Return noSession
        log("share by " & arg(q, "c") & " from " & user.Name)
        If arg(q, "c") = "mail" Then
            If Not mail(arg(q, "e"), arg(q, "from") & " invites you to theNorraria", "Hi " & arg(q, "dest") & ", " & arg(q, "from") & " has invited you to theNorraria.") Then Return "NO|Error Sending Mail"
        End If
        Return "OK"
    End Function

    Private Function commentsPage(ByVal cid As String) As String
        Dim html As New StringBuilder("<html><body>")
        Dim any As Boolean = False
        For Each c As String() In comments
            If c(0) = cid Then
                html.Append("<p><b>" & WebUtility.HtmlEncode(c(1)) & "</b>: " & WebUtility.HtmlEncode(c(2)) & "</p>")
                any = True
            End If
        Next
        If Not any Then html.Append("<p>No comments yet</p>")
        Return html.Append("</body></html>").ToString()
    End Function

End Module

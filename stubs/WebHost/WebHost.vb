' Stand-in for the publishing host's web service (www.<PubWebName>), served on 127.0.0.1 behind nginx's TLS.
' Usage: mono WebHost.exe <port> <data folder>
' It does each endpoint's work from what the program posts: publishing stores the hall, banner and tournament
' forms where a GET shows them (/hall/<UserID>, /banner/<UserID>, /tour/<Tid>); the SMS relays record every
' message they are asked to send (/sms/sent lists them) and answer as the program reads a sent message; the
' review post is kept (/reviews). The publishing key comes from seldato/handshake. Sign-in, membership and
' expiry (loginhandshake, retrieve*) always refuse: no membership is granted here.
Imports System.Collections.Concurrent
Imports System.Collections.Specialized
Imports System.Text
Imports System.Web

''' <summary>
''' Main serves requests one at a time on one thread, and any exception from Serve becomes a 500
''' reply. Serve reads every body as a URL-encoded form, whatever the method. A GET is answered from
''' the stored .form files and the two logs under DataRoot; any other method is dispatched on its
''' lowercased path. The handshake puts a fresh token in Issued, and KeyOK accepts a publishing key
''' only while its token is still there, then removes it, so each publish needs a handshake before
''' it.
''' </summary>
Module WebHost
    ' The salt the program adds to the handshake reply before hashing it into the publishing key.
    Const HandshakeSalt As String = "YOUR_HANDSHAKE_SALT"
    Private DataRoot As String
    Private ReadOnly Issued As New ConcurrentDictionary(Of String, Boolean)

    Sub Main(args() As String)
        Dim Port As String = If(args.Length > 0, args(0), "8099")
        DataRoot = If(args.Length > 1, args(1), Path.Combine(Path.GetTempPath(), "webhost"))
        For Each d In {"hall", "banner", "tour"}
            Directory.CreateDirectory(Path.Combine(DataRoot, d))
        Next
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        Console.WriteLine("WebHost on 127.0.0.1:" & Port & ", data in " & DataRoot)
        Do
            Dim Ctx As HttpListenerContext = Listener.GetContext()
            Try
                Serve(Ctx)
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
                Try
                    Reply(Ctx, 500, "error: server")
                Catch
                End Try
            End Try
        Loop
    End Sub

    Private Sub Serve(Ctx As HttpListenerContext)
        Dim Req As HttpListenerRequest = Ctx.Request
        Dim Body As String
        Using r As New StreamReader(Req.InputStream, Encoding.UTF8)
            Body = r.ReadToEnd()
        End Using
        Dim Form As NameValueCollection = HttpUtility.ParseQueryString(Body)
        Dim Parts() As String = Req.Url.AbsolutePath.Trim("/"c).Split("/"c)
        Dim Where As String = LCase(Req.Url.AbsolutePath.Trim("/"c))
        Console.WriteLine(Req.HttpMethod & " " & Where)

        If Req.HttpMethod = "GET" Then
            Select Case LCase(Parts(0))
                Case "hall", "banner", "tour"
                    If Parts.Length = 2 AndAlso File.Exists(Stored(Parts(0), Parts(1))) Then
                        Reply(Ctx, 200, Page(LCase(Parts(0)), File.ReadAllText(Stored(Parts(0), Parts(1)))), "text/html")
                        Return
                    End If
                Case "sms"
                    If Where = "sms/sent" Then Reply(Ctx, 200, ReadLog("sms.txt")) : Return
                Case "reviews"
                    Reply(Ctx, 200, ReadLog("reviews.txt")) : Return
                Case ""
                    Reply(Ctx, 200, "WebHost") : Return
            End Select
            Reply(Ctx, 404, "not found")
            Return
        End If

        Select Case Where
            Case "seldato/handshake"
                Dim Token As String = Guid.NewGuid().ToString("N")
                Issued(Token) = True
                Reply(Ctx, 200, Token)
            Case "seldato/loginhandshake"
                Reply(Ctx, 200, "ERROR: User does not exist")
            Case "seldato/retrieveexpiry", "seldato/retrieveexpirynew", "seldato/retrieveemailreg", "seldato/retrieveaddinfo"
                Reply(Ctx, 200, "error: No handshake exists with this user.")
            Case "seldato/logo"
                Dim HallFile As String = Stored("hall", Form("UserID"))
                Dim Logo As String = If(File.Exists(HallFile), HttpUtility.ParseQueryString(File.ReadAllText(HallFile))("logo"), "")
                Reply(Ctx, 200, If(String.IsNullOrEmpty(Logo), "error: no logo", Logo))
            Case "seldato/publishhall"
                If Not KeyOK(Form("key")) Then Reply(Ctx, 200, "error: key provided is not valid") : Return
                If Form("Hall") IsNot Nothing Then
                    File.WriteAllText(Stored("hall", Form("UserID")), Body)
                Else
                    File.WriteAllText(Stored("banner", Form("UserID")), Body)
                End If
                Reply(Ctx, 200, "Success")
            Case "seldato/publishtournament"
                If Not KeyOK(Form("key")) Then Reply(Ctx, 200, "error: key provided is not valid") : Return
                If Not File.Exists(Stored("hall", Form("UserID"))) Then Reply(Ctx, 200, "error: Hall not registered") : Return
                File.WriteAllText(Stored("tour", Form("Tid")), Body)
                Reply(Ctx, 200, "Success")
            Case "sms/send", "smscs/send", "smstw/send"
                Dim Gateway As String = Parts(0)
                If Trim(Form("SMScontent")) = "" Then
                    Reply(Ctx, 200, If(Gateway = "sms", "failed: SMScontent not provided", "SMScontent not provided"))
                ElseIf Trim(Form("SMScellOnly")) = "" Then
                    Reply(Ctx, 200, If(Gateway = "sms", "failed: SMScellOnly not provided", "SMScellOnly not provided"))
                Else
                    AppendLog("sms.txt", Gateway & vbTab & Form("SMS_UserID") & vbTab & Form("SMScellOnly") & vbTab & OneLine(Form("SMScontent")))
                    Select Case Gateway
                        Case "smscs" : Reply(Ctx, 200, "<xml><result>0000</result></xml>")
                        Case "sms" : Reply(Ctx, 200, "{""messages"":[{""accepted"":true,""to"":""" & Form("SMScellOnly") & """}]}")
                        Case Else : Reply(Ctx, 200, "201")
                    End Select
                End If
            Case "sms/rvw.php"
                If Trim(Form("RVW_Review")) = "" Then Reply(Ctx, 200, "FAILED no review") : Return
                AppendLog("reviews.txt", OneLine(Form("MY_Subject")) & vbTab & OneLine(Form("RVW_Review")))
                Reply(Ctx, 200, "SUCCESS")
            Case Else
                Reply(Ctx, 404, "error: unknown service")
        End Select
    End Sub

    ' A publishing key is the SHA-1 (lowercase hex) of a token this host issued, joined to the salt. Each token
    ' serves one post.
    Private Function KeyOK(Key As String) As Boolean
        For Each Token As String In Issued.Keys
            If Sha1(Token & HandshakeSalt) = Key Then
                Dim Gone As Boolean
                Issued.TryRemove(Token, Gone)
                Return True
            End If
        Next
        Return False
    End Function

    Private Function Sha1(Text As String) As String
        Using H As New System.Security.Cryptography.SHA1Managed()
            Return String.Concat(H.ComputeHash(Encoding.ASCII.GetBytes(Text)).Select(Function(b) b.ToString("x2")))
        End Using
    End Function

    ' The file that holds one published item; the name keeps letters, digits, '-', '_' and '.' only.
    Private Function Stored(Kind As String, Id As String) As String
        Dim Clean As String = New String((If(Id, "")).Where(Function(c) Char.IsLetterOrDigit(c) OrElse "-_.".Contains(c)).ToArray()).Trim("."c)
        If Clean = "" Then Clean = "_"
        Return Path.Combine(DataRoot, LCase(Kind), Clean & ".form")
    End Function

    ' A published form as a page: its title, then each field (the key left out, pictures shown).
    Private Function Page(Kind As String, Body As String) As String
        Dim Form As NameValueCollection = HttpUtility.ParseQueryString(Body)
        Dim Title As String = If(Kind = "tour", Form("Tour"), If(Kind = "hall", Form("Hall"), "Banner of " & Form("Username")))
        Dim Html As New StringBuilder()
        Html.Append("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>" & WebUtility.HtmlEncode(Title) & "</title></head><body>")
        Html.Append("<h1>" & WebUtility.HtmlEncode(Title) & "</h1><table>")
        For Each Name As String In Form.AllKeys
            If Name Is Nothing OrElse Name = "key" Then Continue For
            Dim Value As String = Form(Name)
            If (Name = "logo" OrElse Name = "PicArray") AndAlso Value <> "" Then
                Html.Append("<tr><th>" & Name & "</th><td><img src=""data:image/jpeg;base64," & WebUtility.HtmlEncode(Value) & """></td></tr>")
            Else
                Html.Append("<tr><th>" & WebUtility.HtmlEncode(Name) & "</th><td>" & WebUtility.HtmlEncode(Value).Replace(vbLf, "<br>") & "</td></tr>")
            End If
        Next
        Html.Append("</table></body></html>")
        Return Html.ToString()
    End Function

    Private Function OneLine(Text As String) As String
        Return If(Text, "").Replace(vbCrLf, "\n").Replace(vbLf, "\n").Replace(vbTab, " ")
    End Function

    Private Sub AppendLog(Name As String, Line As String)
        File.AppendAllText(Path.Combine(DataRoot, Name), Line & vbLf)
    End Sub

    Private Function ReadLog(Name As String) As String
        Dim F As String = Path.Combine(DataRoot, Name)
        Return If(File.Exists(F), File.ReadAllText(F), "")
    End Function

    Private Sub Reply(Ctx As HttpListenerContext, Status As Integer, Text As String, Optional ContentType As String = "text/plain")
        Dim Bytes() As Byte = Encoding.UTF8.GetBytes(Text)
        Ctx.Response.StatusCode = Status
        Ctx.Response.ContentType = ContentType & "; charset=utf-8"
        Ctx.Response.ContentLength64 = Bytes.Length
        Ctx.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Ctx.Response.OutputStream.Close()
    End Sub
End Module

Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' A small SMTP and POP3 server on 127.0.0.1 (random free ports) for the mail tests. SMTP takes AUTH PLAIN/LOGIN
''' against User/Password and keeps each message it accepts; POP3 logs in the same way and serves those messages.
''' Recipients whose address starts with RefuseTo are refused (550).
''' </summary>
Public Class MailSink
    Implements IDisposable

    ''' <summary>
    ''' Checked on each login, so a test may change these at any time before its client connects.
    ''' </summary>
    Public User As String = "user"
    Public Password As String = "secret"
    ''' <summary>
    ''' Nothing refuses no one.
    ''' </summary>
    Public RefuseTo As String = Nothing
    ''' <summary>
    ''' Also serves as the lock for Recipients and for all POP3 commands, since every session runs
    ''' on its own thread.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Recipients As New List(Of String)
    ''' <summary>
    ''' Port 0 lets the system choose a free port; SmtpPort and PopPort read back which one.
    ''' </summary>
    Private ReadOnly smtp As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly pop As New TcpListener(IPAddress.Loopback, 0)

    ''' <summary>Raised for each accepted message before the server answers the client.</summary>
    Public Event Received()

    ''' <summary>
    ''' The listeners are started before the accept threads, so the ports are bound and known as
    ''' soon as New returns.
    ''' </summary>
    Public Sub New()
        smtp.Start()
        pop.Start()
        Listen(smtp, AddressOf SmtpSession)
        Listen(pop, AddressOf PopSession)
    End Sub

    Public ReadOnly Property SmtpPort As Integer
        Get
            Return CType(smtp.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public ReadOnly Property PopPort As Integer
        Get
            Return CType(pop.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ''' <summary>Points the program's outgoing mail settings at this sink (no login), with no send quota.</summary>
    Public Sub SendHere()
        ' Reads the stored settings first, so that only the mail fields below change when they are
        ' written back.
        Dim clsDB As New Database
        Dim s As Settings = clsDB.GetSettings
        s.SMTPServer = "127.0.0.1" : s.SMTPPort = SmtpPort : s.SMTPTimeout = 10
        s.SMTPAuthRequired = False : s.SMTPSSL = False : s.SMTPTLS = False
        s.SenderEmail = "sender@example.test" : s.SenderName = "Sender"
        clsDB.UpdateSMTPSettings(s)
        Dim q As New Quota
        q.EmailService = "Other" : q.IsQuota = False
    End Sub

    ''' <summary>The accepted message at index, parsed.</summary>
    Public Function Message(ByVal i As Integer) As MimeKit.MimeMessage
        ' Parses a fresh copy each call. The lock is needed because SMTP sessions may be adding
        ' messages at the same moment.
        SyncLock Messages
            Return MimeKit.MimeMessage.Load(New MemoryStream(Encoding.UTF8.GetBytes(Messages(i))))
        End SyncLock
    End Function

    ''' <summary>
    ''' One background thread accepts connections and gives each client its own background thread.
    ''' Dispose's Stop makes AcceptTcpClient throw SocketException, which ends the loop quietly.
    ''' </summary>
    Private Sub Listen(ByVal l As TcpListener, ByVal session As Action(Of StreamReader, StreamWriter))
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Dim c As TcpClient = l.AcceptTcpClient()
                                        Dim s As New Thread(Sub()
                                                                Try
                                                                    ' The writer's UTF8Encoding(False) writes no
                                                                    ' byte-order mark, so the first reply starts exactly
                                                                    ' with its code.
                                                                    Using r As New StreamReader(c.GetStream, Encoding.UTF8), w As New StreamWriter(c.GetStream, New UTF8Encoding(False))
                                                                        ' Both protocols end lines with CRLF. AutoFlush
                                                                        ' sends each reply before the session blocks on the
                                                                        ' next ReadLine.
                                                                        w.NewLine = vbCrLf
                                                                        w.AutoFlush = True
                                                                        session(r, w)
                                                                    End Using
                                                                    ' A client that drops mid-session raises
                                                                    ' IOException, which ends only that session's
                                                                    ' thread.
                                                                    c.Close()
                                                                Catch ex As IOException
                                                                End Try
                                                            End Sub)
                                        s.IsBackground = True
                                        s.Start()
                                    Loop
                                Catch ex As SocketException
                                End Try
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Function LoginOk(ByVal u As String, ByVal p As String) As Boolean
        Return u = User AndAlso p = Password
    End Function

    Private Shared Function B64(ByVal s As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(s))
    End Function

    Private Sub SmtpSession(ByVal r As StreamReader, ByVal w As StreamWriter)
        w.WriteLine("220 sink ESMTP ready")
        Dim line As String = r.ReadLine()
        While line IsNot Nothing
            ' Only the verb is compared, in upper case, so "ehlo x" and "EHLO x" are handled the
            ' same way.
            Dim cmd As String = line.Split(" "c)(0).ToUpperInvariant
            Select Case cmd
                Case "EHLO"
                    ' A two-line reply: "250-" marks a continuation, and the last line advertises
                    ' both login mechanisms.
                    w.WriteLine("250-sink" & vbCrLf & "250 AUTH PLAIN LOGIN")
                Case "AUTH"
                    Dim a() As String = line.Split(" "c)
                    Dim u, p As String
                    If a(1).ToUpperInvariant = "PLAIN" Then
                        ' PLAIN decodes to three parts separated by NUL characters; for example,
                        ' NUL user NUL secret splits into {"", "user", "secret"}, hence indexes 1
                        ' and 2.
                        Dim plain() As String = B64(If(a.Length > 2, a(2), r.ReadLine())).Split(ChrW(0))
                        u = plain(1) : p = plain(2)
                    Else
                        ' LOGIN asks for the user name and then the password, each prompt and
                        ' answer in base64.
                        w.WriteLine("334 VXNlcm5hbWU6")
                        u = B64(r.ReadLine())
                        w.WriteLine("334 UGFzc3dvcmQ6")
                        p = B64(r.ReadLine())
                    End If
                    w.WriteLine(If(LoginOk(u, p), "235 2.7.0 Authentication successful", "535 5.7.8 Username and Password not accepted"))
                Case "RCPT"
                    Dim strTo As String = line.Substring(line.IndexOf("<") + 1).TrimEnd(">"c)
                    If RefuseTo IsNot Nothing AndAlso strTo.StartsWith(RefuseTo, StringComparison.OrdinalIgnoreCase) Then
                        w.WriteLine("550 5.1.1 No such user")
                    Else
                        SyncLock Messages
                            ' Only accepted recipients are recorded, in the order they arrive.
                            Recipients.Add(strTo)
                        End SyncLock
                        w.WriteLine("250 OK")
                    End If
                Case "DATA"
                    w.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                    Dim sb As New StringBuilder
                    line = r.ReadLine()
                    While line IsNot Nothing AndAlso line <> "."
                        ' Undoes dot-stuffing: a line sent as "..x" is stored as ".x". A lone "."
                        ' ends the data.
                        sb.Append(If(line.StartsWith(".."), line.Substring(1), line)).Append(vbCrLf)
                        line = r.ReadLine()
                    End While
                    SyncLock Messages
                        Messages.Add(sb.ToString)
                    End SyncLock
                    ' Raised before the 250 reply, so a handler runs while the client is still
                    ' waiting for it.
                    RaiseEvent Received()
                    w.WriteLine("250 OK queued")
                Case "QUIT"
                    w.WriteLine("221 Bye")
                    Return
                Case Else ' HELO, MAIL, RSET, NOOP
                    w.WriteLine("250 OK")
            End Select
            line = r.ReadLine()
        End While
    End Sub

    Private Sub PopSession(ByVal r As StreamReader, ByVal w As StreamWriter)
        ' Remembers the USER name until PASS arrives.
        Dim u As String = ""
        w.WriteLine("+OK sink POP3 ready")
        Dim line As String = r.ReadLine()
        While line IsNot Nothing
            Dim a() As String = line.Split(" "c)
            ' n is the 1-based message number; Val gives 0 when the argument is missing or isn't a
            ' number.
            Dim n As Integer = If(a.Length > 1, Val(a(1)), 0)
            ' Each command runs under the Messages lock, so an SMTP session can't add a message
            ' while a listing or deletion is under way.
            SyncLock Messages
                Select Case a(0).ToUpperInvariant
                    Case "USER"
                        u = a(1)
                        w.WriteLine("+OK")
                    Case "PASS"
                        ' Everything after "PASS " is the password, so a password with spaces is
                        ' kept whole.
                        w.WriteLine(If(LoginOk(u, line.Substring(5)), "+OK logged in", "-ERR [AUTH] Invalid login or password"))
                    Case "STAT"
                        w.WriteLine("+OK " & Messages.Count & " " & Messages.Sum(Function(m) m.Length))
                    Case "LIST", "UIDL"
                        ' LIST pairs each number with its size in characters; UIDL pairs it with a
                        ' made-up ID, for example "2 m2".
                        Dim item As Func(Of Integer, String) = Function(i) i & " " & If(a(0).ToUpperInvariant = "LIST", CStr(Messages(i - 1).Length), "m" & i)
                        If n > 0 Then
                            w.WriteLine("+OK " & item(n))
                        Else
                            w.WriteLine("+OK")
                            For i As Integer = 1 To Messages.Count
                                If Messages(i - 1) <> "" Then w.WriteLine(item(i)) ' a deleted message is not listed
                            Next
                            w.WriteLine(".")
                        End If
                    Case "RETR"
                        w.WriteLine("+OK")
                        ' Dot-stuffs lines that start with "."; a stored message ends in CRLF, so
                        ' the "." that follows falls on a line of its own.
                        w.Write(String.Join(vbCrLf, Messages(n - 1).Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) If(l.StartsWith("."), "." & l, l))))
                        w.WriteLine(".")
                    Case "DELE"
                        ' A deleted message is blanked rather than removed, so message numbers
                        ' stay stable until QUIT.
                        Messages(n - 1) = ""
                        w.WriteLine("+OK")
                    Case "QUIT"
                        ' Only at QUIT do the blanked messages actually leave the list.
                        Messages.RemoveAll(Function(m) m = "")
                        w.WriteLine("+OK Bye")
                        Return
                    Case Else ' CAPA, NOOP, RSET
                        ' CAPA gets -ERR, so a client falls back to plain commands; every other
                        ' unknown verb is just acknowledged.
                        w.WriteLine(If(a(0).ToUpperInvariant = "CAPA", "-ERR", "+OK"))
                End Select
            End SyncLock
            line = r.ReadLine()
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes both listeners, which ends their accept threads.
        smtp.Stop()
        pop.Stop()
    End Sub
End Class

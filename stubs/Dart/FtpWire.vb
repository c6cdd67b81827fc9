' Stand-in for the Dart PowerTCP FTP libraries: the shared FTP protocol engine (control connection,
' passive/active data connections, binary transfers that can be stopped) behind Dart.Ftp.Ftp and
' Dart.PowerTCP.SecureFtp.Ftp. Own code, plain RFC 959 over sockets.
Imports System
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace Dart.Ftp

    ''' <summary>One server reply: the three-digit code and the full text.</summary>
    Friend NotInheritable Class FtpReply
        Friend Code As Integer
        Friend Text As String
        Friend ReadOnly Property Positive As Boolean
            Get
                Return Code >= 100 AndAlso Code < 400
            End Get
        End Property
    End Class

    ''' <summary>The protocol engine. Every call blocks on the caller's thread; AbortData and Kill
    ''' may be called from anywhere (another thread or a re-entrant UI event) to stop a transfer.</summary>
    Friend NotInheritable Class FtpWire

        Friend Encoding As Encoding = New UTF8Encoding(False)
        Friend ReceiveTimeout As Integer = 30000
        Friend SendTimeout As Integer = 30000
        ''' <summary>Called with each command sent (True) and each reply line received (False).</summary>
        Friend LineHandler As Action(Of String, Boolean)
        ''' <summary>Text logged instead of the PASS command, Nothing to log it as sent.</summary>
        Friend PassMask As String = "PASS ********"

        Private _client As TcpClient
        Private _stream As NetworkStream
        Private _reader As StreamReader
        Private _lost As Boolean = True
        Private _data As Socket
        Private _listener As TcpListener
        Private _abortData As Integer
        Private _killed As Integer
        Private ReadOnly _gate As New Object

        Friend ReadOnly Property Connected As Boolean
            Get
                Dim c = _client
                Return c IsNot Nothing AndAlso Not _lost AndAlso c.Client IsNot Nothing AndAlso c.Connected
            End Get
        End Property

        Friend ReadOnly Property RemoteEndPoint As IPEndPoint
            Get
                Try
                    If _client IsNot Nothing AndAlso _client.Client IsNot Nothing Then Return CType(_client.Client.RemoteEndPoint, IPEndPoint)
                Catch ex As ObjectDisposedException
                End Try
                Return Nothing
            End Get
        End Property

        ' ---------------------------------------------------------------- control connection

        Friend Sub Open(host As String, port As Integer, address As IPAddress)
            If Connected Then Throw New InvalidOperationException("Already connected.")
            Kill()
            Dim target As IPAddress = Nothing
            If Not String.IsNullOrEmpty(host) Then
                If Not IPAddress.TryParse(host, target) Then
                    Dim all = Dns.GetHostAddresses(host)
                    For Each a In all
                        If a.AddressFamily = AddressFamily.InterNetwork Then target = a : Exit For
                    Next
                    If target Is Nothing AndAlso all.Length > 0 Then target = all(0)
                End If
            ElseIf address IsNot Nothing AndAlso Not address.Equals(IPAddress.Any) AndAlso Not address.Equals(IPAddress.None) Then
                target = address
            End If
            If target Is Nothing Then Throw New InvalidOperationException("No server host name or address is set.")
            If port <= 0 Then port = 21

            Dim c As New TcpClient(target.AddressFamily)
            c.ReceiveTimeout = ReceiveTimeout
            c.SendTimeout = SendTimeout
            Dim ar = c.BeginConnect(target, port, Nothing, Nothing)
            Dim waitMs = If(ReceiveTimeout > 0, ReceiveTimeout, Timeout.Infinite)
            If Not ar.AsyncWaitHandle.WaitOne(waitMs) Then
                c.Close()
                Throw New TimeoutException("Timed out connecting to " & target.ToString() & ":" & port)
            End If
            c.EndConnect(ar)
            Interlocked.Exchange(_killed, 0)
            _client = c
            _stream = c.GetStream()
            _stream.ReadTimeout = If(ReceiveTimeout > 0, ReceiveTimeout, Timeout.Infinite)
            _stream.WriteTimeout = If(SendTimeout > 0, SendTimeout, Timeout.Infinite)
            _reader = New StreamReader(_stream, Encoding, False)
            _lost = False
            Dim greeting = ReadReply()
            If Not greeting.Positive Then
                Kill()
                Throw New IOException("FTP server refused the connection: " & greeting.Text)
            End If
        End Sub

        Private Sub Emit(text As String, sent As Boolean)
            Dim h = LineHandler
            If h IsNot Nothing Then h(text, sent)
        End Sub

        Friend Function ReadReply() As FtpReply
            Dim first As String = ReadLine()
            Dim sb As New StringBuilder(first)
            Dim code As Integer
            If first.Length < 3 OrElse Not Integer.TryParse(first.Substring(0, 3), code) Then
                Throw New IOException("Unexpected FTP reply: " & first)
            End If
            If first.Length > 3 AndAlso first(3) = "-"c Then
                Dim last As String = first.Substring(0, 3) & " "
                Do
                    Dim line = ReadLine()
                    sb.Append(vbCrLf).Append(line)
                    If line.StartsWith(last, StringComparison.Ordinal) Then Exit Do
                Loop
            End If
            Return New FtpReply With {.Code = code, .Text = sb.ToString()}
        End Function

        Private Function ReadLine() As String
            Dim line As String
            Try
                line = _reader.ReadLine()
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is NullReferenceException
                _lost = True
                If Interlocked.CompareExchange(_killed, 0, 0) <> 0 Then Throw New OperationCanceledException("The FTP session was aborted.")
                Throw New IOException("FTP control connection failed: " & ex.Message, ex)
            End Try
            If line Is Nothing Then
                _lost = True
                Throw New IOException("The FTP server closed the connection.")
            End If
            Emit(line, False)
            Return line
        End Function

        Friend Function Send(command As String) As FtpReply
            If Not Connected Then Throw New InvalidOperationException("Not connected to an FTP server.")
            Dim bytes = Encoding.GetBytes(command & vbCrLf)
            If PassMask IsNot Nothing AndAlso command.StartsWith("PASS ", StringComparison.OrdinalIgnoreCase) Then
                Emit(PassMask, True)
            Else
                Emit(command, True)
            End If
            Try
                _stream.Write(bytes, 0, bytes.Length)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
                _lost = True
                Throw New IOException("FTP control connection failed: " & ex.Message, ex)
            End Try
            Return ReadReply()
        End Function

        ''' <summary>Sends a command and throws unless the reply code is one of ok (or any 1xx-3xx when none given).</summary>
        Friend Function Expect(command As String, ParamArray ok As Integer()) As FtpReply
            Dim r = Send(command)
            Check(r, ok)
            Return r
        End Function

        Friend Shared Sub Check(r As FtpReply, ok As Integer())
            If ok Is Nothing OrElse ok.Length = 0 Then
                If r.Positive Then Return
            ElseIf Array.IndexOf(ok, r.Code) >= 0 Then
                Return
            End If
            Throw New IOException(r.Text)
        End Sub

        Friend Sub Login(user As String, password As String)
            If String.IsNullOrEmpty(user) Then user = "anonymous"
            Dim r = Send("USER " & user)
            If r.Code = 331 OrElse r.Code = 332 Then r = Send("PASS " & If(password, ""))
            If r.Code <> 230 AndAlso r.Code <> 202 Then Throw New IOException("Authentication failed: " & r.Text)
            Expect("TYPE I", 200)
        End Sub

        Friend Function PrintDirectory() As String
            Dim r = Expect("PWD", 257)
            Dim m = Regex.Match(r.Text, """((?:[^""]|"""")*)""")
            If m.Success Then Return m.Groups(1).Value.Replace("""""", """")
            Return r.Text.Substring(4).Trim()
        End Function

        Friend Sub Quit()
            If Connected Then
                Try
                    Send("QUIT")
                Catch ex As Exception
                End Try
            End If
            Kill()
        End Sub

        ''' <summary>Drops the control and any data connection at once (no QUIT).</summary>
        Friend Sub Kill()
            Interlocked.Exchange(_killed, 1)
            Interlocked.Exchange(_abortData, 1)
            _lost = True
            SyncLock _gate
                CloseData()
            End SyncLock
            Dim c = _client
            _client = Nothing
            If c IsNot Nothing Then
                Try
                    c.Close()
                Catch ex As Exception
                End Try
            End If
        End Sub

        ''' <summary>Asks the running transfer (if any) to stop after its current block.</summary>
        Friend Sub RequestAbortData()
            Interlocked.Exchange(_abortData, 1)
        End Sub

        Private ReadOnly Property AbortRequested As Boolean
            Get
                Return Interlocked.CompareExchange(_abortData, 0, 0) <> 0
            End Get
        End Property

        Private ReadOnly Property Killed As Boolean
            Get
                Return Interlocked.CompareExchange(_killed, 0, 0) <> 0
            End Get
        End Property

        ' ---------------------------------------------------------------- data connection

        ''' <summary>Opens the data connection (PASV or PORT), sends the command and waits for 1xx.</summary>
        Private Sub OpenData(command As String, passive As Boolean, restartAt As Long)
            Interlocked.Exchange(_abortData, 0)
            If restartAt > 0 Then Expect("REST " & restartAt.ToString(CultureInfo.InvariantCulture), 350)
            Dim s As Socket = Nothing
            If passive Then
                Dim r = Expect("PASV", 227)
                Dim m = Regex.Match(r.Text, "(\d+),(\d+),(\d+),(\d+),(\d+),(\d+)")
                If Not m.Success Then Throw New IOException("Bad PASV reply: " & r.Text)
                Dim addr = IPAddress.Parse(String.Join(".", m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m.Groups(4).Value))
                If addr.Equals(IPAddress.Any) Then addr = RemoteEndPoint.Address
                Dim port = CInt(m.Groups(5).Value) * 256 + CInt(m.Groups(6).Value)
                s = New Socket(addr.AddressFamily, SocketType.Stream, ProtocolType.Tcp)
                ApplyTimeouts(s)
                Dim ar = s.BeginConnect(addr, port, Nothing, Nothing)
                If Not ar.AsyncWaitHandle.WaitOne(If(ReceiveTimeout > 0, ReceiveTimeout, Timeout.Infinite)) Then
                    s.Close()
                    Throw New TimeoutException("Timed out opening the data connection.")
                End If
                s.EndConnect(ar)
                SyncLock _gate
                    _data = s
                End SyncLock
                Dim r2 = Send(command)
                If r2.Code <> 125 AndAlso r2.Code <> 150 Then
                    SyncLock _gate
                        CloseData()
                    End SyncLock
                    Throw New IOException(r2.Text)
                End If
            Else
                Dim local = CType(_client.Client.LocalEndPoint, IPEndPoint).Address
                Dim l As New TcpListener(local, 0)
                l.Start(1)
                SyncLock _gate
                    _listener = l
                End SyncLock
                Dim p = CType(l.LocalEndpoint, IPEndPoint).Port
                Expect("PORT " & local.ToString().Replace(".", ",") & "," & (p \ 256) & "," & (p Mod 256), 200)
                Dim r2 = Send(command)
                If r2.Code <> 125 AndAlso r2.Code <> 150 Then
                    SyncLock _gate
                        CloseData()
                    End SyncLock
                    Throw New IOException(r2.Text)
                End If
                If Not l.Server.Poll(If(ReceiveTimeout > 0, ReceiveTimeout * 1000, -1), SelectMode.SelectRead) Then
                    SyncLock _gate
                        CloseData()
                    End SyncLock
                    Throw New TimeoutException("The server did not open the data connection.")
                End If
                s = l.AcceptSocket()
                ApplyTimeouts(s)
                SyncLock _gate
                    _data = s
                    _listener = Nothing
                End SyncLock
                l.Stop()
            End If
        End Sub

        Private Sub ApplyTimeouts(s As Socket)
            s.ReceiveTimeout = ReceiveTimeout
            s.SendTimeout = SendTimeout
        End Sub

        Private Sub CloseData()
            If _data IsNot Nothing Then
                Try
                    _data.Close()
                Catch ex As Exception
                End Try
                _data = Nothing
            End If
            If _listener IsNot Nothing Then
                Try
                    _listener.Stop()
                Catch ex As Exception
                End Try
                _listener = Nothing
            End If
        End Sub

        ''' <summary>Closes the data connection and reads the transfer's final reply.</summary>
        Private Sub FinishData(aborted As Boolean)
            SyncLock _gate
                If _data IsNot Nothing AndAlso Not aborted Then
                    Try
                        _data.Shutdown(SocketShutdown.Send)
                    Catch ex As Exception
                    End Try
                End If
                CloseData()
            End SyncLock
            If Killed Then Throw New OperationCanceledException("The FTP session was aborted.")
            Dim r = ReadReply()
            If Not aborted AndAlso Not r.Positive Then Throw New IOException(r.Text)
        End Sub

        ''' <summary>STOR/APPE: copies source to the server. Returns False when stopped by AbortData.</summary>
        Friend Function Store(command As String, source As Stream, passive As Boolean, progress As Action(Of Long)) As Boolean
            OpenData(command, passive, 0)
            Dim buf(65535) As Byte
            Dim count As Long = 0
            Dim stopped As Boolean = False
            Try
                Do
                    If AbortRequested Then stopped = True : Exit Do
                    Dim n = source.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    Dim off = 0
                    While off < n
                        off += _data.Send(buf, off, n - off, SocketFlags.None)
                    End While
                    count += n
                    If progress IsNot Nothing Then progress(count)
                Loop
            Catch ex As Exception When Killed OrElse AbortRequested
                stopped = True
            End Try
            FinishData(stopped)
            Return Not stopped
        End Function

        ''' <summary>RETR: copies the server file into target. Returns False when stopped by AbortData.</summary>
        Friend Function Retrieve(command As String, target As Stream, passive As Boolean, restartAt As Long, progress As Action(Of Long)) As Boolean
            OpenData(command, passive, restartAt)
            Dim buf(65535) As Byte
            Dim count As Long = 0
            Dim stopped As Boolean = False
            Try
                Do
                    If AbortRequested Then stopped = True : Exit Do
                    Dim n = _data.Receive(buf, 0, buf.Length, SocketFlags.None)
                    If n <= 0 Then Exit Do
                    target.Write(buf, 0, n)
                    count += n
                    If progress IsNot Nothing Then progress(count)
                Loop
            Catch ex As Exception When Killed OrElse AbortRequested
                stopped = True
            End Try
            FinishData(stopped)
            Return Not stopped
        End Function

        ''' <summary>LIST/NLST: the listing text.</summary>
        Friend Function ReadText(command As String, passive As Boolean) As String
            Dim ms As New MemoryStream()
            If Not Retrieve(command, ms, passive, 0, Nothing) Then Throw New OperationCanceledException("The listing was aborted.")
            Return Encoding.GetString(ms.ToArray())
        End Function

        ''' <summary>SIZE, or -1 when the server does not say.</summary>
        Friend Function RemoteSize(path As String) As Long
            Dim r = Send("SIZE " & path)
            If r.Code = 213 Then
                Dim v As Long
                If Long.TryParse(r.Text.Substring(4).Trim(), v) Then Return v
            End If
            Return -1
        End Function

        ' ---------------------------------------------------------------- listing parser

        Private Shared ReadOnly UnixLine As New Regex(
            "^(?<perm>[\-dlbcps][rwxsStT\-]{9})\S*\s+\d+\s+\S+\s+(?:\S+\s+)?(?<size>\d+)\s+(?<mon>[A-Za-z]{3})\s+(?<day>\d{1,2})\s+(?<ty>\d{1,2}:\d{2}|\d{4})\s(?<name>.+)$")
        Private Shared ReadOnly DosLine As New Regex(
            "^(?<date>\d{2}-\d{2}-\d{2,4})\s+(?<time>\d{1,2}:\d{2}\s*(?:AM|PM)?)\s+(?<size><DIR>|\d+)\s+(?<name>.+)$", RegexOptions.IgnoreCase)
        Private Shared ReadOnly Months As String() = {"jan", "feb", "mar", "apr", "may", "jun", "jul", "aug", "sep", "oct", "nov", "dec"}

        ''' <summary>Parses LIST output. format: 0 = invalid, 1 = Unix, 2 = Windows (DOS).</summary>
        Friend Shared Function ParseListing(text As String, ByRef format As Integer) As List(Of ListEntry)
            Dim result As New List(Of ListEntry)
            Dim unix = 0, dos = 0, bad = 0
            For Each raw In text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim line = raw.TrimEnd(ChrW(13))
                If line.Length = 0 OrElse line.StartsWith("total ", StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim m = UnixLine.Match(line)
                If m.Success Then
                    unix += 1
                    Dim e As New ListEntry()
                    e.Permissions = m.Groups("perm").Value
                    e.Length = Long.Parse(m.Groups("size").Value, CultureInfo.InvariantCulture)
                    e.LastWriteTime = UnixDate(m.Groups("mon").Value, m.Groups("day").Value, m.Groups("ty").Value)
                    Dim name = m.Groups("name").Value
                    Select Case e.Permissions(0)
                        Case "d"c : e.Type = EntryType.Directory
                        Case "l"c : e.Type = EntryType.Link
                        Case Else : e.Type = EntryType.File
                    End Select
                    If e.Type = EntryType.Link AndAlso name.Contains(" -> ") Then
                        Dim k = name.IndexOf(" -> ", StringComparison.Ordinal)
                        e.Destination = name.Substring(k + 4)
                        name = name.Substring(0, k)
                    End If
                    e.Name = name
                    e.Source = name
                    result.Add(e)
                    Continue For
                End If
                m = DosLine.Match(line)
                If m.Success Then
                    dos += 1
                    Dim e As New ListEntry()
                    e.Name = m.Groups("name").Value
                    e.Source = e.Name
                    e.Permissions = ""
                    If m.Groups("size").Value.ToUpperInvariant() = "<DIR>" Then
                        e.Type = EntryType.Directory
                    Else
                        e.Type = EntryType.File
                        e.Length = Long.Parse(m.Groups("size").Value, CultureInfo.InvariantCulture)
                    End If
                    Dim dt As DateTime
                    If DateTime.TryParse(m.Groups("date").Value & " " & m.Groups("time").Value, CultureInfo.InvariantCulture, DateTimeStyles.None, dt) Then e.LastWriteTime = dt
                    result.Add(e)
                    Continue For
                End If
                bad += 1
            Next
            If bad > 0 OrElse (unix = 0 AndAlso dos = 0) Then
                format = 0
            ElseIf dos > 0 AndAlso unix = 0 Then
                format = 2
            Else
                format = 1
            End If
            Return result
        End Function

        Private Shared Function UnixDate(mon As String, day As String, timeOrYear As String) As DateTime
            Dim month = Array.IndexOf(Months, mon.ToLowerInvariant()) + 1
            If month < 1 Then month = 1
            Dim d = Integer.Parse(day, CultureInfo.InvariantCulture)
            Try
                If timeOrYear.Contains(":") Then
                    Dim hm = timeOrYear.Split(":"c)
                    Dim now = DateTime.Now
                    Dim t As New DateTime(now.Year, month, d, Integer.Parse(hm(0)), Integer.Parse(hm(1)), 0)
                    If t > now.AddDays(1) Then t = t.AddYears(-1)
                    Return t
                End If
                Return New DateTime(Integer.Parse(timeOrYear, CultureInfo.InvariantCulture), month, d)
            Catch ex As ArgumentOutOfRangeException
                Return DateTime.MinValue
            End Try
        End Function

        ''' <summary>Windows-style wildcard match ("*.*" and "*" match every name), case-insensitive.</summary>
        Friend Shared Function MaskMatches(name As String, mask As String) As Boolean
            If String.IsNullOrEmpty(mask) OrElse mask = "*" OrElse mask = "*.*" Then Return True
            Dim pattern = "^" & Regex.Escape(mask).Replace("\*", ".*").Replace("\?", ".") & "$"
            Return Regex.IsMatch(name, pattern, RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
        End Function

    End Class

End Namespace

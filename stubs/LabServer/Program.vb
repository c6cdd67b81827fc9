' Stand-in for the photo lab's web server (WebObjects endpoints ProNetAnalyzer, ProNetCustomSetCl,
' LORVARAAuth and the lab's static pages), which is not reachable here. Own code written from the callers.
'
' Start:   mono LabServer.exe <root>          listens on http://127.0.0.1:8080/ only
'
' Endpoints (every POST body is the form field "data" = UrlEncode(UTF-8) of key<-#->value pairs joined
' by <-##->, except Auth, which posts the form fields code, pass and key; nothing is encrypted):
'   POST /cgi-bin/WebObjects/ProNetAnalyzer.woa/wa/WinApp            report (Action, Code, Ver, MacAddr,
'        JobTime, FileName, ErrorInfo/Info): appended to winapp.log; the PC (MacAddr) is noted with its
'        customer code (Code) and address. Reply "OK" (no data field: 400 "NG").
'   GET|POST /cgi-bin/WebObjects/ProNetCustomSetCl.woa/wa/IPCheck    reply: the caller's address as the
'        server sees it, nothing else (e.g. "127.0.0.1").
'   POST .../ProNetCustomSetCl.woa/wa/WinPCLCustomRegist   Ver, MacAddr, LocalIP, CustomSet (XML),
'        SendFlag (1 = immediate, 0 = wait; optional Code adds a customer code to the PC). Stores the XML
'        as the PC's registered set (reserve.xml). SendFlag 1 also makes it the PC's current set
'        (custom.xml) at once; with 0 it waits until the PC's next WinCustomCheck takes it.
'        Reply "RESULT_INFO<-#->OK"; refused: "RESULT_INFO<-#->NG<-#->(reason in Japanese)".
'   POST .../ProNetCustomSetCl.woa/wa/WinCustomCheck       Ver, MacAddr (the customer's PC asking for its
'        set). Takes a waiting registered set, then replies the PC's current set: the stored XML with
'        <InfoClass><mod_timestamp>yyyy/MM/dd HH:mm:ss</mod_timestamp></InfoClass> (each on a line of its
'        own) put first inside the root element. Nothing stored: empty reply.
'   POST .../ProNetCustomSetCl.woa/wa/WinPCLCustomGet      Ver, MacAddr, LocalIP, CustomSetType
'        (1 = current set, 2 = registered set; missing = 1). Reply: the stored XML as registered (an XML
'        declaration's encoding is stored as utf-8, the encoding of every reply), or empty.
'   POST .../ProNetCustomSetCl.woa/wa/WinPCLCustomInfo     Ver, Code, LocalIP. Reply:
'        CUSTOM_INFO<record><-##-><record>...CUSTOM_INFO, one record per PC known for that customer code
'        (sorted by MAC), fields joined by <-#->: MAC, customer codes (comma list), custom name (the set's
'        album names, CRLF-joined), global IP, UpdateTS, reserve UpdateTS, reserve name, reserve IP
'        (address that registered), SendFlag. No PC known for the code: empty reply.
'   POST /cgi-bin/WebObjects/LORVARAAuth.woa/wa/Auth       form fields code, pass, key. A sign-in
'        stand-in that never grants: always replies "AUTH_NG" (never "CustomProduct"); logs the attempt.
'   GET|HEAD anything else: the file <root>/web/<path> (404 when missing; nothing outside <root>/web).
'
' Where the state is (all under <root>/server, created at start; read these from a test):
'   <root>/server/requests.log              time<TAB>remote<TAB>method<TAB>path<TAB>status, one line per request
'   <root>/server/winapp.log                time<TAB>remote<TAB>payload, one line per WinApp report; payload is
'                                           the decoded data field as sent (\ CR LF TAB written as \\ \r \n \t)
'   <root>/server/auth.log                  time<TAB>remote<TAB>code<TAB>denied (the password is not kept)
'   <root>/server/machines/<KEY>/info.txt   one PC; KEY = its MAC upper-cased with only A-Z and 0-9 kept.
'                                           Name=Value lines (values escaped as above): MacAddr, Codes (comma
'                                           list), GlobalIP and Ver (as the PC last called), LastSeen,
'                                           UpdateTS and CustomName (current set), ReserveTS, ReserveName,
'                                           ReserveIP, SendFlag (registered set), DeliveredTS (when the
'                                           registered set became current; empty while it waits)
'   <root>/server/machines/<KEY>/custom.xml   the PC's current set (WinCustomCheck, CustomSetType 1)
'   <root>/server/machines/<KEY>/reserve.xml  the last registered set (CustomSetType 2)
' Times are local, yyyy/MM/dd HH:mm:ss. A test may also seed a PC by writing info.txt itself.

Imports System.IO
Imports System.Net
Imports System.Text

Module Program

    Public Const Prefix As String = "http://127.0.0.1:8080/"
    Private Const WebObjects As String = "/cgi-bin/WebObjects/"

    Private Utf8 As New UTF8Encoding(False)
    Private WebDir As String
    Private Store As LabStore

    ''' <summary>A reply: status, content type and body bytes.</summary>
    Private Class Reply
        Public Status As Integer = 200
        Public ContentType As String = "text/plain; charset=utf-8"
        Public Body As Byte() = New Byte() {}
    End Class

    Function Main(ByVal args As String()) As Integer
        If args.Length < 1 OrElse args(0).Trim() = "" Then
            Console.Error.WriteLine("usage: mono LabServer.exe <root>")
            Return 2
        End If
        Dim root As String = Path.GetFullPath(args(0))
        WebDir = Path.Combine(root, "web")
        Directory.CreateDirectory(WebDir)
        Store = New LabStore(Path.Combine(root, "server"))

        Dim listener As New HttpListener()
        listener.Prefixes.Add(Prefix)
        Try
            listener.Start()
        Catch ex As Exception
            Console.Error.WriteLine("LabServer: cannot listen on " & Prefix & ": " & ex.Message)
            Return 1
        End Try
        Console.WriteLine("LabServer listening on " & Prefix & " (web " & WebDir & ", state " & Store.Dir & ")")
        Console.Out.Flush()

        Do
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch ex As Exception
                Console.Error.WriteLine("LabServer: " & ex.Message)
                Continue Do
            End Try
            Serve(ctx)
        Loop
    End Function

    Private Sub Serve(ByVal ctx As HttpListenerContext)
        Dim req As HttpListenerRequest = ctx.Request
        Dim remote As String = RemoteAddress(req)
        Dim urlPath As String = req.Url.AbsolutePath
        Dim rep As Reply
        Try
            rep = Route(req, urlPath, remote)
        Catch ex As Exception
            Console.Error.WriteLine("LabServer: " & urlPath & ": " & ex.ToString())
            rep = TextReply(500, "NG")
        End Try
        Try
            Store.LogRequest(remote, req.HttpMethod, urlPath, rep.Status)
        Catch ex As Exception
            Console.Error.WriteLine("LabServer: log: " & ex.Message)
        End Try
        Try
            Dim res As HttpListenerResponse = ctx.Response
            res.StatusCode = rep.Status
            res.ContentType = rep.ContentType
            res.ContentLength64 = rep.Body.Length
            If req.HttpMethod <> "HEAD" AndAlso rep.Body.Length > 0 Then
                res.OutputStream.Write(rep.Body, 0, rep.Body.Length)
            End If
            res.OutputStream.Close()
        Catch ex As Exception
            ' The client went away; nothing to do.
        End Try
    End Sub

    Private Function Route(ByVal req As HttpListenerRequest, ByVal urlPath As String, ByVal remote As String) As Reply
        If urlPath.StartsWith(WebObjects, StringComparison.OrdinalIgnoreCase) Then
            Dim action As String = urlPath.Substring(WebObjects.Length).TrimEnd("/"c)
            Select Case action.ToLowerInvariant()
                Case "pronetanalyzer.woa/wa/winapp"
                    Return WinApp(req, remote)
                Case "pronetcustomsetcl.woa/wa/ipcheck"
                    Return TextReply(200, remote)
                Case "pronetcustomsetcl.woa/wa/wincustomcheck"
                    Return WinCustomCheck(req, remote)
                Case "pronetcustomsetcl.woa/wa/winpclcustominfo"
                    Return WinPCLCustomInfo(req)
                Case "pronetcustomsetcl.woa/wa/winpclcustomget"
                    Return WinPCLCustomGet(req)
                Case "pronetcustomsetcl.woa/wa/winpclcustomregist"
                    Return WinPCLCustomRegist(req, remote)
                Case "lorvaraauth.woa/wa/auth"
                    Return Auth(req, remote)
            End Select
            Return TextReply(404, "NG")
        End If
        Return StaticFile(req, urlPath)
    End Function

    ' ---------------------------------------------------------------- endpoints

    Private Function WinApp(ByVal req As HttpListenerRequest, ByVal remote As String) As Reply
        If req.HttpMethod <> "POST" Then Return TextReply(405, "NG")
        Dim data As String = Form.Field(req, "data")
        If data Is Nothing Then Return TextReply(400, "NG")
        Store.LogWinApp(remote, data)
        Dim p As Dictionary(Of String, String) = Payload.Parse(data)
        Dim mac As String = Payload.Value(p, "MacAddr")
        If LabStore.KeyOf(mac) <> "" Then
            Store.NoteMachine(mac, Payload.Value(p, "Code"), remote, Payload.Value(p, "Ver"))
        End If
        Return TextReply(200, "OK")
    End Function

    Private Function WinCustomCheck(ByVal req As HttpListenerRequest, ByVal remote As String) As Reply
        If req.HttpMethod <> "POST" Then Return TextReply(405, "NG")
        Dim p As Dictionary(Of String, String) = Payload.Parse(Form.Field(req, "data"))
        Dim mac As String = Payload.Value(p, "MacAddr")
        If LabStore.KeyOf(mac) = "" Then Return TextReply(200, "")
        ' The customer's own PC asks: note where it is.
        Store.NoteMachine(mac, Nothing, remote, Payload.Value(p, "Ver"))
        Dim stamp As String = Nothing
        Dim xml As String = Store.TakeCurrentSet(mac, stamp)
        If xml Is Nothing Then Return TextReply(200, "")
        Return TextReply(200, CustomXml.WithInfo(xml, stamp), "text/xml; charset=utf-8")
    End Function

    Private Function WinPCLCustomGet(ByVal req As HttpListenerRequest) As Reply
        If req.HttpMethod <> "POST" Then Return TextReply(405, "NG")
        Dim p As Dictionary(Of String, String) = Payload.Parse(Form.Field(req, "data"))
        Dim mac As String = Payload.Value(p, "MacAddr")
        If LabStore.KeyOf(mac) = "" Then Return TextReply(200, "")
        Dim kind As String = Payload.Value(p, "CustomSetType").Trim()
        Dim xml As String = Store.ReadSet(mac, kind = "2")
        If xml Is Nothing Then Return TextReply(200, "")
        Return TextReply(200, xml, "text/xml; charset=utf-8")
    End Function

    Private Function WinPCLCustomInfo(ByVal req As HttpListenerRequest) As Reply
        If req.HttpMethod <> "POST" Then Return TextReply(405, "NG")
        Dim p As Dictionary(Of String, String) = Payload.Parse(Form.Field(req, "data"))
        Dim code As String = Payload.Value(p, "Code").Trim()
        If code = "" Then Return TextReply(200, "")
        Dim records As New List(Of String)
        For Each m As MachineInfo In Store.MachinesOfCode(code)
            Dim fields As String() = {
                m.MacAddr, String.Join(",", m.Codes), m.CustomName, m.GlobalIP, m.UpdateTS,
                m.ReserveTS, m.ReserveName, m.ReserveIP, m.SendFlag}
            For i As Integer = 0 To fields.Length - 1
                fields(i) = Payload.Clean(fields(i))
            Next
            records.Add(String.Join(Payload.Inner, fields))
        Next
        If records.Count = 0 Then Return TextReply(200, "")
        Return TextReply(200, "CUSTOM_INFO" & String.Join(Payload.Outer, records) & "CUSTOM_INFO")
    End Function

    Private Function WinPCLCustomRegist(ByVal req As HttpListenerRequest, ByVal remote As String) As Reply
        If req.HttpMethod <> "POST" Then Return TextReply(405, "NG")
        Dim p As Dictionary(Of String, String) = Payload.Parse(Form.Field(req, "data"))
        Dim mac As String = Payload.Value(p, "MacAddr")
        If LabStore.KeyOf(mac) = "" Then Return RegistNG("MACアドレスがありません")
        Dim xml As String = Payload.Value(p, "CustomSet").TrimStart(ChrW(&HFEFF))
        If xml.Trim() = "" Then Return RegistNG("カスタムセットが空です")
        Dim why As String = CustomXml.Problem(xml)
        If why IsNot Nothing Then Return RegistNG("カスタムセットをXMLとして読めません: " & why)
        Dim flag As String = Payload.Value(p, "SendFlag").Trim()
        If flag <> "1" Then flag = "0"
        Store.Register(mac, Payload.Value(p, "Code"), xml, CustomXml.SetName(xml), flag, remote)
        Return TextReply(200, "RESULT_INFO" & Payload.Inner & "OK")
    End Function

    Private Function RegistNG(ByVal why As String) As Reply
        ' The callers take any reply holding "OK" for success, so the reason must not hold it.
        Return TextReply(200, "RESULT_INFO" & Payload.Inner & "NG" & Payload.Inner & why.Replace("OK", "ok"))
    End Function

    Private Function Auth(ByVal req As HttpListenerRequest, ByVal remote As String) As Reply
        Dim code As String = Form.Field(req, "code")
        Store.LogAuth(remote, If(code, ""))
        ' The stand-in never signs anybody in.
        Return TextReply(200, "AUTH_NG")
    End Function

    ' ---------------------------------------------------------------- static files

    Private Function StaticFile(ByVal req As HttpListenerRequest, ByVal urlPath As String) As Reply
        If req.HttpMethod <> "GET" AndAlso req.HttpMethod <> "HEAD" Then Return TextReply(405, "NG")
        Dim rel As String = Uri.UnescapeDataString(urlPath).TrimStart("/"c)
        Dim full As String = Path.GetFullPath(Path.Combine(WebDir, rel))
        Dim baseDir As String = Path.GetFullPath(WebDir).TrimEnd(Path.DirectorySeparatorChar)
        ' Nothing outside <root>/web is served.
        If full <> baseDir AndAlso Not full.StartsWith(baseDir & Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
            Return TextReply(404, "Not Found")
        End If
        If Directory.Exists(full) Then full = Path.Combine(full, "index.html")
        If Not File.Exists(full) Then Return TextReply(404, "Not Found")
        Dim rep As New Reply()
        rep.Body = File.ReadAllBytes(full)
        rep.ContentType = ContentTypeOf(full)
        Return rep
    End Function

    Private Function ContentTypeOf(ByVal file As String) As String
        Select Case Path.GetExtension(file).ToLowerInvariant()
            Case ".html", ".htm" : Return "text/html"
            Case ".csv" : Return "text/csv"
            Case ".txt" : Return "text/plain"
            Case ".xml" : Return "text/xml"
            Case ".png" : Return "image/png"
            Case ".jpg", ".jpeg" : Return "image/jpeg"
            Case ".gif" : Return "image/gif"
            Case ".css" : Return "text/css"
            Case Else : Return "application/octet-stream"
        End Select
    End Function

    ' ---------------------------------------------------------------- helpers

    Private Function TextReply(ByVal status As Integer, ByVal text As String,
                               Optional ByVal contentType As String = "text/plain; charset=utf-8") As Reply
        Dim rep As New Reply()
        rep.Status = status
        rep.ContentType = contentType
        rep.Body = Utf8.GetBytes(text)
        Return rep
    End Function

    Private Function RemoteAddress(ByVal req As HttpListenerRequest) As String
        Try
            Dim a As IPAddress = req.RemoteEndPoint.Address
            If a.IsIPv4MappedToIPv6 Then a = a.MapToIPv4()
            Return a.ToString()
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Module

' Stand-in for the lab's web server: what it stores under <root>/server (the logs and one folder per PC;
' the layout is described at the top of Program.vb).

Imports System.IO
Imports System.Text

''' <summary>What the server knows of one customer PC (machines/&lt;KEY&gt;/info.txt).</summary>
Public Class MachineInfo
    Public MacAddr As String = ""
    Public Codes As New List(Of String)
    Public GlobalIP As String = ""
    Public Ver As String = ""
    Public LastSeen As String = ""
    Public UpdateTS As String = ""
    Public CustomName As String = ""
    Public ReserveTS As String = ""
    Public ReserveName As String = ""
    Public ReserveIP As String = ""
    Public SendFlag As String = ""
    Public DeliveredTS As String = ""
End Class

Public Class LabStore

    Public ReadOnly Dir As String
    Private ReadOnly MachinesDir As String
    Private Shared ReadOnly Utf8 As New UTF8Encoding(False)

    Public Sub New(ByVal stateDir As String)
        Dir = stateDir
        MachinesDir = Path.Combine(Dir, "machines")
        Directory.CreateDirectory(MachinesDir)
    End Sub

    ''' <summary>The folder name of a MAC: upper-cased, only A-Z and 0-9 kept ("" for no MAC).</summary>
    Public Shared Function KeyOf(ByVal mac As String) As String
        If mac Is Nothing Then Return ""
        Dim sb As New StringBuilder()
        For Each c As Char In mac.ToUpperInvariant()
            If (c >= "A"c AndAlso c <= "Z"c) OrElse (c >= "0"c AndAlso c <= "9"c) Then sb.Append(c)
        Next
        Return sb.ToString()
    End Function

    Public Shared Function Stamp() As String
        Return DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Shared Function Escape(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace("\", "\\").Replace(vbCr, "\r").Replace(vbLf, "\n").Replace(vbTab, "\t")
    End Function

    Public Shared Function Unescape(ByVal s As String) As String
        Dim sb As New StringBuilder()
        Dim i As Integer = 0
        While i < s.Length
            If s(i) = "\"c AndAlso i + 1 < s.Length Then
                Select Case s(i + 1)
                    Case "r"c : sb.Append(vbCr)
                    Case "n"c : sb.Append(vbLf)
                    Case "t"c : sb.Append(vbTab)
                    Case Else : sb.Append(s(i + 1))
                End Select
                i += 2
            Else
                sb.Append(s(i))
                i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    ' ------------------------------------------------------------ logs

    Private Sub AppendLine(ByVal file As String, ByVal ParamArray fields As String())
        Dim parts(fields.Length - 1) As String
        For i As Integer = 0 To fields.Length - 1
            parts(i) = Escape(fields(i))
        Next
        IO.File.AppendAllText(Path.Combine(Dir, file), String.Join(vbTab, parts) & vbLf, Utf8)
    End Sub

    Public Sub LogRequest(ByVal remote As String, ByVal method As String, ByVal urlPath As String, ByVal status As Integer)
        AppendLine("requests.log", Stamp(), remote, method, urlPath, status.ToString())
    End Sub

    Public Sub LogWinApp(ByVal remote As String, ByVal data As String)
        AppendLine("winapp.log", Stamp(), remote, data)
    End Sub

    Public Sub LogAuth(ByVal remote As String, ByVal code As String)
        AppendLine("auth.log", Stamp(), remote, code, "denied")
    End Sub

    ' ------------------------------------------------------------ machines

    Private Function MachineDir(ByVal mac As String) As String
        Return Path.Combine(MachinesDir, KeyOf(mac))
    End Function

    Private Function LoadFile(ByVal infoFile As String) As MachineInfo
        Dim m As New MachineInfo()
        If Not File.Exists(infoFile) Then Return m
        For Each line As String In File.ReadAllLines(infoFile, Utf8)
            Dim eq As Integer = line.IndexOf("="c)
            If eq <= 0 Then Continue For
            Dim v As String = Unescape(line.Substring(eq + 1))
            Select Case line.Substring(0, eq).Trim()
                Case "MacAddr" : m.MacAddr = v
                Case "Codes"
                    For Each c As String In v.Split(","c)
                        If c.Trim() <> "" AndAlso Not m.Codes.Contains(c.Trim()) Then m.Codes.Add(c.Trim())
                    Next
                Case "GlobalIP" : m.GlobalIP = v
                Case "Ver" : m.Ver = v
                Case "LastSeen" : m.LastSeen = v
                Case "UpdateTS" : m.UpdateTS = v
                Case "CustomName" : m.CustomName = v
                Case "ReserveTS" : m.ReserveTS = v
                Case "ReserveName" : m.ReserveName = v
                Case "ReserveIP" : m.ReserveIP = v
                Case "SendFlag" : m.SendFlag = v
                Case "DeliveredTS" : m.DeliveredTS = v
            End Select
        Next
        Return m
    End Function

    Private Function Load(ByVal mac As String) As MachineInfo
        Dim m As MachineInfo = LoadFile(Path.Combine(MachineDir(mac), "info.txt"))
        If m.MacAddr = "" Then m.MacAddr = mac.Trim()
        Return m
    End Function

    Private Sub Save(ByVal m As MachineInfo)
        Dim d As String = MachineDir(m.MacAddr)
        Directory.CreateDirectory(d)
        Dim sb As New StringBuilder()
        Dim put = Sub(name As String, v As String) sb.Append(name).Append("=").Append(Escape(v)).Append(vbLf)
        put("MacAddr", m.MacAddr)
        put("Codes", String.Join(",", m.Codes))
        put("GlobalIP", m.GlobalIP)
        put("Ver", m.Ver)
        put("LastSeen", m.LastSeen)
        put("UpdateTS", m.UpdateTS)
        put("CustomName", m.CustomName)
        put("ReserveTS", m.ReserveTS)
        put("ReserveName", m.ReserveName)
        put("ReserveIP", m.ReserveIP)
        put("SendFlag", m.SendFlag)
        put("DeliveredTS", m.DeliveredTS)
        WriteText(Path.Combine(d, "info.txt"), sb.ToString())
    End Sub

    Private Shared Sub WriteText(ByVal file As String, ByVal text As String)
        Dim tmp As String = file & ".tmp"
        IO.File.WriteAllText(tmp, text, Utf8)
        If IO.File.Exists(file) Then IO.File.Delete(file)
        IO.File.Move(tmp, file)
    End Sub

    Private Shared Sub AddCode(ByVal m As MachineInfo, ByVal code As String)
        If code Is Nothing Then Return
        code = code.Trim()
        If code = "" Then Return
        For Each c As String In m.Codes
            If String.Equals(c, code, StringComparison.OrdinalIgnoreCase) Then Return
        Next
        m.Codes.Add(code.Replace(",", ""))
    End Sub

    ''' <summary>The PC itself called (a report or a check): note its customer code, address and version.</summary>
    Public Sub NoteMachine(ByVal mac As String, ByVal code As String, ByVal remote As String, ByVal ver As String)
        Dim m As MachineInfo = Load(mac)
        AddCode(m, code)
        m.GlobalIP = remote
        If ver IsNot Nothing AndAlso ver.Trim() <> "" Then m.Ver = ver.Trim()
        m.LastSeen = Stamp()
        Save(m)
    End Sub

    ''' <summary>A set registered for a PC (WinPCLCustomRegist).</summary>
    Public Sub Register(ByVal mac As String, ByVal code As String, ByVal xml As String, ByVal name As String,
                        ByVal sendFlag As String, ByVal remote As String)
        Dim m As MachineInfo = Load(mac)
        AddCode(m, code)
        Dim text As String = CustomXml.DeclaredUtf8(xml)
        Dim d As String = MachineDir(mac)
        Directory.CreateDirectory(d)
        WriteText(Path.Combine(d, "reserve.xml"), text)
        m.ReserveTS = Stamp()
        m.ReserveName = name
        m.ReserveIP = remote
        m.SendFlag = sendFlag
        m.DeliveredTS = ""
        If sendFlag = "1" Then MakeCurrent(m, d)
        Save(m)
    End Sub

    Private Sub MakeCurrent(ByVal m As MachineInfo, ByVal d As String)
        WriteText(Path.Combine(d, "custom.xml"), File.ReadAllText(Path.Combine(d, "reserve.xml"), Utf8))
        m.UpdateTS = Stamp()
        m.CustomName = m.ReserveName
        m.DeliveredTS = m.UpdateTS
    End Sub

    ''' <summary>
    ''' The PC's current set for WinCustomCheck, after taking a registered set that still waits
    ''' (SendFlag 0). Nothing when the PC has no set; stamp gets the set's UpdateTS.
    ''' </summary>
    Public Function TakeCurrentSet(ByVal mac As String, ByRef stamp As String) As String
        Dim d As String = MachineDir(mac)
        Dim m As MachineInfo = Load(mac)
        If m.DeliveredTS = "" AndAlso File.Exists(Path.Combine(d, "reserve.xml")) Then
            MakeCurrent(m, d)
            Save(m)
        End If
        Dim f As String = Path.Combine(d, "custom.xml")
        If Not File.Exists(f) Then Return Nothing
        stamp = If(m.UpdateTS <> "", m.UpdateTS, File.GetLastWriteTime(f).ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
        Return File.ReadAllText(f, Utf8)
    End Function

    ''' <summary>The PC's current set (reserve False) or its last registered set (reserve True); Nothing if none.</summary>
    Public Function ReadSet(ByVal mac As String, ByVal reserve As Boolean) As String
        Dim f As String = Path.Combine(MachineDir(mac), If(reserve, "reserve.xml", "custom.xml"))
        If Not File.Exists(f) Then Return Nothing
        Return File.ReadAllText(f, Utf8)
    End Function

    ''' <summary>Every PC noted with this customer code, by MAC.</summary>
    Public Function MachinesOfCode(ByVal code As String) As List(Of MachineInfo)
        Dim found As New List(Of MachineInfo)
        For Each d As String In Directory.GetDirectories(MachinesDir)
            Dim m As MachineInfo = LoadFile(Path.Combine(d, "info.txt"))
            If m.MacAddr = "" Then Continue For
            For Each c As String In m.Codes
                If String.Equals(c, code, StringComparison.OrdinalIgnoreCase) Then
                    found.Add(m)
                    Exit For
                End If
            Next
        Next
        found.Sort(Function(a, b) String.CompareOrdinal(a.MacAddr, b.MacAddr))
        Return found
    End Function

End Class

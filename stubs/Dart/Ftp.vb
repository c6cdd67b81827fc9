' Stand-in for the Dart PowerTCP FTP component (namespace Dart.Ftp) that DALNOLOR uses to upload
' orders and fetch updates: only the members the program calls, speaking real FTP through FtpWire.
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Namespace Dart.Ftp

    ''' <summary>How the data connection is made. Passive and Pasv both send PASV.</summary>
    Public Enum DataConnectType
        Passive = 0
        Pasv = 1
        Active = 2
    End Enum

    ''' <summary>Synchronisation of Get/Put: Off copies unconditionally.</summary>
    Public Enum Synchronize
        Off = 0
    End Enum

    ''' <summary>State of one copied file, as reported by the Progress event. Completed is the same
    ''' value as Success and Cancelled the same as Aborted.</summary>
    Public Enum CopyStatus
        Starting = 0
        InProgress = 1
        Success = 2
        Completed = 2
        Aborted = 3
        Cancelled = 3
        [Error] = 4
    End Enum

    ''' <summary>Layout the server used for a LIST reply.</summary>
    Public Enum ListingFormat
        Invalid = 0
        Unix = 1
        Windows = 2
    End Enum

    Public Enum EntryType
        File = 0
        Directory = 1
        Link = 2
    End Enum

    ''' <summary>Kind of listing List asks for: Full is a LIST.</summary>
    Public Enum ListType
        Full = -1
    End Enum

    ''' <summary>Host, port and address of one end of a connection.</summary>
    Public Class HostEndPoint
        Private _host As String = ""
        Private _address As IPAddress = IPAddress.Any

        Public Property HostNameOrAddress As String
            Get
                Return _host
            End Get
            Set(value As String)
                _host = If(value, "")
            End Set
        End Property

        Public Property Port As Integer

        Public Property Address As IPAddress
            Get
                Return _address
            End Get
            Set(value As IPAddress)
                _address = If(value, IPAddress.Any)
            End Set
        End Property
    End Class

    ''' <summary>Proxy settings (held, not used: the stand-in connects directly).</summary>
    Public Class ProxySettings
        Private ReadOnly _remote As New HostEndPoint()
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property RemoteEndPoint As HostEndPoint
            Get
                Return _remote
            End Get
        End Property
    End Class

    ''' <summary>Where and as whom to log in.</summary>
    Public Class FtpSession
        Private ReadOnly _remote As New HostEndPoint() With {.Port = 21}
        Private ReadOnly _local As New HostEndPoint()
        Private ReadOnly _dataLocal As New HostEndPoint()
        Private ReadOnly _proxy As New ProxySettings()

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property RemoteEndPoint As HostEndPoint
            Get
                Return _remote
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property LocalEndPoint As HostEndPoint
            Get
                Return _local
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property DataLocalEndPoint As HostEndPoint
            Get
                Return _dataLocal
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Proxy As ProxySettings
            Get
                Return _proxy
            End Get
        End Property

        Public Property Username As String = ""
        Public Property Password As String = ""
        Public Property ConnectType As DataConnectType = DataConnectType.Passive
    End Class

    ''' <summary>Socket timeouts in milliseconds (used when Ftp.Timeout is 0).</summary>
    Public Class SocketSettings
        Public Property ReceiveTimeout As Integer = 30000
        Public Property SendTimeout As Integer = 30000
    End Class

    ''' <summary>The control connection: its remote end and its protocol log.</summary>
    Public Class FtpConnection
        Private ReadOnly _owner As Ftp
        Private ReadOnly _options As New SocketSettings()

        Friend Sub New(owner As Ftp)
            _owner = owner
        End Sub

        ''' <summary>Each command sent and each reply line received, with its line end.</summary>
        Public Event Log As EventHandler(Of DataEventArgs)

        Friend Sub OnLog(e As DataEventArgs)
            RaiseEvent Log(_owner, e)
        End Sub

        ''' <summary>The server end of the open control connection (Nothing when closed).</summary>
        Public ReadOnly Property RemoteEndPoint As IPEndPoint
            Get
                Return _owner.Wire.RemoteEndPoint
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property SocketOption As SocketSettings
            Get
                Return _options
            End Get
        End Property
    End Class

    Public Class DataEventArgs
        Inherits EventArgs
        Private ReadOnly _data As String
        Friend Sub New(data As String)
            _data = data
        End Sub
        ''' <summary>The protocol text of one line, ending in CRLF.</summary>
        Public ReadOnly Property Data As String
            Get
                Return _data
            End Get
        End Property
    End Class

    ''' <summary>The file being copied.</summary>
    Public Class CopyItem
        Friend Total As Long = -1
        Public Property Status As CopyStatus
        ''' <summary>Bytes copied so far.</summary>
        Public Property Count As Long
        Public Property StartTime As DateTime
        ''' <summary>Percent of the file copied (0 when the size is unknown).</summary>
        Public ReadOnly Property Percentage As Integer
            Get
                If Total <= 0 Then Return If(Status = CopyStatus.Success, 100, 0)
                Return CInt(Math.Min(100L, Count * 100L \ Total))
            End Get
        End Property
    End Class

    ''' <summary>Position of the file in the list of files being copied.</summary>
    Public Class CopyList
        Public Property Index As Integer
        Public Property Count As Integer
    End Class

    Public Class ProgressEventArgs
        Inherits EventArgs
        Private ReadOnly _item As CopyItem
        Private ReadOnly _list As CopyList
        Friend Sub New(item As CopyItem, list As CopyList)
            _item = item
            _list = list
        End Sub
        Public ReadOnly Property Item As CopyItem
            Get
                Return _item
            End Get
        End Property
        Public ReadOnly Property List As CopyList
            Get
                Return _list
            End Get
        End Property
    End Class

    ''' <summary>One line of a directory listing.</summary>
    Public Class ListEntry
        Public Property Name As String = ""
        Public Property Length As Long
        Public Property LastWriteTime As DateTime
        ''' <summary>Unix mode string such as "-rw-r--r--" ("" for Windows listings).</summary>
        Public Property Permissions As String = ""
        Public Property Type As EntryType
        ''' <summary>For a link, the link's own name (else the entry name).</summary>
        Public Property Source As String = ""
        ''' <summary>For a link, what it points to (else "").</summary>
        Public Property Destination As String = ""
    End Class

    ''' <summary>The entries of a LIST reply, with the reply's format and raw text.</summary>
    Public Class Listing
        Implements IEnumerable(Of ListEntry)
        Private ReadOnly _entries As List(Of ListEntry)
        Private ReadOnly _format As ListingFormat
        Private ReadOnly _text As String

        Friend Sub New(entries As List(Of ListEntry), format As ListingFormat, text As String)
            _entries = entries
            _format = format
            _text = text
        End Sub

        Public ReadOnly Property Format As ListingFormat
            Get
                Return _format
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                Return _text
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return _text
        End Function

        Public Function GetEnumerator() As IEnumerator(Of ListEntry) Implements IEnumerable(Of ListEntry).GetEnumerator
            Return _entries.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _entries.GetEnumerator()
        End Function
    End Class

    ''' <summary>FTP client component. Calls block the caller; events are raised on the caller's
    ''' thread, or through SynchronizingObject when that needs an Invoke. AbortData stops the
    ''' running transfer, Abort drops the whole session.</summary>
    Public Class Ftp
        Inherits Component

        Friend ReadOnly Wire As New FtpWire()
        Private ReadOnly _session As New FtpSession()
        Private ReadOnly _connection As FtpConnection

        Public Event Progress As EventHandler(Of ProgressEventArgs)
        Public Event Log As EventHandler(Of DataEventArgs)

        Public Sub New()
            MyBase.New()
            _connection = New FtpConnection(Me)
            Wire.LineHandler = AddressOf OnLine
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Session As FtpSession
            Get
                Return _session
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Connection As FtpConnection
            Get
                Return _connection
            End Get
        End Property

        ''' <summary>Milliseconds a connect, a command or a transfer block may take.</summary>
        Public Property Timeout As Integer = 30000

        Public Property SynchronizingObject As ISynchronizeInvoke

        Public ReadOnly Property Connected As Boolean
            Get
                Return Wire.Connected
            End Get
        End Property

        Private Sub OnUi(action As Action)
            Dim so = SynchronizingObject
            If so IsNot Nothing AndAlso so.InvokeRequired Then
                so.Invoke(action, Nothing)
            Else
                action()
            End If
        End Sub

        Private Sub OnLine(text As String, sent As Boolean)
            Dim e As New DataEventArgs(text & vbCrLf)
            OnUi(Sub()
                     RaiseEvent Log(Me, e)
                     _connection.OnLog(e)
                 End Sub)
        End Sub

        Private Sub RaiseProgress(item As CopyItem, list As CopyList)
            Dim e As New ProgressEventArgs(item, list)
            OnUi(Sub() RaiseEvent Progress(Me, e))
        End Sub

        Private ReadOnly Property IsPassive As Boolean
            Get
                Return _session.ConnectType <> DataConnectType.Active
            End Get
        End Property

        ''' <summary>Opens the control connection to Session.RemoteEndPoint.</summary>
        Public Sub Connect()
            Wire.ReceiveTimeout = If(Timeout > 0, Timeout, _connection.SocketOption.ReceiveTimeout)
            Wire.SendTimeout = If(Timeout > 0, Timeout, _connection.SocketOption.SendTimeout)
            Dim ep = _session.RemoteEndPoint
            Wire.Open(ep.HostNameOrAddress, ep.Port, ep.Address)
        End Sub

        ''' <summary>Logs in with Session.Username / Session.Password and selects binary mode.</summary>
        Public Sub Authenticate()
            Wire.Login(_session.Username, _session.Password)
        End Sub

        Public Function GetDirectory() As String
            Return Wire.PrintDirectory()
        End Function

        Public Sub SetDirectory(path As String)
            Wire.Expect("CWD " & path, 250, 200)
        End Sub

        Public Sub Put(localPath As String, remotePath As String)
            Put(localPath, remotePath, Synchronize.Off)
        End Sub

        ''' <summary>Uploads localPath as remotePath (binary).</summary>
        Public Sub Put(localPath As String, remotePath As String, synchronize As Synchronize)
            Using src As New FileStream(localPath, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim item As New CopyItem() With {.Total = src.Length}
                Copy(item, Function(report) Wire.Store("STOR " & remotePath, src, IsPassive, report))
            End Using
        End Sub

        ''' <summary>Downloads remotePath into localPath (binary), replacing the local file.</summary>
        Public Sub [Get](remotePath As String, localPath As String, synchronize As Synchronize)
            Dim total = Wire.RemoteSize(remotePath)
            Try
                Using dst As New FileStream(localPath, FileMode.Create, FileAccess.Write)
                    Dim item As New CopyItem() With {.Total = total}
                    Copy(item, Function(report) Wire.Retrieve("RETR " & remotePath, dst, IsPassive, 0, report))
                End Using
            Catch
                ' a failed download leaves no local file behind
                Try
                    File.Delete(localPath)
                Catch
                End Try
                Throw
            End Try
        End Sub

        ''' <summary>Runs one transfer, raising Progress: Starting, InProgress (throttled), then
        ''' Success, Aborted or Error. Errors are rethrown after their Progress event.</summary>
        Private Function Copy(item As CopyItem, transfer As Func(Of Action(Of Long), Boolean)) As Boolean
            Dim list As New CopyList() With {.Index = 0, .Count = 1}
            item.StartTime = DateTime.Now
            item.Status = CopyStatus.Starting
            RaiseProgress(item, list)
            Dim lastTick = Environment.TickCount
            Dim report As Action(Of Long) =
                Sub(count)
                    item.Count = count
                    Dim now = Environment.TickCount
                    If now - lastTick >= 50 OrElse (item.Total > 0 AndAlso count >= item.Total) Then
                        lastTick = now
                        item.Status = CopyStatus.InProgress
                        RaiseProgress(item, list)
                    End If
                End Sub
            Dim ok As Boolean
            Try
                ok = transfer(report)
            Catch ex As Exception
                item.Status = If(TypeOf ex Is OperationCanceledException, CopyStatus.Aborted, CopyStatus.Error)
                RaiseProgress(item, list)
                Throw
            End Try
            item.Status = If(ok, CopyStatus.Success, CopyStatus.Aborted)
            RaiseProgress(item, list)
            Return ok
        End Function

        Public Sub Rename(fromPath As String, toPath As String)
            Wire.Expect("RNFR " & fromPath, 350)
            Wire.Expect("RNTO " & toPath, 250, 200)
        End Sub

        Public Sub Delete(remotePath As String)
            Wire.Expect("DELE " & remotePath, 250, 200)
        End Sub

        Public Function List(remoteDir As String, mask As String) As Listing
            Return List(remoteDir, mask, ListType.Full)
        End Function

        ''' <summary>LIST of remoteDir, keeping the entries whose names match mask (Windows wildcards).</summary>
        Public Function List(remoteDir As String, mask As String, listType As ListType) As Listing
            Dim cmd = If(String.IsNullOrEmpty(remoteDir), "LIST", "LIST " & remoteDir)
            Dim text = Wire.ReadText(cmd, IsPassive)
            Dim fmt As Integer
            Dim all = FtpWire.ParseListing(text, fmt)
            Dim kept As New List(Of ListEntry)
            For Each e In all
                If FtpWire.MaskMatches(e.Name, mask) Then kept.Add(e)
            Next
            Return New Listing(kept, CType(fmt, ListingFormat), text)
        End Function

        ''' <summary>Sends QUIT and closes the connection (nothing when not connected).</summary>
        Public Sub Close()
            Wire.Quit()
        End Sub

        ''' <summary>Drops the connection at once; a running call ends with an error.</summary>
        Public Sub Abort()
            Wire.Kill()
        End Sub

        ''' <summary>Stops the running transfer; the call returns and Progress reports Aborted.</summary>
        Public Sub AbortData()
            Wire.RequestAbortData()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Wire.Kill()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

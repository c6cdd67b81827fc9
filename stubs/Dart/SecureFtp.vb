' Stand-in for the older Dart PowerTCP FTP component (namespace Dart.PowerTCP.SecureFtp) that
' DALNOLOR's download form uses: only the members the program calls, speaking real FTP through
' Dart.Ftp.FtpWire. Get/Put/Delete log in by themselves and leave the session open.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Dart.Ftp

Namespace Dart.PowerTCP.SecureFtp

    ''' <summary>Transfer type: Default is binary.</summary>
    Public Enum FileType
        [Default] = 0
    End Enum

    ''' <summary>Phase of the file named in a Progress event.</summary>
    Public Enum FtpFileStatus
        Transferring = 0
        Closing = 1
    End Enum

    ''' <summary>Result of one file of a Get or Put.</summary>
    Public Class FtpFile
        ''' <summary>The error that stopped this file, Nothing when it went through.</summary>
        Public Property Exception As Exception
        ''' <summary>Bytes moved by this call; -1 when the transfer was aborted.</summary>
        Public Property Count As Long
        ''' <summary>Position reached in the file (restart offset plus bytes moved).</summary>
        Public Property Position As Long
        ''' <summary>Size of the file (-1 when unknown).</summary>
        Public Property Length As Long
        Public Property RemoteFileName As String = ""
    End Class

    Public Class FtpProgressEventArgs
        Inherits EventArgs
        Public Property Length As Long
        Public Property Position As Long
        ''' <summary>1-based number of the file in this call.</summary>
        Public Property CurrentFile As Integer
        ''' <summary>Bytes moved so far for the current file.</summary>
        Public Property Count As Long
        Public Property Status As FtpFileStatus
        Public Property TotalFiles As Integer
    End Class

    ''' <summary>One protocol line: a command sent or a reply line received.</summary>
    Public Class Segment
        Private ReadOnly _text As String
        Private ReadOnly _sent As Boolean
        Friend Sub New(text As String, sent As Boolean)
            _text = text
            _sent = sent
        End Sub
        Public ReadOnly Property Sent As Boolean
            Get
                Return _sent
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    Public Class SegmentEventArgs
        Inherits EventArgs
        Private ReadOnly _segment As Segment
        Friend Sub New(segment As Segment)
            _segment = segment
        End Sub
        Public ReadOnly Property Segment As Segment
            Get
                Return _segment
            End Get
        End Property
    End Class

    ''' <summary>Control connection settings.</summary>
    Public Class FtpConnectionSettings
        ''' <summary>Encoding name of file names and protocol text ("" = UTF-8).</summary>
        Public Property Charset As String = ""
        ''' <summary>When True, window messages are pumped while a transfer runs.</summary>
        Public Property DoEvents As Boolean
        Public Property SynchronizingObject As ISynchronizeInvoke
    End Class

    Public Class Ftp
        Inherits Component

        Private ReadOnly _wire As New FtpWire()
        Private ReadOnly _connection As New FtpConnectionSettings()

        Public Event Progress As EventHandler(Of FtpProgressEventArgs)
        Public Event Trace As EventHandler(Of SegmentEventArgs)

        Public Sub New()
            MyBase.New()
            _wire.PassMask = Nothing
            _wire.LineHandler = AddressOf OnLine
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Server As String = ""
        Public Property ServerPort As Integer = 21
        Public Property Username As String = ""
        Public Property Password As String = ""
        Public Property Passive As Boolean = True
        ''' <summary>Milliseconds a connect, a command or a transfer block may take.</summary>
        Public Property Timeout As Integer = 30000
        ''' <summary>When True, Get continues a shorter local file instead of starting over.</summary>
        Public Property Restart As Boolean
        Public Property FileType As FileType = FileType.Default
        ''' <summary>Local data port for active mode ("" = any).</summary>
        Public Property ClientDataPort As String = ""
        ''' <summary>Design-time editor object (held only).</summary>
        Public Property Editor As Object
        Public Property SynchronizingObject As ISynchronizeInvoke

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Connection As FtpConnectionSettings
            Get
                Return _connection
            End Get
        End Property

        Public ReadOnly Property Connected As Boolean
            Get
                Return _wire.Connected
            End Get
        End Property

        Private Sub OnUi(action As Action)
            Dim so = If(SynchronizingObject, _connection.SynchronizingObject)
            If so IsNot Nothing AndAlso so.InvokeRequired Then
                so.Invoke(action, Nothing)
            Else
                action()
            End If
        End Sub

        Private Sub OnLine(text As String, sent As Boolean)
            Dim e As New SegmentEventArgs(New Segment(text, sent))
            OnUi(Sub() RaiseEvent Trace(Me, e))
        End Sub

        Private Sub RaiseProgress(e As FtpProgressEventArgs)
            OnUi(Sub() RaiseEvent Progress(Me, e))
            If _connection.DoEvents Then Application.DoEvents()
        End Sub

        ''' <summary>Connects and logs in unless already connected.</summary>
        Private Sub EnsureSession()
            If _wire.Connected Then Return
            _wire.Encoding = If(String.IsNullOrEmpty(_connection.Charset), New UTF8Encoding(False), Encoding.GetEncoding(_connection.Charset))
            _wire.ReceiveTimeout = Timeout
            _wire.SendTimeout = Timeout
            _wire.Open(Server, ServerPort, Nothing)
            _wire.Login(Username, Password)
        End Sub

        Private Sub ChangeTo(remoteDir As String)
            If Not String.IsNullOrEmpty(remoteDir) Then _wire.Expect("CWD " & remoteDir, 250, 200)
        End Sub

        Private Function RemoteFiles(pattern As String) As List(Of ListEntry)
            Dim fmt As Integer
            Dim result As New List(Of ListEntry)
            For Each e In FtpWire.ParseListing(_wire.ReadText("LIST", Passive), fmt)
                If e.Type = EntryType.File AndAlso FtpWire.MaskMatches(e.Name, pattern) Then result.Add(e)
            Next
            Return result
        End Function

        ''' <summary>Downloads the files of remoteDir matching pattern into localDir (the two
        ''' Boolean arguments are accepted and not used: no subfolders are walked).</summary>
        Public Function [Get](remoteDir As String, pattern As String, localDir As String, recurse As Boolean, flag As Boolean) As FtpFile()
            EnsureSession()
            ChangeTo(remoteDir)
            Dim files = RemoteFiles(pattern)
            Dim results As New List(Of FtpFile)
            For i = 0 To files.Count - 1
                Dim entry = files(i)
                Dim local = Path.Combine(localDir, entry.Name)
                Dim r As New FtpFile() With {.RemoteFileName = entry.Name, .Length = entry.Length}
                Dim start As Long = 0
                If Restart AndAlso File.Exists(local) Then
                    Dim have = New FileInfo(local).Length
                    If have < entry.Length Then start = have
                End If
                Try
                    Using dst As New FileStream(local, If(start > 0, FileMode.Append, FileMode.Create), FileAccess.Write)
                        r.Position = start
                        Dim ok = Transfer(r, i + 1, files.Count,
                                          Function(report) _wire.Retrieve("RETR " & entry.Name, dst, Passive, start, report))
                        If Not ok Then r.Count = -1
                    End Using
                Catch ex As OperationCanceledException
                    r.Count = -1
                    results.Add(r)
                    Exit For
                Catch ex As Exception
                    r.Exception = ex
                    results.Add(r)
                    If Not _wire.Connected Then Exit For
                    Continue For
                End Try
                results.Add(r)
            Next
            Return results.ToArray()
        End Function

        ''' <summary>Uploads the files of localDir matching pattern into remoteDir.</summary>
        Public Function Put(localDir As String, pattern As String, remoteDir As String, recurse As Boolean, flag As Boolean) As FtpFile()
            Dim locals = Directory.GetFiles(localDir, pattern)
            EnsureSession()
            ChangeTo(remoteDir)
            Dim results As New List(Of FtpFile)
            For i = 0 To locals.Length - 1
                Dim name = Path.GetFileName(locals(i))
                Dim r As New FtpFile() With {.RemoteFileName = name}
                Try
                    Using src As New FileStream(locals(i), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                        r.Length = src.Length
                        Dim ok = Transfer(r, i + 1, locals.Length,
                                          Function(report) _wire.Store("STOR " & name, src, Passive, report))
                        If Not ok Then r.Count = -1
                    End Using
                Catch ex As OperationCanceledException
                    r.Count = -1
                    results.Add(r)
                    Exit For
                Catch ex As Exception
                    r.Exception = ex
                    results.Add(r)
                    If Not _wire.Connected Then Exit For
                    Continue For
                End Try
                results.Add(r)
            Next
            Return results.ToArray()
        End Function

        ''' <summary>Deletes the files of the current remote directory matching pattern.</summary>
        Public Function Delete(pattern As String, recurse As Boolean, flag As Boolean) As FtpFile()
            EnsureSession()
            Dim results As New List(Of FtpFile)
            For Each e In RemoteFiles(pattern)
                Dim r As New FtpFile() With {.RemoteFileName = e.Name, .Length = e.Length}
                Try
                    _wire.Expect("DELE " & e.Name, 250, 200)
                Catch ex As Exception
                    r.Exception = ex
                End Try
                results.Add(r)
            Next
            Return results.ToArray()
        End Function

        Private Function Transfer(r As FtpFile, current As Integer, total As Integer, run As Func(Of Action(Of Long), Boolean)) As Boolean
            Dim start = r.Position
            RaiseProgress(New FtpProgressEventArgs() With {.Length = r.Length, .Position = start, .CurrentFile = current,
                                                           .Count = 0, .Status = FtpFileStatus.Transferring, .TotalFiles = total})
            Dim lastTick = Environment.TickCount
            Dim report As Action(Of Long) =
                Sub(count)
                    r.Count = count
                    r.Position = start + count
                    Dim now = Environment.TickCount
                    If now - lastTick >= 50 Then
                        lastTick = now
                        RaiseProgress(New FtpProgressEventArgs() With {.Length = r.Length, .Position = r.Position, .CurrentFile = current,
                                                                       .Count = count, .Status = FtpFileStatus.Transferring, .TotalFiles = total})
                    End If
                End Sub
            Dim ok = run(report)
            If ok AndAlso r.Length < 0 Then r.Length = r.Position
            RaiseProgress(New FtpProgressEventArgs() With {.Length = r.Length, .Position = r.Position, .CurrentFile = current,
                                                           .Count = r.Count, .Status = FtpFileStatus.Closing, .TotalFiles = total})
            Return ok
        End Function

        ''' <summary>Sends QUIT and closes the connection (nothing when not connected).</summary>
        Public Sub Close()
            _wire.Quit()
        End Sub

        ''' <summary>Drops the connection at once; a running transfer stops.</summary>
        Public Sub Abort()
            _wire.Kill()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _wire.Kill()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 DriveListBox, DirListBox and
' FileListBox controls), which Mono does not have: list boxes that list the machine's real drives
' (mount points here), folders and files.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>Path text shared by the three lists.</summary>
    Friend Module ListPaths

        Private ReadOnly Separators As Char() = {"/"c, "\"c}

        ''' <summary>An absolute folder path without a trailing separator (a root keeps its own).</summary>
        Friend Function FolderPath(ByVal value As String) As String
            If value Is Nothing OrElse value.Trim() = "" Then Throw New DirectoryNotFoundException("Path not found")
            Dim p = value.Trim()
            If Not System.IO.Path.IsPathRooted(p) Then p = System.IO.Path.Combine(Directory.GetCurrentDirectory(), p)
            Dim root = System.IO.Path.GetPathRoot(p)
            Dim trimmed = p.TrimEnd(Separators)
            If root IsNot Nothing AndAlso trimmed.Length < root.Length Then Return root
            Return trimmed
        End Function

        ''' <summary>The folder, or DirectoryNotFoundException (VB error 76) when it does not exist.</summary>
        Friend Function ExistingFolder(ByVal value As String) As String
            Dim p = FolderPath(value)
            If Not Directory.Exists(p) Then Throw New DirectoryNotFoundException("Path not found: " & p)
            Return p
        End Function

        Friend Function IsHidden(ByVal path As String) As Boolean
            Try
                Return (File.GetAttributes(path) And FileAttributes.Hidden) = FileAttributes.Hidden
            Catch ex As Exception
                Return False
            End Try
        End Function

        Friend Function ByName(ByVal paths As IEnumerable(Of String)) As List(Of String)
            Return paths.Where(Function(p) Not IsHidden(p)) _
                        .OrderBy(Function(p) System.IO.Path.GetFileName(p), StringComparer.OrdinalIgnoreCase) _
                        .ToList()
        End Function

    End Module

    ''' <summary>
    ''' The drives of the machine; on Linux the mount points that hold files (not /proc, /sys, /dev,
    ''' /run). Drive is the selected drive's root folder; setting it to any path selects the drive that
    ''' holds the path and raises SelectedIndexChanged when the drive changes (VB6's Change).
    ''' </summary>
    Public Class DriveListBox
        Inherits ListBox

        Private _roots As New List(Of String)

        Public Sub New()
            MyBase.New()
            FillDrives()
            Try
                Drive = Directory.GetCurrentDirectory()
            Catch ex As Exception
            End Try
        End Sub

        Private Sub FillDrives()
            Dim roots As New List(Of String)
            For Each d In DriveInfo.GetDrives()
                Try
                    Dim root = d.RootDirectory.FullName
                    If System.IO.Path.DirectorySeparatorChar = "/"c Then
                        If {"/proc", "/sys", "/dev", "/run"}.Any(Function(s) root = s OrElse root.StartsWith(s & "/")) Then Continue For
                        If Not Directory.Exists(root) Then Continue For
                    ElseIf Not d.IsReady Then
                        Continue For
                    End If
                    If Not roots.Contains(root) Then roots.Add(root)
                Catch ex As Exception
                End Try
            Next
            If roots.Count = 0 Then roots.Add(System.IO.Path.GetPathRoot(Directory.GetCurrentDirectory()))
            roots.Sort(StringComparer.OrdinalIgnoreCase)
            Dim keep = Drive
            _roots = roots
            BeginUpdate()
            Items.Clear()
            For Each r In roots
                Items.Add(r)
            Next
            EndUpdate()
            Dim i = _roots.IndexOf(keep)
            If i >= 0 Then SelectedIndex = i
        End Sub

        ''' <summary>The root folder of the selected drive ("" when none is selected).</summary>
        Public Property Drive As String
            Get
                If SelectedIndex < 0 OrElse SelectedIndex >= _roots.Count Then Return ""
                Return _roots(SelectedIndex)
            End Get
            Set(ByVal value As String)
                If value Is Nothing OrElse value.Trim() = "" Then Err.Raise(68, , "Device unavailable")
                Dim p = ListPaths.FolderPath(value)
                Dim i = FindDrive(p)
                If i < 0 Then
                    FillDrives()
                    i = FindDrive(p)
                End If
                If i < 0 Then Err.Raise(68, , "Device unavailable")
                If i <> SelectedIndex Then SelectedIndex = i
            End Set
        End Property

        ''' <summary>The index of the drive whose root is the longest one holding the path.</summary>
        Private Function FindDrive(ByVal p As String) As Integer
            Dim best = -1
            Dim ignoreCase = System.IO.Path.DirectorySeparatorChar = "\"c
            Dim cmp = If(ignoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
            For i = 0 To _roots.Count - 1
                Dim r = _roots(i)
                Dim rootNoSep = r.TrimEnd("/"c, "\"c)
                Dim holds = String.Equals(p, r, cmp) OrElse String.Equals(p, rootNoSep, cmp) OrElse
                            (p.StartsWith(rootNoSep, cmp) AndAlso p.Length > rootNoSep.Length AndAlso
                             (p(rootNoSep.Length) = "/"c OrElse p(rootNoSep.Length) = "\"c))
                If holds AndAlso (best < 0 OrElse r.Length > _roots(best).Length) Then best = i
            Next
            Return best
        End Function

    End Class

    ''' <summary>
    ''' The folders of Path: first Path's ancestors and Path itself (DirListIndex -n .. -1), then its
    ''' subfolders (0 .. n-1), as in VB6. DirList(i) is the full path of item i. Clicking selects an
    ''' item (SelectedIndexChanged); a double click opens it. Setting Path lists the folder and selects
    ''' its own item without raising SelectedIndexChanged.
    ''' </summary>
    Public Class DirListBox
        Inherits ListBox

        Private _path As String = ""
        Private _dirs As New List(Of String)
        Private _parents As Integer
        Private _quiet As Boolean

        Public Sub New()
            MyBase.New()
            Try
                Path = Directory.GetCurrentDirectory()
            Catch ex As Exception
            End Try
        End Sub

        Public Property Path As String
            Get
                Return _path
            End Get
            Set(ByVal value As String)
                Dim p = ListPaths.ExistingFolder(value)
                Dim chain As New List(Of String)
                Dim a = p
                Do While a IsNot Nothing AndAlso a <> ""
                    chain.Insert(0, a)
                    a = System.IO.Path.GetDirectoryName(a)
                Loop
                Dim subs As List(Of String)
                Try
                    subs = ListPaths.ByName(Directory.GetDirectories(p))
                Catch ex As UnauthorizedAccessException
                    subs = New List(Of String)
                End Try
                _path = p
                _parents = chain.Count
                _dirs = chain.Concat(subs).ToList()
                _quiet = True
                Try
                    BeginUpdate()
                    Items.Clear()
                    For i = 0 To chain.Count - 1
                        Dim name = System.IO.Path.GetFileName(chain(i))
                        If name = "" Then name = chain(i)
                        Items.Add(New String(" "c, i * 2) & name)
                    Next
                    For Each s In subs
                        Items.Add(New String(" "c, chain.Count * 2) & System.IO.Path.GetFileName(s))
                    Next
                    EndUpdate()
                    SelectedIndex = _parents - 1
                Finally
                    _quiet = False
                End Try
            End Set
        End Property

        ''' <summary>The full path of item index (-n .. -1 for Path's ancestors and Path, 0 .. for its subfolders).</summary>
        Public ReadOnly Property DirList(ByVal index As Integer) As String
            Get
                Dim k = index + _parents
                If k < 0 OrElse k >= _dirs.Count Then Return ""
                Return _dirs(k)
            End Get
        End Property

        ''' <summary>The selected item as a DirList index (-1, Path itself, when nothing else is selected).</summary>
        Public Property DirListIndex As Integer
            Get
                If SelectedIndex < 0 Then Return -1
                Return SelectedIndex - _parents
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value + _parents
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If _quiet Then Return
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedIndex >= 0 AndAlso SelectedIndex < _dirs.Count Then
                Try
                    Path = _dirs(SelectedIndex)
                Catch ex As IOException
                Catch ex As UnauthorizedAccessException
                End Try
            End If
        End Sub

    End Class

    ''' <summary>The files of Path (hidden files left out, as VB6's default), by name.</summary>
    Public Class FileListBox
        Inherits ListBox

        Private _path As String = ""

        Public Sub New()
            MyBase.New()
            Try
                Path = Directory.GetCurrentDirectory()
            Catch ex As Exception
            End Try
        End Sub

        Public Property Path As String
            Get
                Return _path
            End Get
            Set(ByVal value As String)
                Dim p = ListPaths.ExistingFolder(value)
                Dim files As List(Of String)
                Try
                    files = ListPaths.ByName(Directory.GetFiles(p))
                Catch ex As UnauthorizedAccessException
                    files = New List(Of String)
                End Try
                _path = p
                BeginUpdate()
                Items.Clear()
                For Each f In files
                    Items.Add(System.IO.Path.GetFileName(f))
                Next
                EndUpdate()
            End Set
        End Property

    End Class

End Namespace

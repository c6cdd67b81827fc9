' Stand-in for the LEADTOOLS imaging library (namespace Leadtools.WinForms): RasterThumbnailBrowser, a ListView of the thumbnails of the image files of a folder.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Windows.Forms
Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.ImageProcessing

Namespace Leadtools.WinForms

    ''' <summary>Flags of RasterThumbnailBrowser.LoadThumbnails.</summary>
    <Flags()>
    Public Enum RasterThumbnailBrowserLoadFlags
        OnlyValidImageFiles = 1
    End Enum

    ''' <summary>Raised once for every file LoadThumbnails looks at: Index of Total (0-based).</summary>
    Public Class RasterThumbnailBrowserLoadThumbnailEventArgs
        Inherits EventArgs

        Private ReadOnly _index As Integer
        Private ReadOnly _total As Integer
        Private ReadOnly _fileName As String

        Friend Sub New(ByVal index As Integer, ByVal total As Integer, ByVal fileName As String)
            _index = index
            _total = total
            _fileName = fileName
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return _index
            End Get
        End Property

        Public ReadOnly Property Total As Integer
            Get
                Return _total
            End Get
        End Property

        Friend ReadOnly Property FileName As String
            Get
                Return _fileName
            End Get
        End Property
    End Class

    ''' <summary>One thumbnail of the browser.</summary>
    Public Class RasterImageListItem
        Private ReadOnly _fileName As String
        Friend ReadOnly ViewItem As ListViewItem

        Friend Sub New(ByVal fileName As String, ByVal viewItem As ListViewItem)
            _fileName = fileName
            Me.ViewItem = viewItem
        End Sub

        ''' <summary>Full path of the image file.</summary>
        Public ReadOnly Property FileName As String
            Get
                Return _fileName
            End Get
        End Property
    End Class

    ''' <summary>The browser's items (Items) or a snapshot of the selected ones (SelectedItems).</summary>
    Public Class RasterImageListItemCollection
        Private ReadOnly _owner As RasterThumbnailBrowser
        Private ReadOnly _list As New List(Of RasterImageListItem)

        Friend Sub New(ByVal owner As RasterThumbnailBrowser)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RasterImageListItem
            Get
                Return _list(index)
            End Get
        End Property

        ''' <summary>Removes every item (and its thumbnail) from the browser.</summary>
        Public Sub Clear()
            If _owner IsNot Nothing Then
                _owner.RemoveAll()
            End If
            _list.Clear()
        End Sub

        Friend Sub AddItem(ByVal item As RasterImageListItem)
            _list.Add(item)
        End Sub
    End Class

    ''' <summary>Lists thumbnails of image files; items are selected, dragged onto and removed like a ListView's.</summary>
    Public Class RasterThumbnailBrowser
        Inherits ListView

        Private Const ThumbSide As Integer = 96

        Private ReadOnly _items As RasterImageListItemCollection
        Private ReadOnly _thumbs As ImageList
        Private ReadOnly _thumbBitmaps As New List(Of Bitmap)
        Private _codecs As RasterCodecs
        Private _thumbnailSizeFlags As RasterSizeFlags = RasterSizeFlags.Resample

        Public Event LoadThumbnail As EventHandler(Of RasterThumbnailBrowserLoadThumbnailEventArgs)

        Public Sub New()
            _items = New RasterImageListItemCollection(Me)
            _thumbs = New ImageList()
            _thumbs.ColorDepth = ColorDepth.Depth32Bit
            _thumbs.ImageSize = New Size(ThumbSide, ThumbSide)
            ' The items live in a WinForms ListView in large-icon view, so inherited ListView
            ' members such as View and Columns exist here. The LEADTOOLS browser derives from its
            ' own RasterImageList control instead.
            View = View.LargeIcon
            LargeImageList = _thumbs
            HideSelection = False
        End Sub

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property Items As RasterImageListItemCollection
            Get
                Return _items
            End Get
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property SelectedItems As RasterImageListItemCollection
            Get
                Dim selected As New RasterImageListItemCollection(Nothing)
                For Each viewItem As ListViewItem In MyBase.SelectedItems
                    Dim item As RasterImageListItem = TryCast(viewItem.Tag, RasterImageListItem)
                    If item IsNot Nothing Then selected.AddItem(item)
                Next
                Return selected
            End Get
        End Property

        ''' <summary>The codecs LoadThumbnails reads the files with (a new one when not set).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Codecs As RasterCodecs
            Get
                Return _codecs
            End Get
            Set(ByVal value As RasterCodecs)
                _codecs = value
            End Set
        End Property

        ''' <summary>How the thumbnails are scaled down.</summary>
        Public Property ThumbnailSizeFlags As RasterSizeFlags
            Get
                Return _thumbnailSizeFlags
            End Get
            Set(ByVal value As RasterSizeFlags)
                _thumbnailSizeFlags = value
            End Set
        End Property

        ''' <summary>Adds a thumbnail for every file of the folder that matches the filter (the folder itself, not its subfolders), in name order.</summary>
        Public Sub LoadThumbnails(ByVal directory As String, ByVal filter As String, ByVal flags As RasterThumbnailBrowserLoadFlags)
            If String.IsNullOrEmpty(filter) Then filter = "*.*"
            Dim files As String() = System.IO.Directory.GetFiles(directory, filter)
            Array.Sort(files, StringComparer.OrdinalIgnoreCase)
            Dim codecs As RasterCodecs = If(_codecs, New RasterCodecs())
            Dim onlyValid As Boolean = (flags And RasterThumbnailBrowserLoadFlags.OnlyValidImageFiles) = RasterThumbnailBrowserLoadFlags.OnlyValidImageFiles
            ' Every file is read, and LoadThumbnail raised for it, before LoadThumbnails returns,
            ' so a large folder blocks the calling thread. The LEADTOOLS browser loads thumbnails
            ' on a thread of its own and can be cancelled while it runs.
            For i As Integer = 0 To files.Length - 1
                Dim thumb As Bitmap = Nothing
                Try
                    thumb = MakeThumbnail(codecs, files(i))
                Catch ex As Exception
                    thumb = Nothing
                End Try
                If thumb IsNot Nothing OrElse Not onlyValid Then
                    AddThumbnail(files(i), thumb)
                End If
                RaiseEvent LoadThumbnail(Me, New RasterThumbnailBrowserLoadThumbnailEventArgs(i, files.Length, files(i)))
            Next
        End Sub

        Private Sub AddThumbnail(ByVal fileName As String, ByVal thumb As Bitmap)
            Dim viewItem As New ListViewItem(Path.GetFileName(fileName))
            If thumb IsNot Nothing Then
                _thumbs.Images.Add(thumb)
                viewItem.ImageIndex = _thumbs.Images.Count - 1
                ' Mono's ImageList copies the bitmap only when it first draws it, so it stays alive until Clear.
                _thumbBitmaps.Add(thumb)
            End If
            Dim item As New RasterImageListItem(fileName, viewItem)
            viewItem.Tag = item
            MyBase.Items.Add(viewItem)
            _items.AddItem(item)
        End Sub

        ' The file's stamp when it has one, else the whole image, scaled to fit a ThumbSide square.
        Private Function MakeThumbnail(ByVal codecs As RasterCodecs, ByVal fileName As String) As Bitmap
            Dim img As RasterImage = Nothing
            Try
                img = codecs.ReadStamp(fileName, 1)
            Catch ex As Exception
                img = Nothing
            End Try
            If img Is Nothing Then img = codecs.Load(fileName)
            Try
                Dim scale As Double = Math.Min(1.0, Math.Min(ThumbSide / CDbl(img.Width), ThumbSide / CDbl(img.Height)))
                Dim w As Integer = Math.Max(1, CInt(Math.Round(img.Width * scale)))
                Dim h As Integer = Math.Max(1, CInt(Math.Round(img.Height * scale)))
                Dim square As New Bitmap(ThumbSide, ThumbSide, Imaging.PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(square)
                    g.Clear(Color.Transparent)
                    g.InterpolationMode = SizeCommand.InterpolationModeFor(_thumbnailSizeFlags)
                    g.PixelOffsetMode = PixelOffsetMode.Half
                    g.DrawImage(img.Bitmap, New Rectangle((ThumbSide - w) \ 2, (ThumbSide - h) \ 2, w, h))
                End Using
                Return square
            Finally
                img.Dispose()
            End Try
        End Function

        ' Items.Clear: the list, the thumbnails and the selection.
        Friend Sub RemoveAll()
            MyBase.Items.Clear()
            _thumbs.Images.Clear()
            DisposeThumbBitmaps()
        End Sub

        Private Sub DisposeThumbBitmaps()
            For Each bmp As Bitmap In _thumbBitmaps
                bmp.Dispose()
            Next
            _thumbBitmaps.Clear()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                _thumbs.Dispose()
                DisposeThumbBitmaps()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

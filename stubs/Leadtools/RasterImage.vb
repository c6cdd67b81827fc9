' Stand-in for the LEADTOOLS imaging library (namespace Leadtools): an image held as a System.Drawing bitmap, and the enums DALNOLOR names.
Imports System
Imports System.Drawing
Imports System.IO

Namespace Leadtools

    ''' <summary>An image in memory, kept as a System.Drawing bitmap.</summary>
    Public Class RasterImage
        Implements IDisposable

        Private _bitmap As Bitmap
        Private _source As Stream
        Private _disposed As Boolean

        Friend Sub New(ByVal bitmap As Bitmap, Optional ByVal source As Stream = Nothing)
            If bitmap Is Nothing Then Throw New ArgumentNullException("bitmap")
            _bitmap = bitmap
            _source = source
        End Sub

        Public ReadOnly Property Width As Integer
            Get
                Return Bitmap.Width
            End Get
        End Property

        Public ReadOnly Property Height As Integer
            Get
                Return Bitmap.Height
            End Get
        End Property

        Friend ReadOnly Property IsDisposed As Boolean
            Get
                Return _disposed
            End Get
        End Property

        ' The bitmap behind the image. Setting it (a resample) disposes the one it replaces.
        Friend Property Bitmap As Bitmap
            Get
                If _disposed Then Throw New ObjectDisposedException("RasterImage")
                Return _bitmap
            End Get
            Set(ByVal value As Bitmap)
                If _disposed Then Throw New ObjectDisposedException("RasterImage")
                If value Is Nothing Then Throw New ArgumentNullException("value")
                If value IsNot _bitmap Then
                    Dim old As Bitmap = _bitmap
                    Dim oldSource As Stream = _source
                    _bitmap = value
                    _source = Nothing
                    old.Dispose()
                    If oldSource IsNot Nothing Then oldSource.Dispose()
                End If
            End Set
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            If _disposed Then Return
            _disposed = True
            _bitmap.Dispose()
            If _source IsNot Nothing Then _source.Dispose()
            _bitmap = Nothing
            _source = Nothing
        End Sub
    End Class

    ''' <summary>File formats RasterCodecs.Save writes.</summary>
    Public Enum RasterImageFormat
        Jfif = 1
        Bmp = 2
        Png = 3
        Tif = 4
    End Enum

    ''' <summary>How SizeCommand and the thumbnail browser resample.</summary>
    <Flags()>
    Public Enum RasterSizeFlags
        None = 0
        Resample = 1
        Bicubic = 2
    End Enum

    ''' <summary>Where RasterImageViewer places an image smaller than the control.</summary>
    Public Enum RasterPaintAlignMode
        Near = 0
        Center = 1
        Far = 2
    End Enum

    ''' <summary>How RasterImageViewer sizes the image it paints.</summary>
    Public Enum RasterPaintSizeMode
        Normal = 0
        Stretch = 1
    End Enum

End Namespace

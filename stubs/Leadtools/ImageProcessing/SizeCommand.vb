' Stand-in for the LEADTOOLS imaging library (namespace Leadtools.ImageProcessing): SizeCommand resamples an image through System.Drawing.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Leadtools

Namespace Leadtools.ImageProcessing

    ''' <summary>Resizes a RasterImage to Width x Height.</summary>
    Public Class SizeCommand

        Private _width As Integer
        Private _height As Integer
        Private _flags As RasterSizeFlags = RasterSizeFlags.None

        Public Sub New()
        End Sub

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = value
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return _height
            End Get
            Set(ByVal value As Integer)
                _height = value
            End Set
        End Property

        Public Property Flags As RasterSizeFlags
            Get
                Return _flags
            End Get
            Set(ByVal value As RasterSizeFlags)
                _flags = value
            End Set
        End Property

        Public Sub Run(ByVal image As RasterImage)
            If image Is Nothing Then Throw New ArgumentNullException("image")
            If _width <= 0 OrElse _height <= 0 Then
                Throw New ArgumentOutOfRangeException("Width/Height", "The target size must be positive: " & _width & "x" & _height)
            End If
            image.Bitmap = Resample(image.Bitmap, _width, _height, _flags)
        End Sub

        ' A new bitmap of the given size drawn from the source with the interpolation the flags ask for.
        Friend Shared Function Resample(ByVal source As Bitmap, ByVal width As Integer, ByVal height As Integer, ByVal flags As RasterSizeFlags) As Bitmap
            Dim hasAlpha As Boolean = (source.PixelFormat And PixelFormat.Alpha) = PixelFormat.Alpha
            ' The result here is always 24-bit RGB or 32-bit ARGB, whereas LEADTOOLS keeps the
            ' image's bits per pixel, so an 8-bit or 1-bit image comes back deeper from this stub.
            Dim target As New Bitmap(width, height, If(hasAlpha, PixelFormat.Format32bppArgb, PixelFormat.Format24bppRgb))
            Try
                If source.HorizontalResolution > 0 AndAlso source.VerticalResolution > 0 Then target.SetResolution(source.HorizontalResolution, source.VerticalResolution)
                Using g As Graphics = Graphics.FromImage(target)
                    g.InterpolationMode = InterpolationModeFor(flags)
                    g.PixelOffsetMode = PixelOffsetMode.Half
                    g.CompositingMode = CompositingMode.SourceCopy
                    Using attributes As New ImageAttributes()
                        ' Mirrored edges keep the border pixels from fading to transparent.
                        attributes.SetWrapMode(WrapMode.TileFlipXY)
                        g.DrawImage(source, New Rectangle(0, 0, width, height), 0, 0, source.Width, source.Height, GraphicsUnit.Pixel, attributes)
                    End Using
                End Using
            Catch
                target.Dispose()
                Throw
            End Try
            Return target
        End Function

        Friend Shared Function InterpolationModeFor(ByVal flags As RasterSizeFlags) As InterpolationMode
            If (flags And RasterSizeFlags.Bicubic) = RasterSizeFlags.Bicubic Then Return InterpolationMode.HighQualityBicubic
            If (flags And RasterSizeFlags.Resample) = RasterSizeFlags.Resample Then Return InterpolationMode.HighQualityBilinear
            Return InterpolationMode.NearestNeighbor
        End Function

    End Class

End Namespace

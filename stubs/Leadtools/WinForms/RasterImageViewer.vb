' Stand-in for the LEADTOOLS imaging library (namespace Leadtools.WinForms): RasterImageViewer, a control that paints a RasterImage.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Leadtools

Namespace Leadtools.WinForms

    ''' <summary>Shows a RasterImage, sized by SizeMode and placed by the align modes. It does not own the image.</summary>
    Public Class RasterImageViewer
        Inherits Control

        Private _image As RasterImage
        Private _horizontalAlign As RasterPaintAlignMode = RasterPaintAlignMode.Near
        Private _verticalAlign As RasterPaintAlignMode = RasterPaintAlignMode.Near
        Private _sizeMode As RasterPaintSizeMode = RasterPaintSizeMode.Normal

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Image As RasterImage
            Get
                Return _image
            End Get
            Set(ByVal value As RasterImage)
                _image = value
                Invalidate()
            End Set
        End Property

        Public Property HorizontalAlignMode As RasterPaintAlignMode
            Get
                Return _horizontalAlign
            End Get
            Set(ByVal value As RasterPaintAlignMode)
                _horizontalAlign = value
                Invalidate()
            End Set
        End Property

        Public Property VerticalAlignMode As RasterPaintAlignMode
            Get
                Return _verticalAlign
            End Get
            Set(ByVal value As RasterPaintAlignMode)
                _verticalAlign = value
                Invalidate()
            End Set
        End Property

        Public Property SizeMode As RasterPaintSizeMode
            Get
                Return _sizeMode
            End Get
            Set(ByVal value As RasterPaintSizeMode)
                _sizeMode = value
                Invalidate()
            End Set
        End Property

        ' The rectangle the image is painted into.
        Friend Function ImageRectangle() As Rectangle
            Dim client As Rectangle = ClientRectangle
            If _image Is Nothing OrElse _image.IsDisposed Then Return Rectangle.Empty
            ' Every SizeMode other than Stretch paints the image at its own pixel size from the
            ' aligned corner. The LEADTOOLS viewer also has fit modes that scale the image to the
            ' window.
            If _sizeMode = RasterPaintSizeMode.Stretch Then Return client
            Dim w As Integer = _image.Width
            Dim h As Integer = _image.Height
            Return New Rectangle(client.X + Offset(client.Width, w, _horizontalAlign), client.Y + Offset(client.Height, h, _verticalAlign), w, h)
        End Function

        Private Shared Function Offset(ByVal room As Integer, ByVal size As Integer, ByVal align As RasterPaintAlignMode) As Integer
            Select Case align
                Case RasterPaintAlignMode.Center
                    Return (room - size) \ 2
                Case RasterPaintAlignMode.Far
                    Return room - size
                Case Else
                    Return 0
            End Select
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _image Is Nothing OrElse _image.IsDisposed Then Return
            Dim target As Rectangle = ImageRectangle()
            If target.Width <= 0 OrElse target.Height <= 0 Then Return
            e.Graphics.InterpolationMode = InterpolationMode.HighQualityBilinear
            e.Graphics.DrawImage(_image.Bitmap, target)
        End Sub

    End Class

End Namespace

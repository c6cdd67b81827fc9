' Stand-in for the LEADTOOLS imaging library (namespace Leadtools.Codecs): RasterCodecs loads, stamps and saves image files through System.Drawing.
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports Leadtools

Namespace Leadtools.Codecs

    ''' <summary>Reads and writes image files.</summary>
    Public Class RasterCodecs
        Implements IDisposable

        Private Shared _startCount As Integer
        Private ReadOnly _options As New CodecsOptions()

        ' The stand-in has no engine to start: Startup and Shutdown only count, and a RasterCodecs
        ' works whether or not they were called (the callers pair them loosely).
        Public Shared Sub Startup()
            Threading.Interlocked.Increment(_startCount)
        End Sub

        Public Shared Sub Shutdown()
            If _startCount > 0 Then Threading.Interlocked.Decrement(_startCount)
        End Sub

        Public Sub New()
        End Sub

        ' The stand-in holds no engine resources, so there is nothing to release.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public ReadOnly Property Options As CodecsOptions
            Get
                Return _options
            End Get
        End Property

        ''' <summary>Loads the first page of an image file (JPEG, PNG, BMP, GIF, TIFF).</summary>
        Public Function Load(ByVal fileName As String) As RasterImage
            Dim data As Byte() = File.ReadAllBytes(fileName)
            Dim stream As New MemoryStream(data, False)
            Dim img As Image
            Try
                img = Image.FromStream(stream, False, True)
            Catch ex As ArgumentException
                stream.Dispose()
                ' A file GDI+ cannot decode raises InvalidDataException in this stub, where
                ' LEADTOOLS raises its own RasterException, so code catching that type will not
                ' see this failure.
                Throw New InvalidDataException("Not an image file this codec can read: " & fileName, ex)
            End Try
            Dim bmp As Bitmap = TryCast(img, Bitmap)
            If bmp Is Nothing Then
                ' A metafile: draw it into a bitmap.
                bmp = New Bitmap(img)
                img.Dispose()
                stream.Dispose()
                Return New RasterImage(bmp)
            End If
            ' GDI+ may read the bitmap lazily from the stream, so the image keeps it.
            Return New RasterImage(bmp, stream)
        End Function

        ''' <summary>The thumbnail stored in the file (the EXIF thumbnail of a JPEG), or Nothing when the file has none.</summary>
        Public Function ReadStamp(ByVal fileName As String, ByVal pageNumber As Integer) As RasterImage
            ' Only page 1 and only a JPEG's EXIF thumbnail are looked for, so a stamp on another
            ' page or in another format gives Nothing here, where LEADTOOLS reads the stamp stored
            ' for the page asked for.
            If pageNumber <> 1 Then Return Nothing
            Dim thumb As Byte() = ExifThumbnail.Read(fileName)
            If thumb Is Nothing Then Return Nothing
            Dim stream As New MemoryStream(thumb, False)
            Try
                Dim img As Image = Image.FromStream(stream, False, True)
                Return New RasterImage(DirectCast(img, Bitmap), stream)
            Catch ex As ArgumentException
                ' A damaged stamp counts as none.
                stream.Dispose()
                Return Nothing
            End Try
        End Function

        ''' <summary>Writes the image in the given format; bitsPerPixel 24 or 32 sets the pixel depth, other values keep the image's own.</summary>
        Public Sub Save(ByVal image As RasterImage, ByVal fileName As String, ByVal format As RasterImageFormat, ByVal bitsPerPixel As Integer)
            If image Is Nothing Then Throw New ArgumentNullException("image")
            Dim source As Bitmap = image.Bitmap
            Dim toWrite As Bitmap = source
            ' JPEG is always written at 24 bits here, even when 8 is asked for, and any depth
            ' other than 24 or 32 keeps the image's own, whereas LEADTOOLS converts to the
            ' requested bits per pixel and keeps the image's depth only for 0.
            If format = RasterImageFormat.Jfif Then bitsPerPixel = 24
            If bitsPerPixel = 24 AndAlso source.PixelFormat <> PixelFormat.Format24bppRgb Then
                toWrite = ConvertTo(source, PixelFormat.Format24bppRgb)
            ElseIf bitsPerPixel = 32 AndAlso source.PixelFormat <> PixelFormat.Format32bppArgb Then
                toWrite = ConvertTo(source, PixelFormat.Format32bppArgb)
            End If
            Try
                Using output As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                    Select Case format
                        Case RasterImageFormat.Jfif
                            Using parameters As New EncoderParameters(1)
                                parameters.Param(0) = New EncoderParameter(Encoder.Quality, CLng(JpegQuality(_options.Jpeg.Save.QualityFactor)))
                                toWrite.Save(output, EncoderFor(ImageFormat.Jpeg), parameters)
                            End Using
                        Case RasterImageFormat.Bmp
                            toWrite.Save(output, ImageFormat.Bmp)
                        Case RasterImageFormat.Png
                            toWrite.Save(output, ImageFormat.Png)
                        Case RasterImageFormat.Tif
                            toWrite.Save(output, ImageFormat.Tiff)
                        Case Else
                            ' Formats outside these four raise NotSupportedException in this stub,
                            ' not the RasterException that LEADTOOLS raises.
                            Throw New NotSupportedException("Image format " & format.ToString())
                    End Select
                End Using
            Finally
                If toWrite IsNot source Then toWrite.Dispose()
            End Try
        End Sub

        ' QualityFactor runs from 2 (best quality, least compression) to 255 (most compression);
        ' 0 and 1 are treated as 2. It maps linearly onto the encoder's quality 100..1.
        Friend Shared Function JpegQuality(ByVal qualityFactor As Integer) As Integer
            Dim qf As Integer = Math.Min(255, Math.Max(2, qualityFactor))
            ' This mapping onto the GDI+ quality is the stub's own, so file sizes and artefacts
            ' differ from those of the LEADTOOLS encoder; for example, QualityFactor 20 gives 100
            ' - (18 * 99) \ 253 = 100 - 7 = 93, and 255 gives 100 - 99 = 1.
            Return Math.Max(1, 100 - ((qf - 2) * 99) \ 253)
        End Function

        Private Shared Function EncoderFor(ByVal format As ImageFormat) As ImageCodecInfo
            For Each codec As ImageCodecInfo In ImageCodecInfo.GetImageEncoders()
                If codec.FormatID = format.Guid Then Return codec
            Next
            Throw New NotSupportedException("No encoder for " & format.ToString())
        End Function

        Private Shared Function ConvertTo(ByVal source As Bitmap, ByVal pixelFormat As PixelFormat) As Bitmap
            Dim target As New Bitmap(source.Width, source.Height, pixelFormat)
            If source.HorizontalResolution > 0 AndAlso source.VerticalResolution > 0 Then target.SetResolution(source.HorizontalResolution, source.VerticalResolution)
            Using g As Graphics = Graphics.FromImage(target)
                If pixelFormat = PixelFormat.Format24bppRgb Then g.Clear(Color.White)
                g.DrawImage(source, New Rectangle(0, 0, source.Width, source.Height), 0, 0, source.Width, source.Height, GraphicsUnit.Pixel)
            End Using
            Return target
        End Function

    End Class

    ''' <summary>RasterCodecs.Options.</summary>
    Public Class CodecsOptions
        Private ReadOnly _load As New CodecsLoadOptions()
        Private ReadOnly _save As New CodecsSaveOptions()
        Private ReadOnly _jpeg As New CodecsJpegOptions()

        Public ReadOnly Property Load As CodecsLoadOptions
            Get
                Return _load
            End Get
        End Property

        Public ReadOnly Property Save As CodecsSaveOptions
            Get
                Return _save
            End Get
        End Property

        Public ReadOnly Property Jpeg As CodecsJpegOptions
            Get
                Return _jpeg
            End Get
        End Property
    End Class

    ''' <summary>Options.Load. System.Drawing reads what it can either way; the values are kept for the caller.</summary>
    Public Class CodecsLoadOptions
        Private _markers As Boolean
        Private _loadCorrupted As Boolean

        Public Property Markers As Boolean
            Get
                Return _markers
            End Get
            Set(ByVal value As Boolean)
                _markers = value
            End Set
        End Property

        Public Property LoadCorrupted As Boolean
            Get
                Return _loadCorrupted
            End Get
            Set(ByVal value As Boolean)
                _loadCorrupted = value
            End Set
        End Property
    End Class

    ''' <summary>Options.Save. The value is kept for the caller.</summary>
    Public Class CodecsSaveOptions
        Private _comments As Boolean

        Public Property Comments As Boolean
            Get
                Return _comments
            End Get
            Set(ByVal value As Boolean)
                _comments = value
            End Set
        End Property
    End Class

    ''' <summary>Options.Jpeg.</summary>
    Public Class CodecsJpegOptions
        Private ReadOnly _save As New CodecsJpegSaveOptions()

        Public ReadOnly Property Save As CodecsJpegSaveOptions
            Get
                Return _save
            End Get
        End Property
    End Class

    ''' <summary>Options.Jpeg.Save: QualityFactor 2 (best) .. 255 (smallest file), used by Save for JPEG.</summary>
    Public Class CodecsJpegSaveOptions
        Private _qualityFactor As Integer = 2

        Public Property QualityFactor As Integer
            Get
                Return _qualityFactor
            End Get
            Set(ByVal value As Integer)
                _qualityFactor = value
            End Set
        End Property
    End Class

    ' Finds the JPEG thumbnail in the EXIF block (APP1) of a JPEG file: IFD1's
    ' JPEGInterchangeFormat (0x0201) offset and JPEGInterchangeFormatLength (0x0202).
    Friend Module ExifThumbnail

        Friend Function Read(ByVal fileName As String) As Byte()
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                If fs.ReadByte() <> &HFF OrElse fs.ReadByte() <> &HD8 Then Return Nothing
                Do
                    Dim b As Integer = fs.ReadByte()
                    If b <> &HFF Then Return Nothing
                    Dim marker As Integer = fs.ReadByte()
                    Do While marker = &HFF
                        marker = fs.ReadByte()
                    Loop
                    If marker < 0 OrElse marker = &HDA OrElse marker = &HD9 Then Return Nothing
                    If marker = &H1 OrElse (marker >= &HD0 AndAlso marker <= &HD7) Then Continue Do
                    Dim hi As Integer = fs.ReadByte()
                    Dim lo As Integer = fs.ReadByte()
                    If hi < 0 OrElse lo < 0 Then Return Nothing
                    Dim length As Integer = (hi << 8) Or lo
                    If length < 2 Then Return Nothing
                    If marker = &HE1 Then
                        Dim segment(length - 3) As Byte
                        If ReadFully(fs, segment) Then
                            Dim thumb As Byte() = FromApp1(segment)
                            If thumb IsNot Nothing Then Return thumb
                        Else
                            Return Nothing
                        End If
                    Else
                        fs.Seek(length - 2, SeekOrigin.Current)
                    End If
                Loop
            End Using
        End Function

        Private Function ReadFully(ByVal fs As Stream, ByVal buffer As Byte()) As Boolean
            Dim done As Integer = 0
            Do While done < buffer.Length
                Dim n As Integer = fs.Read(buffer, done, buffer.Length - done)
                If n <= 0 Then Return False
                done += n
            Loop
            Return True
        End Function

        Private Function FromApp1(ByVal seg As Byte()) As Byte()
            ' "Exif\0\0" then the TIFF header.
            If seg.Length < 14 Then Return Nothing
            If seg(0) <> AscW("E"c) OrElse seg(1) <> AscW("x"c) OrElse seg(2) <> AscW("i"c) OrElse seg(3) <> AscW("f"c) OrElse seg(4) <> 0 Then Return Nothing
            Dim t As Integer = 6
            Dim little As Boolean
            If seg(t) = &H49 AndAlso seg(t + 1) = &H49 Then
                little = True
            ElseIf seg(t) = &H4D AndAlso seg(t + 1) = &H4D Then
                little = False
            Else
                Return Nothing
            End If
            If U16(seg, t + 2, little) <> 42 Then Return Nothing
            Dim ifd0 As Long = U32(seg, t + 4, little)
            If ifd0 < 8 OrElse t + ifd0 + 2 > seg.Length Then Return Nothing
            Dim count0 As Integer = U16(seg, CInt(t + ifd0), little)
            Dim nextPos As Long = t + ifd0 + 2 + 12L * count0
            If nextPos + 4 > seg.Length Then Return Nothing
            Dim ifd1 As Long = U32(seg, CInt(nextPos), little)
            If ifd1 < 8 OrElse t + ifd1 + 2 > seg.Length Then Return Nothing
            Dim count1 As Integer = U16(seg, CInt(t + ifd1), little)
            Dim offset As Long = -1
            Dim size As Long = -1
            For i As Integer = 0 To count1 - 1
                Dim e As Long = t + ifd1 + 2 + 12L * i
                If e + 12 > seg.Length Then Return Nothing
                Dim tag As Integer = U16(seg, CInt(e), little)
                Dim type As Integer = U16(seg, CInt(e + 2), little)
                Dim value As Long = If(type = 3, CLng(U16(seg, CInt(e + 8), little)), U32(seg, CInt(e + 8), little))
                If tag = &H201 Then offset = value
                If tag = &H202 Then size = value
            Next
            If offset <= 0 OrElse size <= 2 OrElse t + offset + size > seg.Length Then Return Nothing
            Dim thumb(CInt(size) - 1) As Byte
            Array.Copy(seg, CInt(t + offset), thumb, 0, CInt(size))
            If thumb(0) <> &HFF OrElse thumb(1) <> &HD8 Then Return Nothing
            Return thumb
        End Function

        Private Function U16(ByVal b As Byte(), ByVal p As Integer, ByVal little As Boolean) As Integer
            If little Then Return b(p) Or (CInt(b(p + 1)) << 8)
            Return (CInt(b(p)) << 8) Or b(p + 1)
        End Function

        Private Function U32(ByVal b As Byte(), ByVal p As Integer, ByVal little As Boolean) As Long
            If little Then Return b(p) Or (CLng(b(p + 1)) << 8) Or (CLng(b(p + 2)) << 16) Or (CLng(b(p + 3)) << 24)
            Return (CLng(b(p)) << 24) Or (CLng(b(p + 1)) << 16) Or (CLng(b(p + 2)) << 8) Or b(p + 3)
        End Function

    End Module

End Namespace

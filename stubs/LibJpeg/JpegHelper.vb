' Stand-in for BitMiracle.LibJpeg.JpegHelper, CompressionParameters and Subsampling, which the program
' calls and the served BitMiracle.LibJpeg.NET package does not hold. Only the members the program uses
' are here; the encoding itself is handed to that package's Classic API.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports BitMiracle.LibJpeg.Classic

Namespace BitMiracle.LibJpeg

    Public Enum Subsampling
        [Default]
        Ratio420
        Custom
    End Enum

    Public Class CompressionParameters
        Public Property Quality As Integer
        Public Property SmoothingFactor As Integer
        Public Property SimpleProgressive As Boolean
        Public Property Subsampling As Subsampling
        Public Property YHSamp As Integer
        Public Property YVSamp As Integer
        Public Property CbHSamp As Integer
        Public Property CbVSamp As Integer
        Public Property CrHSamp As Integer
        Public Property CrVSamp As Integer
    End Class

    Public Class JpegHelper

        ''' <summary>
        ''' Writes the bitmap to path as a baseline JPEG with the sampling factors of Y, Cb and Cr in
        ''' param; when all of them are 0 it uses 4:2:0 (Y 2x2, Cb and Cr 1x1).
        ''' </summary>
        Public Sub save(ByVal bmp As Bitmap, ByVal path As String, ByVal param As CompressionParameters)
            Dim f As Integer() = {param.YHSamp, param.YVSamp, param.CbHSamp, param.CbVSamp, param.CrHSamp, param.CrVSamp}
            If Array.TrueForAll(f, Function(v) v = 0) Then f = New Integer() {2, 2, 1, 1, 1, 1}

            Dim cinfo As New jpeg_compress_struct(New jpeg_error_mgr())
            cinfo.Image_width = bmp.Width
            cinfo.Image_height = bmp.Height
            cinfo.Input_components = 3
            cinfo.In_color_space = J_COLOR_SPACE.JCS_RGB
            cinfo.jpeg_set_defaults()
            cinfo.jpeg_set_quality(param.Quality, True)
            cinfo.Smoothing_factor = param.SmoothingFactor
            ' Plain downsampling with 8x8 blocks: the package has no scaled DCT for 4:2:2 and 4:1:1.
            cinfo.do_fancy_downsampling = False
            For c As Integer = 0 To 2
                cinfo.Component_info(c).H_samp_factor = f(2 * c)
                cinfo.Component_info(c).V_samp_factor = f(2 * c + 1)
            Next

            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Try
                Using output As New FileStream(path, FileMode.Create)
                    cinfo.jpeg_stdio_dest(output)
                    cinfo.jpeg_start_compress(True)
                    Dim row()() As Byte = {New Byte(bmp.Width * 3 - 1) {}}
                    For y As Integer = 0 To bmp.Height - 1
                        ' The bitmap holds each pixel as B, G, R; the encoder takes R, G, B.
                        Marshal.Copy(data.Scan0 + y * data.Stride, row(0), 0, row(0).Length)
                        For x As Integer = 0 To row(0).Length - 1 Step 3
                            Dim b As Byte = row(0)(x)
                            row(0)(x) = row(0)(x + 2)
                            row(0)(x + 2) = b
                        Next
                        cinfo.jpeg_write_scanlines(row, 1)
                    Next
                    cinfo.jpeg_finish_compress()
                End Using
            Finally
                bmp.UnlockBits(data)
            End Try
        End Sub

    End Class

End Namespace

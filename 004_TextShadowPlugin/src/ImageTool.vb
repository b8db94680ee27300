Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Turns the base64 JPEG thumbnails of the preset and shadow files into images and back.
''' </summary>
Public Class ImageTool

    ''' <summary>
    ''' The image is copied, so it stays usable after the stream is closed.
    ''' </summary>
    Public Function byteArrayToImage(ByVal byteArrayIn As Byte()) As Image
        Using ms As New MemoryStream(byteArrayIn)
            Using img As Image = Image.FromStream(ms)
                Return New Bitmap(img)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Encodes the image as a JPEG of the given quality (0-100) and returns it as base64 text.
    ''' </summary>
    Public Function JpgCompressToBase64String(ByVal img As Image, ByVal quality As Integer) As String
        Dim jpeg As ImageCodecInfo = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
        Using params As New EncoderParameters(1), ms As New MemoryStream()
            params.Param(0) = New EncoderParameter(Encoder.Quality, CLng(quality))
            img.Save(ms, jpeg, params)
            Return Convert.ToBase64String(ms.ToArray())
        End Using
    End Function
End Class

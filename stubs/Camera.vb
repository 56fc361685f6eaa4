' Stand-in for the camera, a device that is not here: its frame is the image file named by the
' environment variable BRADAVIA_CAMERA_FRAME. No file, no frame.
Imports System.IO

Public Class Camera
    Public Function GrabFrame() As Image
        Dim frame As String = Environment.GetEnvironmentVariable("BRADAVIA_CAMERA_FRAME")
        If String.IsNullOrEmpty(frame) OrElse Not File.Exists(frame) Then Return Nothing
        Using source As New Bitmap(frame)
            Return New Bitmap(source)
        End Using
    End Function
End Class

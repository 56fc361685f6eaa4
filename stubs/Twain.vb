' Stand-in for the TWAIN source manager and one scanner, a device that is not here. The scanner's
' page is the image file named by the environment variable BRADAVIA_SCANNER_PAGE; when there is no
' such file the acquire fails. A page is handed over as a packed 24-bit DIB in global memory.
Imports System.Collections
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Public Enum TwainCommand
    [Not]
    TransferReady
    CloseSrcOk
    Failure
    Output
End Enum

Public Class Twain
    Private hwnd As IntPtr
    Private acquiring As Boolean

    Public Shared ReadOnly Property ScreenBitDepth() As Integer
        Get
            Return Screen.PrimaryScreen.BitsPerPixel
        End Get
    End Property

    Private Shared ReadOnly Property PagePath() As String
        Get
            Return Environment.GetEnvironmentVariable("BRADAVIA_SCANNER_PAGE")
        End Get
    End Property

    ' The window that the source posts its events to and that its dialog covers.
    Public Sub Init(ByVal hwndp As IntPtr)
        hwnd = hwndp
    End Sub

    ' There is one source, so there is nothing to choose.
    Public Sub [Select]()
    End Sub

    Public Sub Acquire()
        acquiring = True
        Control.FromHandle(hwnd).Invalidate()
    End Sub

    ' The first message after Acquire carries the source's event.
    Public Function PassMessage(ByRef m As Message) As TwainCommand
        If Not acquiring Then Return TwainCommand.Not
        acquiring = False
        If String.IsNullOrEmpty(PagePath) OrElse Not File.Exists(PagePath) Then Return TwainCommand.Failure
        Return TwainCommand.TransferReady
    End Function

    Public Function TransferPictures() As ArrayList
        Dim pics As New ArrayList
        Using source As New Bitmap(PagePath), page As New Bitmap(source.Width, source.Height, PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(page)
                g.DrawImage(source, 0, 0, source.Width, source.Height)
            End Using
            Dim bits As BitmapData = page.LockBits(New Rectangle(Point.Empty, page.Size), ImageLockMode.ReadOnly, page.PixelFormat)
            Dim stride As Integer = (page.Width * 3 + 3) And Not 3
            Dim dib As IntPtr = Marshal.AllocHGlobal(40 + stride * page.Height)
            ' BITMAPINFOHEADER: size, width, height, planes 1 and 24 bits, no compression, image size.
            Dim header As Integer() = {40, page.Width, page.Height, 1 Or 24 << 16, 0, stride * page.Height, 0, 0, 0, 0}
            Marshal.Copy(header, 0, dib, header.Length)
            Dim row(stride - 1) As Byte
            For y As Integer = 0 To page.Height - 1
                ' A DIB's rows run from the bottom up.
                Marshal.Copy(bits.Scan0 + y * bits.Stride, row, 0, stride)
                Marshal.Copy(row, 0, dib + 40 + (page.Height - 1 - y) * stride, stride)
            Next
            page.UnlockBits(bits)
            pics.Add(dib)
        End Using
        Return pics
    End Function

    ' The source's dialog goes away, so the window it covered is repainted.
    Public Sub CloseSrc()
        Control.FromHandle(hwnd).Invalidate(True)
    End Sub
End Class

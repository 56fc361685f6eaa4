Imports System.Runtime.InteropServices
''' <summary>
''' The header at the start of a packed DIB, as a scan is handed over.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=2)> _
Public Class BITMAPINFOHEADER
    Public biSize As Int32
    Public biWidth As Int32
    Public biHeight As Int32
    Public biPlanes As Int16
    Public biBitCount As Int16
    Public biCompression As Int32
    Public biSizeImage As Int32
    Public biXPelsPerMeter As Int32
    Public biYPelsPerMeter As Int32
    Public biClrUsed As Int32
    Public biClrImportant As Int32
End Class

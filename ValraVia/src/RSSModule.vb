Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
''' <summary>
''' What the data screen and the capture windows share: the database connection, the source of the
''' picture to save, and the helpers they call.
''' </summary>
Public Module RSSModule
    Public cnn As New OleDbConnection
    Public cmd As New OleDbCommand
    Public adapt As OleDbDataAdapter
    Public constring1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\BradaVia.mdb"
    Public sd As New SaveFileDialog
    ' True when the picture to save is the last capture, PHOTOS\BradaVia.jpg; False when it is the
    ' file in myFile.
    Public Scan As Boolean
    Public myFile As String = ""
    Public myimage As String = ""
    Private lastScan As IntPtr

    ' The running data screen, which the capture windows hide and show again.
    Public ReadOnly Property f() As frmMain
        Get
            Return Application.OpenForms.OfType(Of frmMain)().First()
        End Get
    End Property

    ' The GDI+ encoder for the file's extension; False when there is none.
    Public Function GetCodecClsid(ByVal filename As String, ByRef clsid As Guid) As Boolean
        Dim extension As String = "*" & Path.GetExtension(filename).ToUpperInvariant()
        For Each codec As ImageCodecInfo In ImageCodecInfo.GetImageEncoders()
            If codec.FilenameExtension.ToUpperInvariant().Split(";"c).Contains(extension) Then
                clsid = codec.Clsid
                Return True
            End If
        Next
        Return False
    End Function

    Public Sub NEWFILE(ByVal table As String)
        cmd.Connection = cnn
        cmd.CommandText = "DELETE FROM " & table
        cmd.Parameters.Clear()
        cnn.Open()
        cmd.ExecuteNonQuery()
        cnn.Close()
    End Sub

    Public Sub CLEARDATA1(ByVal frm As Form)
        For Each ctl As Control In frm.Controls
            If TypeOf ctl Is TextBox Then ctl.Text = ""
            If TypeOf ctl Is PictureBox Then CType(ctl, PictureBox).Image = Nothing
        Next
    End Sub

    ' Called from every repaint of the scanner window: a new scan (a packed DIB) is written once as
    ' the captured picture and shown in pic.
    Public Sub SaveScanToDatabase(ByVal picname As String, ByVal bminfo As IntPtr, ByVal pixdat As IntPtr, ByVal pic As PictureBox, ByVal frm As Form)
        ' A new window's first scan may lie where a freed one lay.
        If bminfo = IntPtr.Zero OrElse (bminfo = lastScan AndAlso pic.Image IsNot Nothing) Then Return
        lastScan = bminfo
        Dim bmi As New BITMAPINFOHEADER
        Marshal.PtrToStructure(bminfo, bmi)
        ' As a BMP file: a 14-byte file header, then the DIB.
        Dim offset As Integer = CInt(pixdat.ToInt64() - bminfo.ToInt64())
        Dim dib(offset + bmi.biSizeImage - 1) As Byte
        Marshal.Copy(bminfo, dib, 0, dib.Length)
        Dim bmp As New MemoryStream
        Dim writer As New BinaryWriter(bmp)
        writer.Write("BM".ToCharArray())
        writer.Write(14 + dib.Length)
        writer.Write(0)
        writer.Write(14 + offset)
        writer.Write(dib)
        SaveCapture(New Bitmap(bmp), pic)
    End Sub

    ' Writes img as the captured picture, PHOTOS\BradaVia.jpg, and shows it in pic.
    Friend Sub SaveCapture(ByVal img As Image, ByVal pic As PictureBox)
        Directory.CreateDirectory(Application.StartupPath & "\PHOTOS")
        Using file As New FileStream(Application.StartupPath & "\PHOTOS\BradaVia.jpg", FileMode.Create)
            img.Save(file, ImageFormat.Jpeg)
        End Using
        pic.Image = img
    End Sub
End Module

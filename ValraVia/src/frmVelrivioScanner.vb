' Runs a TWAIN scan and lets the user view and save the result. A button selects a source,
' disables the form, registers the form as a message filter and starts acquisition.
' PreFilterMessage passes each window message to the Twain object. When a transfer is ready, it
' takes the first DIB handle, frees the previous one, locks the new one and finds where its pixel
' bits start. The fields dibhand, bmpptr, pixptr and bmprect are shared: Paint draws from them,
' and the save button wraps them in a GDI+ bitmap written with the encoder that matches the chosen
' file name.
Imports System.Runtime.InteropServices
Imports System.IO
Imports ValraVia.RSSModule
Imports PinkieControls
Public Class frmVelrivioScanner
    Implements IMessageFilter

    ''' <summary>
    ''' Paint passes bmpptr as the header and pixptr as the bits, and colour mode 0 (DIB_RGB_COLORS)
    ''' reads any colour table as RGB entries.
    ''' </summary>
    Friend Declare Function SetDIBitsToDevice Lib "gdi32.dll" ( _
        ByVal hdc As IntPtr, _
        ByVal xdst As Int32, _
        ByVal ydst As Int32, _
        ByVal width As Int32, _
        ByVal height As Int32, _
        ByVal xsrc As Int32, _
        ByVal ysrc As Int32, _
        ByVal start As Int32, _
        ByVal lines As Int32, _
        ByVal bitsptr As IntPtr, _
        ByVal bmiptr As IntPtr, _
        ByVal color As Int32) As Int32
    ''' <summary>
    ''' GlobalLock turns the memory handle from the TWAIN transfer into a pointer to its
    ''' BITMAPINFOHEADER.
    ''' </summary>
    Friend Declare Function GlobalLock Lib "kernel32.dll" _
        (ByVal handle As IntPtr) As IntPtr
    Friend Declare Function GlobalFree Lib "kernel32.dll" _
        (ByVal handle As IntPtr) As IntPtr
    Public Declare Auto Sub OutputDebugString Lib "kernel32.dll" _
        (ByVal outstr As String)

    ''' <summary>
    ''' These are GDI+ flat API calls, where a status of 0 means Ok; an image created here must be
    ''' released with GdipDisposeImage.
    ''' </summary>
    Friend Declare Function GdipCreateBitmapFromGdiDib Lib "gdiplus.dll" _
        (ByVal bminfo As IntPtr, _
        ByVal pixdat As IntPtr, _
        ByRef image As IntPtr) As Int32
    Friend Declare Unicode Function GdipSaveImageToFile Lib "gdiplus.dll" _
        (ByVal image As IntPtr, ByVal filename As String, _
         <[In]()> ByRef clsid As Guid, ByVal encparams As IntPtr) As Int32
    Friend Declare Function GdipDisposeImage Lib "gdiplus.dll" _
        (ByVal image As IntPtr) As Int32

    Private Shared codecs As Imaging.ImageCodecInfo() = Imaging.ImageCodecInfo.GetImageEncoders()
    Private WithEvents BS As New BindingSource
    ''' <summary>
    ''' This flag keeps AddMessageFilter and RemoveMessageFilter paired, once each per scan session.
    ''' </summary>
    Private msgfilter As Boolean
    Private tw As Twain
    Private picnumber As Integer = 0
    Private bmi As BITMAPINFOHEADER
    Private bmprect As Rectangle
    ''' <summary>
    ''' All three point into one DIB block and are replaced together after each transfer.
    ''' </summary>
    Private dibhand As IntPtr
    Private bmpptr As IntPtr
    Private pixptr As IntPtr

    <STAThread()> _
    Public Sub Main()
        On Error Resume Next
        ' Startup stops when the screen has fewer than 15 bits per pixel.
        If Twain.ScreenBitDepth < 15 Then
            MessageBox.Show("البرنامج يحتاج الى دقة شاشة اعلى!", "قياس كفاءة الشاشة", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        Else
            Dim mainForm As frmMain = New frmMain()
            Application.Run(mainForm)
        End If


    End Sub

    Public Sub New()
        On Error Resume Next

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tw = New Twain
        ' Twain is given this form's handle, and its messages then arrive through
        ' PreFilterMessage.
        tw.Init(Me.Handle)
    End Sub

    Private Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage

        On Error Resume Next

        Dim res As TwainCommand

        res = tw.PassMessage(m)
        ' A non-TWAIN message returns False, so normal dispatch continues; TWAIN messages are
        ' consumed by returning True.
        If res = TwainCommand.Not Then
            Return False
        End If
        Select Case res
            Case TwainCommand.Output
                Me.EndingScan()
                Me.tw.CloseSrc()


            Case TwainCommand.Failure
                Me.EndingScan()
                Me.tw.CloseSrc()


            Case TwainCommand.CloseSrcOk
                'only informational.

            Case TwainCommand.TransferReady
                Dim pics As System.Collections.ArrayList
                pics = Me.tw.TransferPictures()
                Me.EndingScan()
                Me.tw.CloseSrc()
                ' Only the first transferred picture is shown.
                Dim image As IntPtr = CType(pics.Item(0), System.IntPtr)
                Me.Text = "Photo1_1"
                ' The previous scan's DIB is released before the new one takes its place.
                GlobalFree(Me.dibhand)
                Me.dibhand = image
                ' GetPixelInfo also refreshes bmi and bmprect, which Paint uses for the size.
                Me.bmpptr = GlobalLock(Me.dibhand)
                Me.pixptr = GetPixelInfo(Me.bmpptr)
                Scan = True

        End Select

        Return True
    End Function

    Private Sub ButtonXP2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP2.Click
        On Error Resume Next
        ' The Load handler is reused here to reset the PictureBox size mode.
        frmVelrivioScanner_Load(sender, e)
        tw.[Select]()

        ' The guard stops a second click during a scan from registering the filter twice.
        If Not msgfilter Then
            Me.Enabled = False

            msgfilter = True

            Application.AddMessageFilter(Me)

        End If
        tw.Acquire()
    End Sub

    Private Sub EndingScan()
        On Error Resume Next
        If Me.msgfilter Then


            Application.RemoveMessageFilter(Me)


            Me.msgfilter = False
            Me.Enabled = True

            Me.Activate()
            Me.Refresh()
            Me.WindowState = FormWindowState.Minimized

            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Protected Function GetPixelInfo(ByVal bmpptr As System.IntPtr) As IntPtr
        On Error Resume Next

        bmi = New BITMAPINFOHEADER()

        ' PtrToStructure fills bmi from the locked header.
        Marshal.PtrToStructure(bmpptr, bmi)

        bmprect.X = 0
        bmprect.Y = 0

        bmprect.Width = bmi.biWidth
        bmprect.Height = bmi.biHeight

        If bmi.biSizeImage = 0 Then

            ' When the header leaves the size as 0, it is computed from DWORD-aligned rows; for
            ' example, 101 pixels at 24 bits gives 2424 bits, plus 31 and masked to 2432, which is
            ' 304 bytes per row, times the height.
            bmi.biSizeImage = ((((bmi.biWidth * bmi.biBitCount) + 31) And -32) \ 8) * bmi.biHeight

        End If

        'p will be the set of color table entries (if any)
        Dim p As Int64 = bmi.biClrUsed
        ' For 8 bits with biClrUsed 0 there are 256 entries, so the pixels start at base + 40 +
        ' 1024 when biSize is 40; for 24 bits p stays 0 and the pixels start right after the
        ' header.
        If (p = 0) And (bmi.biBitCount <= 8) Then

            p = Int(Math.Pow(2, bmi.biBitCount))

        End If
        p = (p * 4) + bmi.biSize + bmpptr.ToInt64()

        Dim pixptr As New System.IntPtr(p)

        Return pixptr
    End Function


    Private Function SaveScanToFile(ByVal picname As String, ByVal bminfo As IntPtr, ByVal pixdat As IntPtr) As Boolean

        On Error Resume Next


        sd.FileName = picname
        sd.Title = "حفظ صورة..."

        sd.Filter = "Bitmap file (*.bmp)|*.bmp|TIFF file (*.tif)|*.tif|JPEG file (*.jpg)|*.jpg|" + _
                        "PNG file (*.png)|*.png|GIF file (*.gif)|*.gif|" + _
                        "All files (*.*)|*.*"

        sd.FilterIndex = 1

        ' Cancelling the dialog saves nothing and returns False.
        If sd.ShowDialog() <> DialogResult.OK Then Return False

        Dim myCodecClsID As Guid
        ' When no encoder CLSID is found for the chosen name, the extension is shown and nothing
        ' is written.
        If Not (GetCodecClsid(sd.FileName, myCodecClsID)) Then
            MessageBox.Show("تنسيق الصورة غير معروف" + Path.GetExtension(sd.FileName), "Image Codec", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim gdipImage As IntPtr = IntPtr.Zero
        Dim status As Int32 = GdipCreateBitmapFromGdiDib(bminfo, pixdat, gdipImage)


        If status <> 0 Or gdipImage.Equals(IntPtr.Zero) Then Return False
        status = GdipSaveImageToFile(gdipImage, sd.FileName, myCodecClsID, IntPtr.Zero)
        GdipDisposeImage(gdipImage)
        ' Scan is cleared only after a successful save.
        If status = 0 Then Scan = False
        ' Loading through a MemoryStream means the Image does not keep the saved file open.
        Me.PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sd.FileName)))
        Return (status = 0)
    End Function

    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        On Error Resume Next
        ' The HDC must be released before e.Graphics is used again.
        Dim hdc As IntPtr = e.Graphics.GetHdc()
        SetDIBitsToDevice( _
            hdc, 0, 0, _
            bmprect.Width, bmprect.Height, _
            0, 0, 0, bmprect.Height, _
            pixptr, bmpptr, 0)


        e.Graphics.ReleaseHdc(hdc)
        ' SaveScanToDatabase runs on every repaint of the picture box.
        Call SaveScanToDatabase(Me.Text, bmpptr, pixptr, PictureBox1, Me)

    End Sub

    Private Sub frmVelrivioScanner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

    End Sub

    Private Sub ButtonXP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP3.Click
        On Error Resume Next
        ' The scan session is ended and the source closed before the save dialog opens.
        Call EndingScan()
        Call tw.CloseSrc()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call SaveScanToFile(Me.Text, bmpptr, pixptr)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub ButtonXP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP1.Click
        On Error Resume Next
        ' Scan is set, f is shown, and then this form closes.
        Scan = True
        f.Show()
        Me.Close()
    End Sub

End Class

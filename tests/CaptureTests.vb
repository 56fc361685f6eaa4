Imports System.IO

''' <summary>
''' Drives the scanner and camera windows reached from the data screen through their buttons, then
''' checks the files, pictures and stored rows they leave. The constructor calls Fresh, so each test
''' starts with no window, database or PHOTOS folder, and the environment variables point at the
''' generated Page and Frame images. Scanner and Acquire are the usual opening. AssertSaveStores
''' checks that a capture reaches the database through Add and Save.
''' </summary>
Public Class CaptureTests
    Public Sub New()
        Fresh()
    End Sub

    ' The data screen opens the scanner window and hides itself.
    Private Function Scanner(ByVal screen As Global.frmMain) As frmVelrivioScanner
        ' OpenForm expects exactly one scanner window, so a second one would make Single throw.
        screen.ButtonXP1.PerformClick()
        Assert.False(screen.Visible)
        Return OpenForm(Of frmVelrivioScanner)()
    End Function

    Private Sub Acquire(ByVal window As frmVelrivioScanner)
        window.ButtonXP2.PerformClick()
        ' PassMessage answers only when the message loop delivers a message after Acquire, so the
        ' loop must run; it stops once the window is enabled, or after ten seconds.
        RunUntil(Function() window.Enabled)
    End Sub

    ' The capture window showed the data screen again, whose Add then Save stores the capture.
    Private Sub AssertSaveStores(ByVal screen As Global.frmMain, ByVal captured As Byte())
        Assert.True(screen.Visible)
        screen.AddButton.PerformClick()
        screen.SaveButton.PerformClick()
        ' Stored orders by SCAN1, so on an empty table the first saved row is Rows(0).
        Assert.Equal(captured, Stored().Rows(0)("SCAN3"))
        ' The next record, with no new capture, is saved with no picture.
        screen.AddButton.PerformClick()
        screen.SaveButton.PerformClick()
        Assert.True(Stored().Rows(1).IsNull("SCAN3"))
    End Sub

    <Fact>
    Public Sub AcquireShowsThePageAndWritesTheCapture()
        Dim window As frmVelrivioScanner = Scanner(Start())
        Acquire(window)
        ' The photo is written after the transfer in the message loop, so the test waits for it
        ' rather than checking at once.
        RunUntil(Function() File.Exists(Photo))
        Using image As Image = Image.FromFile(Photo)
            Assert.Equal(New Size(60, 40), image.Size)
            ' The page arrives upright: its white mark stays in the top left corner.
            Assert.True(CType(image, Bitmap).GetPixel(2, 2).GetBrightness() > 0.9)
            ' TransferPictures writes rows bottom-up for the DIB. Unflipped, the 8 by 8 white mark
            ' of the 40-pixel-high page would cover rows 32 to 39, making (2, 37) bright.
            Assert.True(CType(image, Bitmap).GetPixel(2, 37).GetBrightness() < 0.5)
        End Using
        Assert.Equal(New Size(60, 40), window.PictureBox1.Image.Size)
        Assert.True(Scan)
    End Sub

    <Fact>
    Public Sub AFailedAcquireLeavesTheWindowEnabledAndWritesNothing()
        ' With no file at this path, PassMessage returns Failure instead of TransferReady.
        Environment.SetEnvironmentVariable("BRADAVIA_SCANNER_PAGE", Path.Combine(Folder, "no-page.png"))
        Dim window As frmVelrivioScanner = Scanner(Start())
        Acquire(window)
        Assert.True(window.Enabled)
        Assert.False(File.Exists(Photo))
    End Sub

    <Fact>
    Public Sub TheScanIsSavedInTheChosenFormatUnlessItIsUnknown()
        Dim window As frmVelrivioScanner = Scanner(Start())
        Acquire(window)
        Dim saved As String = Path.Combine(Path.GetTempPath(), "bradavia-scan.png")
        ' The fixed temp name is deleted first so that a file left by an earlier run cannot pass.
        File.Delete(saved)
        Answer(saved)
        window.ButtonXP3.PerformClick()
        Using image As Image = Image.FromFile(saved)
            Assert.Equal(Imaging.ImageFormat.Png, image.RawFormat)
            ' (30, 30) lies outside the white mark, so it must keep Navy exactly, which the
            ' lossless PNG format allows.
            Assert.Equal(Color.Navy.ToArgb(), CType(image, Bitmap).GetPixel(30, 30).ToArgb())
        End Using
        AssertUnknownFormatIsRefused(window.ButtonXP3)
    End Sub

    <Fact>
    Public Sub TheScanGoesToTheSameDataScreenWhoseSaveStoresIt()
        Dim screen As Global.frmMain = Start()
        Dim window As frmVelrivioScanner = Scanner(screen)
        Acquire(window)
        RunUntil(Function() File.Exists(Photo))
        Dim scanned As Byte() = File.ReadAllBytes(Photo)
        window.ButtonXP1.PerformClick()
        ' Closing the scanner window must show again the data screen that Scanner found hidden.
        Assert.True(window.IsDisposed)
        AssertSaveStores(screen, scanned)
    End Sub

    <Fact>
    Public Sub TheCameraFrameGoesToTheSameDataScreenWhoseSaveStoresIt()
        Dim screen As Global.frmMain = Start()
        screen.ButtonXP6.PerformClick()
        Dim window As frmVelrivioCamera = OpenForm(Of frmVelrivioCamera)()
        window.ButtonXP2.PerformClick()
        Assert.Equal(New Size(50, 30), window.PictureBox1.Image.Size)
        ' The camera's photo exists as soon as the click returns, so no message loop is run here.
        Dim captured As Byte() = File.ReadAllBytes(Photo)
        window.ButtonXP1.PerformClick()
        AssertSaveStores(screen, captured)
    End Sub

    <Fact>
    Public Sub WithNoFrameTheCameraSaysSoAndCapturesNothing()
        Environment.SetEnvironmentVariable("BRADAVIA_CAMERA_FRAME", Path.Combine(Folder, "no-frame.png"))
        Start().ButtonXP6.PerformClick()
        Answer(DialogResult.OK)
        OpenForm(Of frmVelrivioCamera).ButtonXP2.PerformClick()
        Assert.Equal("الكاميرا", LastDialog)
        Assert.False(File.Exists(Photo))
    End Sub

    <Fact>
    Public Sub GetCodecClsidFindsTheEncoderByExtension()
        Dim clsid As Guid
        ' Upper-case ".PNG" still matches, so the extension lookup ignores case. An unknown
        ' extension returns False.
        Assert.True(GetCodecClsid("scan.PNG", clsid))
        Assert.Equal(Imaging.ImageCodecInfo.GetImageEncoders().Single(Function(codec) codec.FormatID = Imaging.ImageFormat.Png.Guid).Clsid, clsid)
        Assert.False(GetCodecClsid("scan.xyz", clsid))
    End Sub
End Class

Imports System.IO

''' <summary>
''' Checks the data screen's record handling through its buttons: browsing, adding, saving,
''' cancelling, deleting, editing, picking and saving a picture, printing and closing. Each test
''' begins from Fresh. Seeded stores three rows and reopens the screen, so the rows are read back
''' from the database. The label, text boxes and picture box are compared with Stored, which reads
''' the table directly in serial order, so each check covers both what is shown and what was
''' written. Answer must be called before the click that opens a modal dialog, since its timer acts
''' while that dialog runs.
''' </summary>
Public Class DataScreenTests
    Public Sub New()
        Fresh()
    End Sub

    Private Function Seeded() As Global.frmMain
        Dim screen As Global.frmMain = Start()
        ' Rows go in as serials 3, 1, 2, so the tests show the screen orders rows by serial and
        ' not by insertion. Only serial 3 gets a picture, the 60 by 40 Page.
        Seed(screen, 3, "C", Page)
        Seed(screen, 1, "A")
        Seed(screen, 2, "B")
        ' A new screen loads what was stored, not what the first one still held.
        screen.Dispose()
        Return Start()
    End Function

    <Fact>
    Public Sub StartShowsTheFirstRowBySerial()
        Dim screen As Global.frmMain = Seeded()
        ' The label gives the shown position, then the row count.
        Assert.Equal("1 من 3", screen.RecordLabel.Text)
        Assert.Equal("1", screen.TextBox1.Text)
        Assert.Equal("A", screen.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub BrowseMovesThroughTheRows()
        Dim screen As Global.frmMain = Seeded()
        screen.NextButton.PerformClick()
        Assert.Equal("2 من 3", screen.RecordLabel.Text)
        Assert.Equal("B", screen.TextBox2.Text)
        screen.LastButton.PerformClick()
        Assert.Equal("C", screen.TextBox2.Text)
        ' The 60 by 40 size is Page's, seeded only on serial 3.
        Assert.Equal(New Size(60, 40), screen.PictureBox1.Image.Size)
        ' Row 2 and a new row have no picture: the one shown before must not stay.
        screen.PreviousButton.PerformClick()
        Assert.Equal("2", screen.TextBox1.Text)
        Assert.Null(screen.PictureBox1.Image)
        screen.FirstButton.PerformClick()
        Assert.Equal("1", screen.TextBox1.Text)
        screen.AddButton.PerformClick()
        Assert.Null(screen.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub OnlyTheWaysThatLeadSomewhereAreEnabled()
        Dim screen As Global.frmMain = Seeded()
        Assert.False(screen.FirstButton.Enabled OrElse screen.PreviousButton.Enabled)
        Assert.True(screen.NextButton.Enabled AndAlso screen.LastButton.Enabled)
        screen.LastButton.PerformClick()
        Assert.True(screen.FirstButton.Enabled AndAlso screen.PreviousButton.Enabled)
        Assert.False(screen.NextButton.Enabled OrElse screen.LastButton.Enabled)
    End Sub

    <Fact>
    Public Sub AddProposesTheNextSerial()
        Dim screen As Global.frmMain = Start()
        screen.AddButton.PerformClick()
        ' On an empty table the proposed serial is 1.
        Assert.Equal("1", screen.TextBox1.Text)
        screen.ButtonCancel.PerformClick()
        ' The row count is above the last serial.
        Seed(screen, 0, "A")
        Seed(screen, 1, "B")
        screen.AddButton.PerformClick()
        ' Serials 0 and 1 give a row count of 2 and a highest serial of 1. The proposal 3 is the
        ' larger of the two plus one.
        Assert.Equal("3", screen.TextBox1.Text)
        screen.ButtonCancel.PerformClick()
        ' The last serial is above the row count, and the first row is the one shown.
        Seed(screen, 5, "C")
        screen.FirstButton.PerformClick()
        screen.AddButton.PerformClick()
        ' Serials 0, 1 and 5 give a count of 3 and a highest serial of 5, so the proposal is 6,
        ' even with the first row shown.
        Assert.Equal("6", screen.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AddThenSaveStoresThePickedPicture()
        Dim screen As Global.frmMain = Start()
        screen.AddButton.PerformClick()
        screen.TextBox2.Text = "A"
        ' The file picked in the dialog that ButtonXP5 opens becomes myFile, so Save stores Page's
        ' bytes.
        Answer(Page)
        screen.ButtonXP5.PerformClick()
        screen.SaveButton.PerformClick()
        Dim row As DataRow = Stored().Rows.Cast(Of DataRow).Single()
        Assert.Equal(1L, row("SCAN1"))
        Assert.Equal("A", row("SCAN2"))
        Assert.Equal(File.ReadAllBytes(Page), row("SCAN3"))
        Assert.Equal("1 من 1", screen.RecordLabel.Text)
        ' Save clears myFile, so the next record does not reuse the picked file.
        Assert.Equal("", myFile)
        ' A serial already in the table saves nothing, and the user is told.
        screen.AddButton.PerformClick()
        screen.TextBox1.Text = "1"
        ' OK closes the message about the duplicate serial; its caption is checked below.
        Answer(DialogResult.OK)
        screen.SaveButton.PerformClick()
        Assert.Equal("حفظ بيانات", LastDialog)
        Assert.Equal(1, Stored().Rows.Count)
    End Sub

    <Fact>
    Public Sub SaveWithoutAPictureStoresNone()
        Seed(Start(), 1, "A")
        ' Seed passes an empty myFile, and SCAN3 is stored as NULL rather than as empty bytes.
        Assert.True(Stored().Rows(0).IsNull("SCAN3"))
    End Sub

    <Fact>
    Public Sub CancelDropsTheNewRow()
        Dim screen As Global.frmMain = Seeded()
        screen.AddButton.PerformClick()
        screen.ButtonCancel.PerformClick()
        ' Cancel returns to the last row, serial 3, and writes nothing.
        Assert.Equal("3 من 3", screen.RecordLabel.Text)
        Assert.Equal("3", screen.TextBox1.Text)
        Assert.Equal(3, Stored().Rows.Count)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheShownRowOnlyWhenConfirmed()
        Dim screen As Global.frmMain = Seeded()
        screen.NextButton.PerformClick()
        ' Each click that opens the confirmation needs its own Answer. No leaves all three rows.
        Answer(DialogResult.No)
        screen.DeleteButton.PerformClick()
        Assert.Equal(3, Stored().Rows.Count)
        screen.NextButton.PerformClick()
        Answer(DialogResult.Yes)
        screen.DeleteButton.PerformClick()
        ' Serial 2 is the row removed, and the label then shows the first of the two left.
        Assert.Equal({1L, 3L}, Stored().Rows.Cast(Of DataRow).Select(Function(row) CLng(row("SCAN1"))))
        Assert.Equal("1 من 2", screen.RecordLabel.Text)
    End Sub

    <Fact>
    Public Sub DeleteAllEmptiesTheTableAndTheFields()
        Dim screen As Global.frmMain = Seeded()
        ' No Answer is armed here, so emptying the table must not wait on a modal dialog.
        screen.ButtonXP2.PerformClick()
        Assert.Equal(0, Stored().Rows.Count)
        Assert.Equal("0 من 0", screen.RecordLabel.Text)
        Assert.Equal("", screen.TextBox1.Text)
        Assert.Null(screen.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub EditChangesTheNameOrThePicture()
        Dim screen As Global.frmMain = Seeded()
        screen.NextButton.PerformClick()
        ' With no captured picture there is nothing to store, and the user is told.
        Answer(DialogResult.OK)
        screen.ButtonXP3.PerformClick()
        Assert.Equal("تعديل بيانات", LastDialog)
        ' With RadioButton5 the edit writes the name, and the shown serial stays 2.
        screen.RadioButton5.Checked = True
        screen.TextBox2.Text = "B2"
        screen.ButtonXP3.PerformClick()
        ' Rows(1) is serial 2 because Stored orders by serial.
        Assert.Equal("B2", Stored().Rows(1)("SCAN2"))
        Assert.Equal("2", screen.TextBox1.Text)
        ' A picture from the file picked with "...".
        Answer(Frame)
        screen.ButtonXP5.PerformClick()
        ' With RadioButton4 the edit stores the bytes of the picked file unchanged.
        screen.RadioButton4.Checked = True
        screen.ButtonXP3.PerformClick()
        Assert.Equal(File.ReadAllBytes(Frame), Stored().Rows(1)("SCAN3"))
        ' The current captured picture.
        screen.ButtonXP6.PerformClick()
        OpenForm(Of frmVelrivioCamera).ButtonXP2.PerformClick()
        Dim captured As Byte() = File.ReadAllBytes(Photo)
        OpenForm(Of frmVelrivioCamera).ButtonXP1.PerformClick()
        screen.ButtonXP3.PerformClick()
        ' The capture lands on Rows(0), so after the camera window the edit applies to serial 1,
        ' not serial 2.
        Assert.Equal(captured, Stored().Rows(0)("SCAN3"))
    End Sub

    <Fact>
    Public Sub PickShowsThePictureAndMakesItTheOneToSave()
        Dim screen As Global.frmMain = Start()
        ' Scan is set as if a capture had already been made.
        Scan = True
        ' A cancelled pick leaves the capture as the picture to save.
        Answer(DialogResult.Cancel)
        screen.ButtonXP5.PerformClick()
        Assert.True(Scan)
        Assert.Equal("", myFile)
        Answer(Frame)
        screen.ButtonXP5.PerformClick()
        ' A completed pick clears Scan and records the file, so the picked file, not the capture,
        ' is what a save would store.
        Assert.False(Scan)
        Assert.Equal(Frame, myFile)
        Assert.Equal(New Size(50, 30), screen.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub TheShownPictureIsSavedInTheChosenFormatUnlessItIsUnknown()
        Dim screen As Global.frmMain = Seeded()
        ' The last row is serial 3, the only one with a picture.
        screen.LastButton.PerformClick()
        Dim saved As String = Path.Combine(Path.GetTempPath(), "bradavia-saved.png")
        File.Delete(saved)
        Answer(saved)
        screen.ButtonXP4.PerformClick()
        Using image As Image = Image.FromFile(saved)
            Assert.Equal(Imaging.ImageFormat.Png, image.RawFormat)
            ' The PNG keeps the 60 by 40 size of the stored picture.
            Assert.Equal(New Size(60, 40), image.Size)
        End Using
        AssertUnknownFormatIsRefused(screen.ButtonXP4)
    End Sub

    <Fact>
    Public Sub PrintShowsTheChosenReportWithTheChosenRows()
        Dim screen As Global.frmMain = Seeded()
        screen.RadioButton1.Checked = True
        screen.PrintButton.PerformClick()
        Dim report As rptVelrivioScanner = OpenForm(Of frmPRINT).CrystalReportViewer1.ReportSource
        ' With RadioButton1 only the shown row, serial 1, reaches the report.
        Assert.Equal({1}, report.DataSource.Tables("TScanner").Rows.Cast(Of BradaViaDS.TScannerRow).Select(Function(row) row.SCAN1))
        ' OpenForm needs exactly one print window, so this one is disposed before printing again.
        OpenForm(Of frmPRINT).Dispose()
        screen.RadioButton2.Checked = True
        ' RadioButton2 takes all three rows, and combo index 1 selects the camera report instead
        ' of the scanner one.
        screen.ComboBox1.SelectedIndex = 1
        screen.PrintButton.PerformClick()
        Dim camera As rptVelrivioCamera = OpenForm(Of frmPRINT).CrystalReportViewer1.ReportSource
        Assert.Equal(3, camera.DataSource.Tables("TScanner").Rows.Count)
    End Sub

    <Fact>
    Public Sub ClosingDeletesPhotosAndEndsTheProgram()
        Dim screen As Global.frmMain = Start()
        screen.ButtonXP6.PerformClick()
        OpenForm(Of frmVelrivioCamera).ButtonXP2.PerformClick()
        Assert.True(File.Exists(Photo))
        screen.Close()
        ' Closing removes the whole PHOTOS folder, not only the photo.
        Assert.False(Directory.Exists(Path.GetDirectoryName(Photo)))
        Assert.Empty(Application.OpenForms)
        ' What is left of the ending is the quit message for this thread's loop.
        RunUntil(Function() True)
    End Sub
End Class

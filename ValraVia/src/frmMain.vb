' Browses, adds, edits, deletes and prints rows of the TScanner table, each holding SCAN1, SCAN2
' and a picture in SCAN3. frmMain_Load fills ds from the connection cnn in SCAN1 order and binds
' BS to it. The navigation buttons move BS.Position, and RecordCount then sets the counter and
' buttons and calls DISPLAYRECORD to show that row. Insert, update and delete each run their own
' OleDb command on cnn, then frmMain_Load runs again so the form shows the table as stored.
' Pictures come from PHOTOS\BradaVia.jpg when Scan is True, or else from the path kept in myFile.
Imports System.Drawing
Imports System.IO
Imports System.Data.OleDb
Imports System.Data
Imports System.Drawing.Imaging
Public Class frmMain
    ''' <summary>
    ''' Holds the single "TScanner" table; frmMain_Load clears and refills it on every reload.
    ''' </summary>
    Private ds As New DataSet
    ''' <summary>
    ''' Position source for all navigation; its DataSource and DataMember are set on each reload.
    ''' </summary>
    Private WithEvents BS As New BindingSource
    ''' <summary>
    ''' File whose bytes ButtonXP3 writes into SCAN3.
    ''' </summary>
    Private sFile As String
    ''' <summary>
    ''' Lets ButtonXP3 return to the same record after its reload.
    ''' </summary>
    Private savedPosition As Integer

    ''' <summary>
    ''' Refreshes the counter and navigation buttons from BS, then shows the current row.
    ''' </summary>
    Private Sub RecordCount()
        On Error Resume Next
        Dim ToMoveBack As Boolean = False
        Dim ToMoveNext As Boolean = False
        Dim i, k As Integer

        i = BS.Count
        k = BS.Position + 1
        ' Position is zero-based, so with 5 rows and position 0 the label reads "1 من 5".
        RecordLabel.Text = k.ToString + " من " + i.ToString

        If BS.Position > 0 Then
            ToMoveBack = True
        End If

        ' Next and Last stay enabled only while a later row exists; on the last row, or with an
        ' empty table, both are disabled.
        If BS.Position < ds.Tables("TScanner").Rows.Count - 1 Then
            ToMoveNext = True
        End If
        FirstButton.Enabled = ToMoveBack
        PreviousButton.Enabled = ToMoveBack
        NextButton.Enabled = ToMoveNext
        LastButton.Enabled = ToMoveNext
        DISPLAYRECORD()

    End Sub
    ''' <summary>
    ''' Copies the row at BS.Position into the text boxes and binds the picture to SCAN3.
    ''' </summary>
    Private Sub DISPLAYRECORD()
        On Error Resume Next
        With Me
            ' The table is indexed with BS.Position, which matches the bound row only while the
            ' table order equals BS's order; both come from the same SCAN1-ordered fill.
            .TextBox1.Text = ds.Tables("TScanner").Rows(BS.Position).Item("SCAN1").ToString
            .TextBox2.Text = ds.Tables("TScanner").Rows(BS.Position).Item("SCAN2").ToString
            ' The True argument turns on formatting, which lets the stored bytes of SCAN3 be shown
            ' as an Image.
            .PictureBox1.DataBindings.Add(New Binding("Image", BS, "SCAN3", True))
            ' Mono's binding throws on a row with no picture and keeps the old one: cleared here.
            If IsDBNull(ds.Tables("TScanner").Rows(BS.Position).Item("SCAN3")) Then .PictureBox1.Image = Nothing
        End With
    End Sub
    Private Sub FirstButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstButton.Click
        On Error Resume Next
        BS.Position = 0
        RecordCount()

    End Sub

    Private Sub PreviousButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviousButton.Click
        On Error Resume Next
        ' Going below 0 is not reached in use, since Previous is disabled at position 0 by
        ' RecordCount.
        BS.Position = BS.Position - 1
        RecordCount()

    End Sub

    Private Sub NextButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextButton.Click
        On Error Resume Next
        BS.Position = BS.Position + 1
        RecordCount()

    End Sub

    Private Sub LastButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastButton.Click
        On Error Resume Next
        BS.Position = BS.Count - 1
        RecordCount()

    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        On Error Resume Next
        ' Drops an uncommitted row, such as one started by AddButton, before the counter is
        ' redrawn.
        BS.CancelEdit()
        RecordCount()

    End Sub

    Private Sub DeleteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        On Error Resume Next
        ' Only Yes deletes; the form reloads afterwards whichever button is chosen.
        If MessageBox.Show(" سيتم حذف السجل الحالى", "حذف بيانات",
                       MessageBoxButtons.YesNo,
                       MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1,
                       MessageBoxOptions.RtlReading) = DialogResult.Yes Then
            cmd.Connection = cnn
            ' Every row whose SCAN1 equals the shown serial is removed, not only the current one.
            cmd.CommandText = "delete from TScanner where SCAN1=@SCAN1"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@SCAN1", TextBox1.Text)
            cnn.Open()
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            PictureBox1.Image = Nothing
            RecordCount()
            cnn.Close()
        End If
        frmMain_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Fills a BradaViaDS with either the current record or the whole table, then opens frmPRINT
    ''' with the report picked in ComboBox1.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        On Error Resume Next
        Dim r As New rptVelrivioScanner
        Dim r2 As New rptVelrivioCamera
        Dim PrintDS As New BradaViaDS
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim DA As OleDbDataAdapter = New OleDbDataAdapter
        Dim FRM As New frmPRINT

        cmd.Connection = cnn
        ' RadioButton1 limits printing to the shown serial; RadioButton2 prints every row.
        If RadioButton1.Checked = True Then
            cmd.CommandText = "select * from TScanner  where SCAN1=@SCAN1"
            cmd.Parameters.AddWithValue("@SCAN1", TextBox1.Text)
        Else
            If RadioButton2.Checked = True Then
                cmd.CommandText = "select * from TScanner "
            End If
        End If
        DA.SelectCommand = cmd

        ' The table name must be "TScanner" so the reports find the rows in PrintDS.
        DA.Fill(PrintDS, "TScanner")
        ' Both reports get the data; only the one matching ComboBox1's text is shown.
        r.SetDataSource(PrintDS)
        r2.SetDataSource(PrintDS)
        If ComboBox1.Text = "تقرير الاسكانر" Then
            FRM.CrystalReportViewer1.ReportSource = r
        Else
            If ComboBox1.Text = "تقرير الكاميرا" Then
                FRM.CrystalReportViewer1.ReportSource = r2
            End If
        End If
        ' The viewer opens without blocking, so this form stays usable.
        FRM.Show()
        DA.Dispose()
    End Sub

    ''' <summary>
    ''' Inserts a new row from the text boxes with the bytes of file Fil as its picture.
    ''' </summary>
    Private Sub SaveDatabase(ByVal Fil As String)
        On Error Resume Next
        Dim sqlstr As String
        Dim sqlstr2 As String
        sqlstr = "insert into TScanner (SCAN1,SCAN2,SCAN3) values(@SCAN1,@SCAN2,@SCAN3)"
        sqlstr2 = "insert into TScanner (SCAN1,SCAN2) values(@SCAN1,@SCAN2)"
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim stream As FileStream = New FileStream(Fil, FileMode.Open, FileAccess.Read)
        Dim reader As BinaryReader = New BinaryReader(stream)
        ' The array is sized to the whole file so the picture is stored complete; a 10,000-byte
        ' file gives indices 0 to 9999.
        Dim bytedata(0 To stream.Length - 1) As Byte
        reader.Read(bytedata, 0, stream.Length)
        stream.Close()
        ' An empty Fil makes the file steps above fail and be skipped, and the row is inserted
        ' without a picture.
        If Fil = "" Then
            With cmd
                .CommandType = CommandType.Text
                .Connection = cnn
                .Parameters.AddWithValue("@SCAN1", TextBox1.Text)
                .Parameters.AddWithValue("@SCAN2", TextBox2.Text)
                .CommandText = sqlstr2
            End With
        Else
            With cmd
                .CommandType = CommandType.Text
                .Connection = cnn
                .Parameters.AddWithValue("@SCAN1", TextBox1.Text)
                .Parameters.AddWithValue("@SCAN2", TextBox2.Text)
                ' OleDb parameters bind by position, not by name, so they are added in the same
                ' order as the placeholders in sqlstr.
                .Parameters.Add("@SCAN3", OleDbType.LongVarBinary).Value = bytedata
                .CommandText = sqlstr
            End With
        End If
        ' Opening an already open connection raises an error, so it is closed first.
        If cnn.State = ConnectionState.Open Then
            cnn.Close()
        End If
        cnn.Open()
        Err.Clear()
        cmd.ExecuteNonQuery()
        ' A failed insert, such as a serial already in the table, saves nothing: the user is told.
        If Err.Number <> 0 Then MessageBox.Show(Err.Description, "حفظ بيانات", MessageBoxButtons.OK, MessageBoxIcon.Error)
        cnn.Close()
        RecordCount()
    End Sub

    ''' <summary>
    ''' Starts a new row and proposes a serial one above both the row count and the last serial.
    ''' </summary>
    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Dim i, j As Double
        ' Taken before AddNew, so it counts only the stored rows.
        i = BS.Count
        On Error Resume Next
        ' Moving to the last record puts the highest serial in TextBox1, which j then reads.
        LastButton_Click(sender, e)
        j = Val(TextBox1.Text)
        BS.EndEdit()
        BS.AddNew()
        ' Under Mono, AddNew leaves the position where it was; CancelEdit works on the current row.
        BS.Position = BS.Count - 1
        ' Mono's binding keeps the last row's picture for the new row, which has none.
        PictureBox1.Image = Nothing
        ' With 5 rows and last serial 12, i is 5 and j is 12, giving 13; with last serial 3 the
        ' result is 6; an empty table starts at 1.
        If i = 0 Then
            TextBox1.Text = 1
        ElseIf i >= j Then

            TextBox1.Text = Val(i) + 1
        Else
            TextBox1.Text = Val(j) + 1
        End If
        TextBox1.Focus()
        TextBox2.Text = ""

    End Sub

    ''' <summary>
    ''' Deletes the PHOTOS folder of captured images and ends the whole application when this form
    ''' closes.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono, the Application.Exit below raises FormClosing here again: nothing is left to do.
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        If System.IO.Directory.Exists(Application.StartupPath & "\PHOTOS") Then
            System.IO.Directory.Delete(Application.StartupPath & "\PHOTOS", True)
        End If
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Reloads the table and resets the controls; most handlers call it to refresh after a change.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        ' RadioButton3 makes ButtonXP3 take its picture from the captured BradaVia.jpg by default.
        RadioButton3.Checked = True
        ComboBox1.SelectedIndex = 0
        ' This form reloads itself after every save, update, delete and before opening a capture
        ' form, so PHOTOS and its BradaVia.jpg are wiped each time; a captured image survives only
        ' until the next reload.
        If System.IO.Directory.Exists(Application.StartupPath & "\PHOTOS") Then
            System.IO.Directory.Delete(Application.StartupPath & "\PHOTOS", True)
        End If

        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        cnn.ConnectionString = constring1
        ' Checks are turned off during the fill and back on after it, so the rows are validated
        ' once the load is complete.
        ds.EnforceConstraints = False
        Dim stsel1 As String
        cnn.Open()

        stsel1 = "SELECT * FROM TScanner ORDER BY SCAN1"
        adapt = New OleDbDataAdapter(stsel1, cnn)

        ' Clearing first keeps repeated reloads from adding the rows again.
        ds.Clear()
        adapt.Fill(ds, "TScanner")

        BS.DataSource = ds
        BS.DataMember = "TScanner"

        ds.EnforceConstraints = True
        adapt.Dispose()
        cnn.Close()
        RecordCount()
    End Sub


    ''' <summary>
    ''' Refreshes, then hands over to the scanner form and hides this one.
    ''' </summary>
    Private Sub ButtonXP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP1.Click
        On Error Resume Next
        frmMain_Load(sender, e)
        Dim frm As New frmVelrivioScanner
        frm.Show()
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Saves the shown picture to a file in the format chosen by its extension.
    ''' </summary>
    Private Sub ButtonXP4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP4.Click
        On Error Resume Next
        Dim img As Image
        Clipboard.Clear()
        Dim renc As Guid
        sd.Title = "...حفظ صورة"
        sd.Filter = "Bitmap file (*.bmp)|*.bmp|TIFF file (*.tif)|*.tif|JPEG file (*.jpg)|*.jpg|PNG file (*.png)|*.png|GIF file (*.gif)|*.gif|All files (*.*)|*.*"
        sd.FilterIndex = 1
        If sd.ShowDialog = DialogResult.OK Then
            ' GetCodecClsid fills renc with the encoder to use and returns False for an extension
            ' it does not know.
            If Not GetCodecClsid(sd.FileName, renc) Then

                MessageBox.Show("تنسيق الصورة غير معروف" & System.IO.Path.GetExtension(sd.FileName), "Image Codec", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Me.Cursor = Cursors.WaitCursor
                Clipboard.SetImage(PictureBox1.Image)
                If Clipboard.ContainsImage Then
                    ' Mono's clipboard gives no image back, so the shown image itself is saved.
                    img = PictureBox1.Image
                    If Len(sd.FileName) > 0 Then
                        ' Scan and myFile are touched during the save, and myFile is emptied again
                        ' once it ends.
                        Scan = False
                        myFile = sd.FileName
                        ' The image is written in the format of the chosen extension.
                        For Each codec As ImageCodecInfo In ImageCodecInfo.GetImageEncoders()
                            If codec.Clsid = renc Then img.Save(sd.FileName, codec, Nothing)
                        Next
                    End If
                    Me.Cursor = Cursors.Default
                    myFile = ""
                Else
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an image file, shows it, and keeps its path in myFile for SaveButton.
    ''' </summary>
    Private Sub ButtonXP5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP5.Click
        On Error Resume Next
        OpenFileDialog1.Filter = "JPEG Files (*.jpg)|*.jpg|Image Files (*.bmp) | *.bmp|AllFiles (*.*)|*.*"
        With OpenFileDialog1
            .FilterIndex = 1
            .CheckFileExists = True
            .CheckPathExists = True
            .ValidateNames = True
            .DereferenceLinks = True
            .RestoreDirectory = True
            .Title = "اختيار صورة شخصية"
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            If Len(.FileName) > 0 Then
                ' Scan is set to False so SaveButton stores this file rather than the captured
                ' one.
                Scan = False
                PictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
                myFile = .FileName
            End If
        End With
    End Sub


    ''' <summary>
    ''' Stores the new record with its picture, reloads, and moves to the record with the highest
    ''' SCAN1.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Me.Cursor = Cursors.WaitCursor
        On Error Resume Next
        ' Scan selects the source: the captured BradaVia.jpg, or the path ButtonXP5 stored in
        ' myFile.
        If Scan = True Then
            ' Read through a copy, so that the file is not held open and the reload can delete PHOTOS.
            PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath & "\PHOTOS\BradaVia.jpg")))
            SaveDatabase(Application.StartupPath & "\PHOTOS\BradaVia.jpg")
        Else
            SaveDatabase(myFile)

        End If
        frmMain_Load(sender, e)
        ' After the reload, Last goes to the end of the SCAN1 order, where the serial proposed by
        ' AddButton is placed.
        LastButton_Click(sender, e)
        Me.Cursor = Cursors.Default
        ' The picture source is cleared so that a later save cannot reuse this image.
        myimage = ""
        myFile = ""
        Scan = False
    End Sub

    ''' <summary>
    ''' Refreshes, then hands over to the camera form and hides this one.
    ''' </summary>
    Private Sub ButtonXP6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP6.Click
        On Error Resume Next
        frmMain_Load(sender, e)
        Dim frm As New frmVelrivioCamera
        frm.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Calls NEWFILE on TScanner, then reloads so the form shows the table in its new state.
    ''' </summary>
    Private Sub ButtonXP2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP2.Click
        On Error Resume Next
        NEWFILE("TScanner")
        frmMain_Load(sender, e)
        CLEARDATA1(Me)

    End Sub

    ''' <summary>
    ''' Updates the current record's picture, or with RadioButton5 its text fields, matched by
    ''' SCAN1.
    ''' </summary>
    Private Sub ButtonXP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP3.Click
        On Error Resume Next
        Dim sqlstr1 As String
        savedPosition = BS.Position

        sqlstr1 = " Update TScanner SET  SCAN3 = @SCAN3 WHERE SCAN1 =@SCAN1"
        Dim cmd As OleDbCommand = New OleDbCommand
        ' RadioButton3 uses the captured image and RadioButton4 the file last picked in
        ' ButtonXP5's dialog.
        If RadioButton3.Checked = True Then
            sFile = Application.StartupPath & "\PHOTOS\BradaVia.jpg"
        ElseIf RadioButton4.Checked = True Then
            sFile = OpenFileDialog1.FileName
        End If

        Dim stream As FileStream = New FileStream(sFile, FileMode.Open, FileAccess.Read)
        Dim reader As BinaryReader = New BinaryReader(stream)
        Dim bytedata(0 To stream.Length - 1) As Byte
        reader.Read(bytedata, 0, stream.Length)
        stream.Close()
        With cmd
            .CommandType = CommandType.Text
            .Connection = cnn
            ' Parameters are added in the order SCAN3 then SCAN1, matching the placeholders of
            ' sqlstr1, because OleDb binds them by position.
            .Parameters.Add("@SCAN3", OleDbType.LongVarBinary).Value = bytedata
            .Parameters.AddWithValue("@SCAN1", TextBox1.Text)
            .CommandText = sqlstr1
        End With

        ' RadioButton5 replaces the picture update with a text update; both SCAN1 values come from
        ' TextBox1, so the serial itself is left unchanged.
        If RadioButton5.Checked = True Then
            With cmd
                .CommandType = CommandType.Text
                .Connection = cnn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SCAN1", TextBox1.Text)
                .Parameters.AddWithValue("@SCAN2", TextBox2.Text)
                .Parameters.AddWithValue("@OLDSCAN1", TextBox1.Text)
                .CommandText = "update TScanner set SCAN1=@SCAN1,SCAN2=@SCAN2 where SCAN1=@OLDSCAN1"
            End With
        End If

        If cnn.State = ConnectionState.Open Then
            cnn.Close()
        End If
        cnn.Open()
        Err.Clear()
        cmd.ExecuteNonQuery()
        ' A failed update, such as one with no picture to store, changes nothing: the user is told.
        If Err.Number <> 0 Then MessageBox.Show(Err.Description, "تعديل بيانات", MessageBoxButtons.OK, MessageBoxIcon.Error)
        cnn.Close()
        frmMain_Load(sender, e)
        ' The reload resets the position, so the saved one is restored to stay on the edited
        ' record.
        BS.Position = savedPosition
        RecordCount()


    End Sub
End Class

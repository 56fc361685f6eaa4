Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' Drives the program as a person would: its data screen (the join class the program starts),
''' its buttons, and answers to its dialogs. The program keeps its database and PHOTOS beside
''' the running program, which for the tests is this folder.
''' </summary>
Module Support
    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly Photo As String = Path.Combine(Folder, "PHOTOS", "BradaVia.jpg")
    Public ReadOnly Page As String = Picture("page.png", 60, 40, Color.Navy)
    Public ReadOnly Frame As String = Picture("frame.png", 50, 30, Color.Teal)
    ' The caption of the last dialog that Answer closed.
    Public LastDialog As String

    ' An image file of the given size, one colour with a white mark in the top left corner.
    Function Picture(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "bradavia-" & name)
        Using bmp As New Bitmap(width, height), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(colour)
            g.FillRectangle(Brushes.White, 0, 0, 8, 8)
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ' No window, no database, no capture: as on a first start.
    Sub Fresh()
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Dispose()
        Next
        cnn.Close()
        File.Delete(Path.Combine(Folder, "BradaVia.mdb"))
        If Directory.Exists(Path.GetDirectoryName(Photo)) Then Directory.Delete(Path.GetDirectoryName(Photo), True)
        Scan = False
        myFile = ""
        Environment.SetEnvironmentVariable("BRADAVIA_SCANNER_PAGE", Page)
        Environment.SetEnvironmentVariable("BRADAVIA_CAMERA_FRAME", Frame)
    End Sub

    Function Start() As Global.frmMain
        Dim screen As New Global.frmMain
        screen.Show()
        Return screen
    End Function

    ' Adds a row through Add and Save, with the serial given in place of the proposed one.
    Sub Seed(ByVal screen As Global.frmMain, ByVal serial As Integer, ByVal name As String, Optional ByVal picture As String = "")
        screen.AddButton.PerformClick()
        screen.TextBox1.Text = serial.ToString()
        screen.TextBox2.Text = name
        myFile = picture
        screen.SaveButton.PerformClick()
    End Sub

    ' The stored rows in serial order: SCAN1, SCAN2, SCAN3.
    Function Stored() As DataTable
        Dim table As New DataTable
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(Folder, "BradaVia.mdb")), adapter As New SqliteDataAdapter("SELECT * FROM TScanner ORDER BY SCAN1", connection)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ' Answers the next modal dialogs in turn: a file dialog by choosing the file given (a String),
    ' any other with the DialogResult given.
    Sub Answer(ByVal ParamArray replies() As Object)
        Dim pending As New Queue(Of Object)(replies)
        Dim answered As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(open) open.Modal)
                                   If dialog Is Nothing OrElse dialog Is answered Then Return
                                   answered = dialog
                                   LastDialog = dialog.Text
                                   Dim reply As Object = pending.Dequeue()
                                   If pending.Count = 0 Then timer.Dispose()
                                   If TypeOf reply Is DialogResult Then
                                       dialog.DialogResult = CType(reply, DialogResult)
                                       Return
                                   End If
                                   Dim controls As List(Of Control) = AllControls(dialog)
                                   controls.OfType(Of ComboBox).First(Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.DropDownStyle = ComboBoxStyle.DropDown).Text = CStr(reply)
                                   controls.OfType(Of Button).First(Function(button) button.Text = "Save" OrElse button.Text = "Open").PerformClick()
                               End Sub
        timer.Start()
    End Sub

    ' Saving through button to a file of unknown extension says so and writes nothing.
    Sub AssertUnknownFormatIsRefused(ByVal button As Button)
        Dim unknown As String = Path.Combine(Path.GetTempPath(), "bradavia-saved.xyz")
        Answer(unknown, DialogResult.OK)
        button.PerformClick()
        Assert.Equal("Image Codec", LastDialog)
        Assert.False(File.Exists(unknown))
    End Sub

    Private Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

    ' Runs the message loop, as the program does, until done or ten seconds have passed.
    Sub RunUntil(ByVal done As Func(Of Boolean))
        Dim context As New ApplicationContext
        Dim timer As New Timer With {.Interval = 50}
        Dim limit As Date = Date.Now.AddSeconds(10)
        AddHandler timer.Tick, Sub()
                                   If done() OrElse Date.Now > limit Then
                                       timer.Dispose()
                                       context.ExitThread()
                                   End If
                               End Sub
        timer.Start()
        Application.Run(context)
    End Sub

    Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Single()
    End Function
End Module

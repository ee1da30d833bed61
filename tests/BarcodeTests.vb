Imports System.IO
Imports Xunit
Imports ZXing

' Each job of the main window, through the real frm_Barcode; start, exit, the author's link and a
' missing zxing.dll run the built Barcode.exe as its own process, clicked with xdotool.
Public Class BarcodeTests

    Private Shared Function Shown() As Barcode.frm_Barcode
        Dim form As New Barcode.frm_Barcode
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Decode(image As Image) As String
        Dim reader As New BarcodeReader
        reader.Options.TryHarder = True
        Dim result = reader.Decode(CType(image, Bitmap))
        Return If(result Is Nothing, Nothing, result.Text)
    End Function

    ' Clicks a button of the form and closes the message box that the click shows, if it shows one.
    Private Shared Function ShowsABox(form As Form, button As Button) As Boolean
        Dim shownBox As Form = Nothing
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToArray()
                                           shownBox = box
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            button.PerformClick()
        End Using
        Return shownBox IsNot Nothing
    End Function

    Private Shared Function Run(command As String) As String
        Dim info As New ProcessStartInfo("sh", "-c '" & command & "'") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using shell = Process.Start(info)
            Dim output = shell.StandardOutput.ReadToEnd()
            shell.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    Private Const MainWindow = "--onlyvisible --limit 1 --name ""^Barcode v1\.0\.0\.0$"""

    ' Starts Barcode.exe from a folder and hands its main window's id, found by its title, to steps once the
    ' window of a program that an earlier test ended has left the screen; the program is ended after
    ' the test's steps, whether they pass or fail.
    Private Shared Sub Launch(folder As String, steps As Action(Of String, Process))
        ' Lets the windows of forms that this process closed leave the screen.
        Application.DoEvents()
        For tries = 1 To 50
            If Run("xdotool search " & MainWindow) = "" Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(folder, "Barcode.exe") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using program = Process.Start(info)
            Try
                Dim window = Run("timeout 60 xdotool search --sync " & MainWindow)
                Assert.NotEqual("", window)
                steps(window, program)
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    ' The window's place and size on the screen: X, Y, WIDTH and HEIGHT.
    Private Shared Function Geometry(window As String) As Dictionary(Of String, Integer)
        Return Run("xdotool getwindowgeometry --shell " & window).Split(ControlChars.Lf).Select(Function(line) line.Split("="c)).
            ToDictionary(Function(pair) pair(0), Function(pair) CInt(pair(1)))
    End Function

    ' Clicks the middle of a control of the program's window, placed as on a form made here and scaled
    ' to the window's width.
    Private Shared Sub Click(window As String, pick As Func(Of Barcode.frm_Barcode, Control))
        Using form As New Barcode.frm_Barcode
            Dim control = pick(form)
            Dim scale = Geometry(window)("WIDTH") / form.ClientSize.Width
            Run(String.Format("xdotool mousemove --window {0} {1} {2} sleep 0.3 mousedown 1 sleep 0.2 mouseup 1 sleep 1", window,
                              CInt((control.Left + control.Width / 2) * scale), CInt((control.Top + control.Height / 2) * scale)))
        End Using
    End Sub

    <Fact>
    Public Sub StartOpensTheMainWindowWithTheVersionInItsTitle()
        Launch(AppDomain.CurrentDomain.BaseDirectory, Sub(window, program) Assert.False(program.HasExited))
        ' The main window opens in random mode, showing the startup picture from My.Resources.
        Using form = Shown()
            Assert.True(form.chk_Random.Checked And form.txt_Encode.ReadOnly)
            Assert.Equal(New Size(271, 134), form.pic_Barcode.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub RandomModeEncodesAnEightDigitNumber()
        Using form = Shown()
            form.btn_Encode.PerformClick()
            Assert.Matches("^[0-9]{8}$", form.txt_Encode.Text)
            Assert.Equal(form.txt_Encode.Text, Decode(form.pic_Barcode.Image))
        End Using
    End Sub

    <Fact>
    Public Sub TypedModeEncodesTheTextAndAnEmptyBoxOrBadTextKeepsThePicture()
        Using form = Shown()
            form.chk_Random.Checked = False
            Assert.False(form.txt_Encode.ReadOnly)
            Assert.True(form.txt_Encode.Focused)
            form.txt_Encode.Text = "HELLO-1234567"
            form.btn_Encode.PerformClick()
            Assert.Equal("HELLO-1234567", Decode(form.pic_Barcode.Image))
            Dim shown = form.pic_Barcode.Image
            form.txt_Encode.Text = ""
            form.btn_Encode.PerformClick()
            Assert.Same(shown, form.pic_Barcode.Image)
            ' Arabic-Indic digits are outside Code 128: the program says so and keeps the picture.
            form.txt_Encode.Text = "١٢٣"
            Assert.True(ShowsABox(form, form.btn_Encode))
            Assert.Same(shown, form.pic_Barcode.Image)
            form.chk_Random.Checked = True
            Assert.True(form.txt_Encode.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheShownBarcodeAsJpegAndSaysSo()
        Dim file = FileIO.SpecialDirectories.Desktop & "\Barcode.jpg"
        IO.File.Delete(file)
        Using form = Shown()
            form.btn_Encode.PerformClick()
            Assert.True(ShowsABox(form, form.btn_SaveBarcode))
            Using saved = Image.FromFile(file)
                Assert.Equal(Imaging.ImageFormat.Jpeg, saved.RawFormat)
                Assert.Equal(form.txt_Encode.Text, Decode(saved))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Launch(AppDomain.CurrentDomain.BaseDirectory,
               Sub(window, program)
                   Click(window, Function(form) form.Button2)
                   Assert.True(program.WaitForExit(10000))
               End Sub)
    End Sub

    <Fact>
    Public Sub ZxingMissingIsLoadedFromTheResourcesAndStillEncodes()
        Dim folder = Path.Combine(Path.GetTempPath(), "Barcode-without-zxing")
        Directory.CreateDirectory(folder)
        For Each file In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.*").Where(Function(f) Path.GetFileName(f) <> "zxing.dll")
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)), True)
        Next
        Launch(folder,
               Sub(window, program)
                   Click(window, Function(form) form.btn_Encode)
                   Dim bounds = Geometry(window)
                   Using shot As New Bitmap(bounds("WIDTH"), bounds("HEIGHT"))
                       Graphics.FromImage(shot).CopyFromScreen(bounds("X"), bounds("Y"), 0, 0, shot.Size)
                       Assert.Matches("^[0-9]{8}$", Decode(shot))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AuthorsLinkHandsItsAddressToTheBrowser()
        Launch(AppDomain.CurrentDomain.BaseDirectory,
               Sub(window, program)
                   Click(window, Function(form) form.LinkLabel1)
                   program.Kill()
                   Assert.Contains("xdg-open: http://www.author.example", program.StandardOutput.ReadToEnd())
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameVersionAndCredit()
        Using form = Shown()
            form.Button1.PerformClick()
            Dim about = Application.OpenForms.OfType(Of Barcode.frmAbout)().Single()
            Assert.True(about.Visible)
            Assert.Equal("حول", about.Text)
            Assert.Equal(form.Text, about.Label1.Text)
            Assert.Equal(form.LinkLabel1.Text, about.Label2.Text)
            about.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PrintSendsThePageWithTheBarcodeToThePrinter()
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(folder)
        Dim started = DateTime.UtcNow
        Using form = Shown()
            form.btn_Encode.PerformClick()
            form.btn_Print.PerformClick()
            Dim page = Path.Combine(Path.GetTempPath(), "Barcode-page")
            Dim printed As String = Nothing
            ' cups-pdf writes the file a while after the job is sent; read it until it holds the barcode.
            For tries = 1 To 60
                Threading.Thread.Sleep(500)
                Dim pdf = Directory.GetFiles(folder, "*.pdf").FirstOrDefault(Function(f) IO.File.GetLastWriteTimeUtc(f) >= started)
                If pdf IsNot Nothing AndAlso Run("pdftoppm -r 300 -png -singlefile """ & pdf & """ " & page & " && echo ok") = "ok" Then
                    Using printedPage = Image.FromFile(page & ".png")
                        printed = Decode(printedPage)
                    End Using
                    If printed = form.txt_Encode.Text Then Exit For
                End If
            Next
            Assert.Equal(form.txt_Encode.Text, printed)
        End Using
    End Sub
End Class

' Drives the program's own forms, as My.Forms makes them for the program, on the display that
' xvfb-run gives; dialogs and the started exe are driven with xdotool.
Public Class MainScreenTests
    Implements IDisposable

    ''' <summary>
    ''' Both fields take the My.Forms default instances, so the tests drive the same form objects
    ''' the program itself would use.
    ''' </summary>
    Private ReadOnly Main As FrmMainScreen = ScreenGrabber.My.MyProject.Forms.FrmMainScreen
    Private ReadOnly Area As FrmCaptureWindow = ScreenGrabber.My.MyProject.Forms.FrmCaptureWindow

    ''' <summary>
    ''' xUnit builds a new class instance for each test, so each test starts with the main form
    ''' shown and 300 ms of message pumping to let it lay out.
    ''' </summary>
    Public Sub New()
        Main.Show()
        Pump(300)
    End Sub

    ''' <summary>
    ''' Disposes the capture form before the main form, then pumps so pending window messages are
    ''' handled before the next test starts.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Area.Dispose()
        Main.Dispose()
        Pump(100)
    End Sub

    ''' <summary>
    ''' Processes the message queue every 10 ms until the time has passed; because the loop tests at
    ''' the bottom, DoEvents runs at least once even for zero.
    ''' </summary>
    Private Shared Sub Pump(milliseconds As Integer)
        Dim clock = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While clock.ElapsedMilliseconds < milliseconds
    End Sub

    ''' <summary>
    ''' The command is placed inside double quotes for sh -c, so callers quote with single quotes;
    ''' the process is returned unwaited and callers choose whether to wait.
    ''' </summary>
    Private Shared Function Shell(command As String) As Process
        Return Process.Start(New ProcessStartInfo("sh", "-c """ & command & """") With {.UseShellExecute = False})
    End Function

    ''' <summary>
    ''' Starts the built exe under mono, then blocks until xdotool sees a visible window of that
    ''' process with the main title, for up to 30 s; a nonzero exit from timeout or search fails the
    ''' test.
    ''' </summary>
    Private Shared Function StartExe() As Process
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScreenGrabber.exe")
        Dim program = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
        Dim find = Shell("timeout 30 xdotool search --sync --onlyvisible --pid " & program.Id & " --name '^GALBETIA Simple Screen Grabber$'")
        find.WaitForExit()
        Assert.Equal(0, find.ExitCode)
        Return program
    End Function

    <Fact>
    Public Sub StartOpensTheMainWindowWithItsResources()
        Assert.Equal(4, Main.ImageList1.Images.Count)
        Assert.NotNull(Main.btnShoot.Image)
        Assert.NotNull(Main.btnReset.Image)
        Using program = StartExe()
            Assert.False(program.HasExited)
            program.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub QuitEndsTheProgram()
        ' The started exe builds the same form, so the item's centre in the in-process menu gives
        ' its place in the other process's menu strip window.
        Dim quit = Main.QuitToolStripMenuItem.Bounds
        Main.Hide()
        Pump(100)
        Using program = StartExe()
            ' Moves to the item's centre relative to that process's MenuStrip1 window and clicks;
            ' bounds at (0, 2) sized 40×20 give the point (20, 12).
            Shell("xdotool search --onlyvisible --pid " & program.Id & " --name '^MenuStrip1$' mousemove --window %1 " &
                  (quit.X + quit.Width \ 2) & " " & (quit.Y + quit.Height \ 2) & " click 1").WaitForExit()
            Assert.True(program.WaitForExit(10000))
        End Using
    End Sub

    <Fact>
    Public Sub AreaShowsTheCaptureWindow()
        Main.btnArea.PerformClick()
        Pump(200)
        Assert.True(Area.Visible)
    End Sub

    <Fact>
    Public Sub ShootCopiesTheScreenUnderTheAreaIntoAPictureTheSizeOfTheForm()
        ' A compositing manager, as on a desktop, shows the screen that CopyFromScreen reads.
        Dim compositor = Shell("exec xcompmgr")
        ' The area at (550, 350) sized 160×120 lies wholly inside the red form's 500–800 by
        ' 300–550 bounds, so every copied pixel should be red.
        Using known As New Form With {.BackColor = Color.Red, .FormBorderStyle = FormBorderStyle.None,
                                      .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(500, 300, 300, 250)}
            known.Show()
            Main.btnArea.PerformClick()
            Area.Bounds = New Rectangle(550, 350, 160, 120)
            Pump(500)
            ' Read after pumping, since the size the area really took is what Shoot copies.
            Dim size = Area.Bounds.Size
            Main.btnShoot.PerformClick()
            compositor.Kill()

            Dim shot As Bitmap = Main.PictureBox1.Image
            ' The picture is the size of the main form, not of the area; only its top-left region
            ' of the area's size holds screen content.
            Assert.Equal(Main.Bounds.Size, shot.Size)
            For x = 0 To size.Width - 1
                For y = 0 To size.Height - 1
                    Assert.Equal(Color.Red.ToArgb(), shot.GetPixel(x, y).ToArgb())
                Next
            Next
            ' The first pixel past the copied region is still transparent.
            Assert.Equal(0, shot.GetPixel(size.Width, size.Height).A)
            Assert.True(Area.Visible)
        End Using
    End Sub

    ' The window takes the keyboard only once it has the focus.
    Private Shared Function PressReturnIn(window As String) As Process
        ' Starts in the background and waits up to 30 s for the window, since the dialog is opened
        ' modally by a click that blocks until it closes.
        Return Shell("timeout 30 xdotool search --sync --onlyvisible --name '^" & window & "$' windowfocus --sync %1 && xdotool key Return")
    End Function

    ' The dialog opens in the current folder the first time, and in the last one used after that.
    Private Sub SaveThroughDialog()
        Dim enter = PressReturnIn("Save File")
        ' PerformClick blocks while the modal dialog is open, so the xdotool watcher must already
        ' be running.
        Main.btnSave.PerformClick()
        enter.WaitForExit()
        Assert.Equal(0, enter.ExitCode)
    End Sub

    <Fact>
    Public Sub SaveWritesTheShotAsPngAndSaysWhenThereIsNoShot()
        ' A fresh empty folder as current directory lets the first dialog open there and the saved
        ' files be counted.
        Dim folder = Path.Combine(Path.GetTempPath(), "ScreenGrabber.Tests")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder

        ' With no shot yet, saving shows a box titled Image not saved; its watcher starts first
        ' because that box also opens inside the save click.
        Dim message = PressReturnIn("Image not saved")
        SaveThroughDialog()
        message.WaitForExit()
        Assert.Equal(0, message.ExitCode)
        Assert.Empty(Directory.GetFiles(folder))

        Main.btnShoot.PerformClick()
        SaveThroughDialog()
        Dim saved = Assert.Single(Directory.GetFiles(folder))
        Assert.Matches("^Screen Grab -  at \d\d\.\d\d\.\d\d on \w+ \d\d \w+ \d{4}", Path.GetFileName(saved))
        Dim shot As Bitmap = Main.PictureBox1.Image
        Using png As New Bitmap(saved)
            Assert.Equal(Imaging.ImageFormat.Png.Guid, png.RawFormat.Guid)
            Assert.Equal(shot.Size, png.Size)
            ' Comparing every seventh pixel each way checks a grid rather than every pixel.
            For x = 0 To shot.Width - 1 Step 7
                For y = 0 To shot.Height - 1 Step 7
                    Assert.Equal(shot.GetPixel(x, y), png.GetPixel(x, y))
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ResetClearsThePictureHidesTheAreaAndShrinksTheForm()
        Main.btnArea.PerformClick()
        Main.btnShoot.PerformClick()
        ' Enlarging the form makes Reset's shrink back to 350×310 observable.
        Main.Size = New Size(600, 500)
        Main.btnReset.PerformClick()
        Pump(200)
        Assert.Null(Main.PictureBox1.Image)
        Assert.False(Area.Visible)
        Assert.Equal(New Size(350, 310), Main.Size)
    End Sub

    <Fact>
    Public Sub AotOnAndOffSetAndClearTopMost()
        ' Turning it off first keeps the On assertion from passing on the earlier state.
        Main.AOTOffToolStripMenuItem.PerformClick()
        Assert.False(Main.TopMost)
        Main.AOTOnToolStripMenuItem.PerformClick()
        Assert.True(Main.TopMost)
    End Sub

    <Fact>
    Public Sub ImageMenuSetsHowThePictureIsShown()
        ' Each menu item is paired with the size mode it should set, and each is clicked in turn.
        Dim modes = New Dictionary(Of ToolStripMenuItem, PictureBoxSizeMode) From {
            {Main.StretchImageToolStripMenuItem, PictureBoxSizeMode.StretchImage},
            {Main.AutoSizeToolStripMenuItem, PictureBoxSizeMode.AutoSize},
            {Main.CentreImageToolStripMenuItem, PictureBoxSizeMode.CenterImage},
            {Main.ZoomToolStripMenuItem, PictureBoxSizeMode.Zoom},
            {Main.NormalToolStripMenuItem, PictureBoxSizeMode.Normal}}
        For Each item In modes.Keys
            item.PerformClick()
            Assert.Equal(modes(item), Main.PictureBox1.SizeMode)
        Next
    End Sub
End Class

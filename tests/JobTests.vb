<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests share the one default Frmmain instance and the saved settings, so they must not run in
''' parallel. Each Using disposes that instance, so the next call to Shown builds a new window.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub StartOpensAtTheSavedLocationWithThePlaceholder()
        ' The location is saved before Shown creates the window, because the window is expected to
        ' open at it.
        APV.My.Settings.location = New Point(37, 42)
        Using f = Shown()
            Assert.Equal("超级看图 极速版 - 请从任意位置拽入图片文件或URL", f.Text)
            Assert.Equal(New Point(37, 42), f.Location)
            Assert.Equal(New Size(32, 32), f.Pic1.Image.Size)
            Assert.True(f.Pal2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OpenSetsTitleAndColoursFromThePicture()
        ' The two fills differ in brightness, so the second open shows how the background colour
        ' is chosen for a light picture.
        Dim dark = Picture("dark.png", 40, 30, Color.FromArgb(10, 20, 30))
        Dim light = Picture("light.png", 40, 30, Color.FromArgb(200, 210, 220))
        Using f = Shown()
            Open(f, dark)
            Assert.Equal("dark.png - 超级看图 极速版", f.Text)
            Assert.Equal(New Size(40, 30), f.Pic1.Image.Size)
            Assert.Equal(Color.FromArgb(10, 20, 30), f.Pal2.BackColor)
            Assert.Equal(Color.FromArgb(10, 20, 30), f.Pal1.BackColor)
            Assert.NotNull(f.Pal1.BackgroundImage)
            Open(f, light)
            ' For the light picture each channel of Pal2 is 75 below the fill, so 200, 210, 220
            ' gives 125, 135, 145. The dark fill was used unchanged.
            Assert.Equal(Color.FromArgb(125, 135, 145), f.Pal2.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub DroppedFileOrTextLoads()
        Dim first = Picture("first.png", 40, 30, Color.Green)
        Dim second = Picture("second.png", 50, 30, Color.Green)
        Using f = Shown()
            ' A file drop carrying two paths; only the first one is expected to load.
            Dim files As New DragEventArgs(New DataObject(DataFormats.FileDrop, {first, second}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            Raise(f, "OnDragEnter", files)
            Assert.Equal(DragDropEffects.Copy, files.Effect)
            Loads(f, first, Sub() Raise(f, "OnDragDrop", files))
            Assert.Equal("first.png - 超级看图 极速版", f.Text)
            ' Plain text holding a path loads that path like a dropped file.
            Dim text As New DragEventArgs(New DataObject(DataFormats.Text, second), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            Loads(f, second, Sub() Raise(f, "OnDragDrop", text))
            Assert.Equal(New Size(50, 30), f.Pic1.Image.Size)
            ' Text that is no picture leaves no picture set; resizing, zooming and rotating then
            ' do nothing.
            Raise(f, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "no picture"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None))
            ' There is no path to wait for here, so the test waits until the image is cleared.
            WaitFor(Function() f.Pic1.Image Is Nothing)
            Raise(f, "OnSizeChanged", EventArgs.Empty)
            Raise(f, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
            Raise(f.btns, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
            f.btnx.PerformClick()
            Raise(f.btnx, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
            Assert.Null(f.Pic1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub NextAndPreviousWrapAroundTheFolder()
        ' All three files share the folder of the first picture, and the order from GetFiles is
        ' the order that Next and Previous are expected to follow.
        Dim folder = Path.GetDirectoryName(Picture("a.png", 40, 30, Color.Green))
        Picture("b.png", 40, 30, Color.Green, folder)
        Picture("c.png", 40, 30, Color.Green, folder)
        Dim p = My.Computer.FileSystem.GetFiles(folder)
        Using f = Shown()
            Open(f, p(0))
            ' Going back from the first file wraps round to the last one, p(2), and the status
            ' label shows its first-picture message.
            Loads(f, p(2), Sub() f.Btnleft.PerformClick())
            Assert.Equal("已是第一张", f.lbl2.Text)
            ' PageDown on the last file wraps forward to p(0).
            Loads(f, p(0), Sub() Raise(f, "OnKeyDown", New KeyEventArgs(Keys.PageDown)))
            Loads(f, p(1), Sub() f.Bn.PerformClick())
            ' The left arrow goes through btno's window procedure, as it would for a focused
            ' button, and steps back from p(1) to p(0).
            Loads(f, p(0), Sub() Press(f.btno, Keys.Left))
        End Using
    End Sub

    <Fact>
    Public Sub AFileThatIsNoPictureIsSkipped()
        ' b.txt sorts after a.png in the folder, so Next from a.png reaches the text file.
        Dim folder = Path.GetDirectoryName(Picture("a.png", 40, 30, Color.Green))
        Dim text = Path.Combine(folder, "b.txt")
        File.WriteAllText(text, "no picture")
        Using f = Shown()
            Open(f, Path.Combine(folder, "a.png"))
            f.Bn.PerformClick()
            ' The text file is still handed to the picture box, so ImageLocation points at it
            ' before the failure is handled.
            Assert.Equal(text, f.Pic1.ImageLocation)
            ' Mono's PictureBox raises no LoadCompleted for data that is no picture; this is the
            ' event as the .NET Framework raises it, with the error image, which is Nothing here.
            f.Pic1.Image = f.Pic1.ErrorImage
            ' A load that completes with an error moves on to the next file, which wraps back
            ' round to a.png.
            Loads(f, Path.Combine(folder, "a.png"), Sub() Raise(f.Pic1, "OnLoadCompleted", New AsyncCompletedEventArgs(New ArgumentException(), False, Nothing)))
            Assert.Equal("跳过无效文件...", f.lbl2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LayoutPicksTheModeFromThePictureShape()
        Using f = Shown()
            ' At 100 by 2000 the picture is far taller than it is wide, which gives long-picture
            ' mode: the box is not docked and the panel scrolls.
            Open(f, Picture("long.png", 100, 2000, Color.Green))
            Assert.Equal("长图模式", f.lbl2.Text)
            Assert.Equal(DockStyle.None, f.Pic1.Dock)
            Assert.True(f.Pal1.AutoScroll)
            ' At 3000 by 100 the picture is far wider than it is tall, which gives panorama mode.
            Open(f, Picture("wide.png", 3000, 100, Color.Green))
            Assert.Equal("全景模式", f.lbl2.Text)
            ' A large picture of ordinary shape is docked to fill the panel.
            Open(f, Picture("big.png", 2000, 1000, Color.Green))
            Assert.Equal(DockStyle.Fill, f.Pic1.Dock)
            Open(f, Picture("small.png", 40, 30, Color.Green))
            ' A picture smaller than the panel is shown at its own size and centred. For example,
            ' a panel 400 pixels wide gives Left = (400 - 40) \ 2 = 180.
            Assert.Equal(New Rectangle((f.Pal1.Width - 40) \ 2, (f.Pal1.Height - 30) \ 2, 40, 30), f.Pic1.Bounds)
            Assert.False(f.lbl2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExifOrientationSixIsTurnedOnLoad()
        ' The picture is 40 by 20, so orientation 6 must turn it into 20 by 40.
        Dim pic = Picture("turned.jpg", 40, 20, Color.Green)
        Using b As New Bitmap(pic)
            b.Save(pic & ".tmp", Imaging.ImageFormat.Jpeg)
        End Using
        Dim jpeg = File.ReadAllBytes(pic & ".tmp")
        ' An APP1 segment holding one EXIF tag: Orientation (274) = 6.
        Dim exif As Byte() = {&HFF, &HE1, 0, 34, &H45, &H78, &H69, &H66, 0, 0, &H49, &H49, &H2A, 0, 8, 0, 0, 0, 1, 0, &H12, 1, 3, 0, 1, 0, 0, 0, 6, 0, 0, 0, 0, 0, 0, 0}
        ' The APP1 segment goes straight after the two-byte JPEG start-of-image marker, ahead of
        ' the rest of the file.
        File.WriteAllBytes(pic, jpeg.Take(2).Concat(exif).Concat(jpeg.Skip(2)).ToArray())
        Using f = Shown()
            Open(f, pic)
            ' Mono's PictureBox reads the picture from a stream, where libgdiplus drops the EXIF
            ' tags; this is the picture with its tags, as the .NET Framework loads it.
            f.Pic1.Image = Image.FromFile(pic)
            ' The event arguments carry no error, so the load counts as a success and the
            ' orientation is applied.
            Raise(f.Pic1, "OnLoadCompleted", New AsyncCompletedEventArgs(Nothing, False, Nothing))
            Assert.Equal(New Size(20, 40), f.Pic1.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub ZoomBarScalesBelowAtAndAbove100UpTo65535Pixels()
        Using f = Shown()
            ' A 2000 by 1000 picture gives easy numbers: at 50 the box is 1000 by 500.
            Open(f, Picture("z.png", 2000, 1000, Color.Green))
            f.btns.PerformClick()
            Assert.True(f.Tbr1.Visible)
            f.Tbr1.Value = 50
            Raise(f.Tbr1, "OnScroll", EventArgs.Empty)
            Assert.Equal(New Size(1000, 500), f.Pic1.Size)
            Assert.Equal("50%", f.lbl2.Text)
            ' Above 100, each step adds 34 points. So 101 gives 100 + 34 = 134%, and 2000 by 1000
            ' becomes 2680 by 1340.
            f.Tbr1.Value = 101
            Raise(f.Tbr1, "OnScroll", EventArgs.Empty)
            Assert.Equal(New Size(2680, 1340), f.Pic1.Size)
            Assert.Equal("134%", f.lbl2.Text)
            f.Tbr1.Value = 100
            Raise(f.Tbr1, "OnScroll", EventArgs.Empty)
            Assert.Equal(New Size(2000, 1000), f.Pic1.Size)
            Assert.Equal("实际大小", f.lbl2.Text)
            ' A value of 200 gives 100 + 34 × 100 = 3500%. That is a width of 70000, past the
            ' 65535 in the test's name.
            f.Tbr1.Value = 200
            Raise(f.Tbr1, "OnScroll", EventArgs.Empty)
            Assert.Equal("3500%", f.lbl2.Text)
            ' Scrolling again at the same value reports that the largest size has been reached.
            Raise(f.Tbr1, "OnScroll", EventArgs.Empty)
            Assert.Equal("已放到最大", f.lbl2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WheelAndCtrlMinusStepBySevenAndRightClickGivesActualSize()
        Using f = Shown()
            Open(f, Picture("w.png", 40, 30, Color.Green))
            ' One wheel notch of 120 moves the bar up by 7, from 100 to 107, which is 100 + 34 × 7
            ' = 338%.
            Raise(f, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
            Assert.Equal(107, f.Tbr1.Value)
            Assert.Equal("338%", f.lbl2.Text)
            Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Subtract))
            ' Ctrl with minus steps down by 7 each time, from 107 to 100 to 93. Below 100 the size
            ' is rounded: 40 × 0.93 = 37.2 gives 37, and 30 × 0.93 = 27.9 gives 28.
            Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Subtract))
            Assert.Equal(93, f.Tbr1.Value)
            Assert.Equal(New Size(37, 28), f.Pic1.Size)
            Raise(f.btns, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
            Assert.Equal(New Size(40, 30), f.Pic1.Size)
            Assert.Equal("实际大小", f.lbl2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RotatingTurnsThePictureAndWritesItToItsFile()
        ' The red top-left pixel from Picture marks where that corner ends up after each turn.
        Dim pic = Picture("r.png", 40, 20, Color.Blue)
        Using f = Shown()
            Open(f, pic)
            ' A click turns the picture a quarter turn, so 40 by 20 becomes 20 by 40 with the red
            ' corner at the bottom left. FlSave then writes it to the file in the background.
            f.btnx.PerformClick()
            Assert.Equal(New Size(20, 40), f.Pic1.Image.Size)
            WaitFor(Function() Not f.FlSave.IsBusy)
            ' The bytes are read first, so the test's bitmap does not hold the file open.
            Using b As New Bitmap(New MemoryStream(File.ReadAllBytes(pic)))
                Assert.Equal(New Size(20, 40), b.Size)
                Assert.Equal(Color.Red.ToArgb(), b.GetPixel(0, 39).ToArgb())
            End Using
            ' A right press turns the picture the other way, back to 40 by 20 with red at the top
            ' left.
            Raise(f.btnx, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
            WaitFor(Function() Not f.FlSave.IsBusy)
            Using b As New Bitmap(New MemoryStream(File.ReadAllBytes(pic)))
                Assert.Equal(New Size(40, 20), b.Size)
                Assert.Equal(Color.Red.ToArgb(), b.GetPixel(0, 0).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DraggingMovesAPictureThatIsNotDocked()
        Using f = Shown()
            Open(f, Picture("p.png", 40, 30, Color.Green))
            ' The drag follows the screen cursor, so the test moves Cursor.Position while the
            ' event coordinates stay at 5, 5.
            Cursor.Position = New Point(200, 200)
            Raise(f.Pic1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Raise(f.Pic1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, 5, 0))
            Dim start = f.Pic1.Location
            Cursor.Position = New Point(230, 210)
            Raise(f.Pic1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, 5, 0))
            ' Moving the cursor by 30, 10 while the left button is held moves the box by the same
            ' amount.
            Assert.Equal(start + New Size(30, 10), f.Pic1.Location)
            Raise(f.Pic1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Cursor.Position = New Point(100, 100)
            Raise(f.Pic1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            ' After mouse up, moving the cursor no longer moves the box.
            Assert.Equal(start + New Size(30, 10), f.Pic1.Location)
            Raise(f.Pic1, "OnMouseDown", New MouseEventArgs(MouseButtons.XButton1, 1, 5, 5, 0))
            ' An XButton1 press leaves Left at start.X + 20, which is 10 pixels left of where the
            ' drag put it.
            Assert.Equal(start.X + 20, f.Pic1.Left)
            Open(f, Picture("docked.png", 2000, 1000, Color.Green))
            Raise(f.Pic1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Raise(f.Pic1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, 5, 0))
            ' A 2000 by 1000 picture is docked, so dragging leaves it at 0, 0.
            Assert.Equal(Point.Empty, f.Pic1.Location)
        End Using
    End Sub

    <Fact>
    Public Sub ToolbarSlidesAwayAndComesBack()
        Using f = Shown()
            ' One timer tick starts the toolbar sliding down below the panel, and the test pumps
            ' messages until it has gone.
            Raise(f.tmr1, "OnTick", EventArgs.Empty)
            WaitFor(Function() f.Pal2.Top > f.Pal1.Height)
            Raise(f.Pal1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 10, 0))
            Assert.True(f.Pal2.Top > f.Pal1.Height)
            ' A move on the panel's bottom row shows the whole toolbar at once, unlike the earlier
            ' move near the top.
            Raise(f.Pal1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, f.Pal1.Height - 1, 0))
            Assert.Equal(f.Pal1.Height - f.Pal2.Height, f.Pal2.Top)
            Raise(f.tmr1, "OnTick", EventArgs.Empty)
            WaitFor(Function() f.Pal2.Top > f.Pal1.Height)
            ' A left press anywhere on the panel also brings the toolbar back.
            Raise(f.Pal1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
            Assert.Equal(f.Pal1.Height - f.Pal2.Height, f.Pal2.Top)
        End Using
    End Sub

    <Fact>
    Public Sub StatusLabelHidesAfterItsTimerOrAClick()
        Using f = Shown()
            f.lbl2.Text = "one"
            Assert.True(f.lbl2.Visible)
            ' The label's own timer hides it; WaitFor pumps messages so that the timer can fire.
            WaitFor(Function() Not f.lbl2.Visible)
            f.lbl2.Text = "two"
            Assert.True(f.lbl2.Visible)
            Raise(f.lbl2, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
            Assert.False(f.lbl2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionAndClosesOnOK()
        Dim about = APV.My.MyProject.Forms.AboutBox2
        Dim seen As String = Nothing
        ' The handler is added to the default about instance before the menu shows it. It
        ' therefore sees the filled-in labels, then closes the window with OK.
        AddHandler about.Shown, Sub()
                                    seen = about.Text & "|" & about.LabelVersion.Text
                                    about.OKButton.PerformClick()
                                End Sub
        Using f = Shown()
            Raise(f.btnset, "OnClick", EventArgs.Empty)
            Assert.True(f.Context1.Visible)
            f.关于ToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("关于 " & APV.My.Application.Info.Title & "|版本 " & APV.My.Application.Info.Version.ToString, seen)
        Assert.False(about.Visible)
    End Sub

    <Fact>
    Public Sub MemoryTrimRunsItsWorkerAndTakesTheFailure()
        Using f = Shown()
            ' failure starts as a non-null exception, so the Null check passes only if the
            ' completed handler ran and stored no error.
            Dim failure As Exception = New Exception()
            AddHandler f.rc.RunWorkerCompleted, Sub(s, e) failure = e.Error
            f.reduceram()
            ' Calling reduceram twice in a row must not throw, even while the first run may still
            ' be busy.
            f.reduceram()
            WaitFor(Function() Not f.rc.IsBusy)
            ' The completed event is posted back to the UI thread, so messages are pumped once
            ' more after the worker stops.
            Application.DoEvents()
            Assert.Null(failure)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingHidesTheWindowThenForm1EndsTheProgramWithTheLocationSaved()
        Dim home = NewFolder()
        ' Child runs from this test assembly under mono. The variables below point its settings at
        ' a fresh folder, so the single user.config found afterwards is the one it wrote.
        Dim start As New ProcessStartInfo("mono", """" & New Uri(GetType(Child).Assembly.CodeBase).LocalPath & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("XDG_DATA_HOME") = home
        start.EnvironmentVariables("XDG_CONFIG_HOME") = home
        Using c = Process.Start(start)
            Assert.True(c.WaitForExit(60000))
            ' Child exits with 2 if the main window is still visible when Form1 appears, and with
            ' 3 if closing returns, so exit code 0 is expected from the End in Form1.
            Assert.Equal(0, c.ExitCode)
        End Using
        Assert.Contains("51, 52", File.ReadAllText(Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single()))
    End Sub
End Class

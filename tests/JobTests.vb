<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class JobTests

    <Fact>
    Public Sub StartOpensAtTheSavedLocationWithThePlaceholder()
        APV.My.Settings.location = New Point(37, 42)
        Using f = Shown()
            Assert.Equal("超级看图 极速版 - 请从任意位置拽入图片文件或URL", f.Text)
            Assert.Equal(New Point(37, 42), f.Location)
            Assert.Equal(New Size(32, 32), f.Pic1.Image.Size)
            Assert.True(f.Pal2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub NextAndPreviousWrapAroundTheFolder()
        Dim folder = Path.GetDirectoryName(Picture("a.png", 40, 30, Color.Green))
        Picture("b.png", 40, 30, Color.Green, folder)
        Picture("c.png", 40, 30, Color.Green, folder)
        Dim p = My.Computer.FileSystem.GetFiles(folder)
        Using f = Shown()
            Open(f, p(0))
            Loads(f, p(2), Sub() f.Btnleft.PerformClick())
            Assert.Equal("已是第一张", f.lbl2.Text)
            Loads(f, p(0), Sub() Raise(f, "OnKeyDown", New KeyEventArgs(Keys.PageDown)))
            Loads(f, p(1), Sub() f.Bn.PerformClick())
            Loads(f, p(0), Sub() Press(f.btno, Keys.Left))
        End Using
    End Sub

    <Fact>
    Public Sub RotatingTurnsThePictureAndWritesItToItsFile()
        Dim pic = Picture("r.png", 40, 20, Color.Blue)
        Using f = Shown()
            Open(f, pic)
            f.btnx.PerformClick()
            Assert.Equal(New Size(20, 40), f.Pic1.Image.Size)
            WaitFor(Function() Not f.FlSave.IsBusy)
            Using b As New Bitmap(New MemoryStream(File.ReadAllBytes(pic)))
                Assert.Equal(New Size(20, 40), b.Size)
                Assert.Equal(Color.Red.ToArgb(), b.GetPixel(0, 39).ToArgb())
            End Using
            Raise(f.btnx, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
            WaitFor(Function() Not f.FlSave.IsBusy)
            Using b As New Bitmap(New MemoryStream(File.ReadAllBytes(pic)))
                Assert.Equal(New Size(40, 20), b.Size)
                Assert.Equal(Color.Red.ToArgb(), b.GetPixel(0, 0).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionAndClosesOnOK()
        Dim about = APV.My.MyProject.Forms.AboutBox2
        Dim seen As String = Nothing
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
    Public Sub ClosingHidesTheWindowThenForm1EndsTheProgramWithTheLocationSaved()
        Dim home = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim start As New ProcessStartInfo("mono", """" & New Uri(GetType(Child).Assembly.CodeBase).LocalPath & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("XDG_DATA_HOME") = home
        start.EnvironmentVariables("XDG_CONFIG_HOME") = home
        Using c = Process.Start(start)
            Assert.True(c.WaitForExit(60000))
            Assert.Equal(0, c.ExitCode)
        End Using
        Assert.Contains("51, 52", File.ReadAllText(Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single()))
    End Sub
End Class

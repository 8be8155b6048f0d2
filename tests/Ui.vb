' Drives the program's forms as a user would: events are raised through the controls' own
' On... methods, so the form's Handles clauses run as in the program.
Module Ui

    ' The main window, shown, from the program's own default instance; a test disposes it.
    Function Shown() As APV.Frmmain
        Dim f = APV.My.MyProject.Forms.Frmmain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ' Sends a key down to a focused control, through its window procedure as the message loop does.
    Sub Press(c As Control, key As Keys)
        c.GetType().GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {Message.Create(c.Handle, &H100, New IntPtr(key), IntPtr.Zero)})
    End Sub

    Sub WaitFor(done As Func(Of Boolean))
        Dim limit = Now.AddSeconds(15)
        Do Until done()
            If Now > limit Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ' Runs act and waits until the picture box has finished loading path.
    Sub Loads(f As APV.Frmmain, path As String, act As Action)
        Dim last As String = Nothing
        Dim h As AsyncCompletedEventHandler = Sub() last = f.Pic1.ImageLocation
        AddHandler f.Pic1.LoadCompleted, h
        act()
        WaitFor(Function() last = path)
        RemoveHandler f.Pic1.LoadCompleted, h
    End Sub

    Sub Open(f As APV.Frmmain, path As String)
        Loads(f, path, Sub()
                           f.OFD1.FileName = path
                           Raise(f.OFD1, "OnFileOk", New CancelEventArgs())
                       End Sub)
    End Sub

    Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ' Saves a picture of one colour, with a red top-left pixel, in a new folder unless one is given.
    Function Picture(name As String, w As Integer, h As Integer, c As Color, Optional folder As String = Nothing) As String
        If folder Is Nothing Then folder = NewFolder()
        Dim file = Path.Combine(folder, name)
        Using b As New Bitmap(w, h)
            Using g = Graphics.FromImage(b)
                g.Clear(c)
            End Using
            b.SetPixel(0, 0, Color.Red)
            b.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function
End Module

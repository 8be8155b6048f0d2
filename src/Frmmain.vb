' Displays one picture at a time and lets the user open, drop, page through, zoom, drag and rotate
' it. Every load goes through Pic1.LoadAsync. Pic1_LoadCompleted then records the picture's folder
' in folder, applies a quarter turn when property 274 asks for one, lays the picture out with
' AutoLO and tints the panels from sampled pixels. Bn_Click and Btnleft_Click page through that
' folder's file list by the current ImageLocation, and zoom follows the Tbr1 value, which the
' wheel and keys move in steps of 7 before calling Tbr1_Scroll. The Pal2 toolbar pops up on mouse
' activity and slides away through tmr1 then Tmr2, lbl2 messages hide themselves through Timer1,
' rotations are saved on the FlSave worker, and rc trims the working set in the background.
Imports System.ComponentModel
Public Class Frmmain
    ''' <summary>
    ''' Win32 call run by rc_DoWork; passing -1 for both limits asks Windows to page out as much of
    ''' the process's working set as it can.
    ''' </summary>
    Private Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal procHandle As IntPtr, ByVal min As Int32, ByVal max As Int32) As Boolean
    ''' <summary>
    ''' Added to the screen mouse position in Pic1_MouseMove to give Pic1's new location; set on a
    ''' left press in Pic1_MouseDown.
    ''' </summary>
    Dim mDragOffset As Point
    Dim mDragging As Boolean = False
    Public Property DragOffset() As Point
        Get
            Return mDragOffset
        End Get
        Set(ByVal Value As Point)
            mDragOffset = Value
        End Set
    End Property
    Public Property Dragging() As Boolean
        Get
            Return mDragging
        End Get
        Set(ByVal Value As Boolean)
            mDragging = Value
        End Set
    End Property
    Public Sub reduceram()
        ' RunWorkerAsync throws while the worker is still busy; the empty Catch drops that
        ' request, so bursts of calls trim at most once at a time.
        Try
            rc.RunWorkerAsync()
        Catch
        End Try
    End Sub
    Private Sub savepic()
        Try
            ' Writes the rotated picture back to its file; a request made while the worker is
            ' still busy is dropped, as in reduceram.
            FlSave.RunWorkerAsync()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Picks one of three layouts. Tall pictures (height over width*16\9) fit to the panel width,
    ''' and wide ones (width over height*21\9) fit to the panel height; both scroll. Anything else
    ''' fills the panel when larger and is centred at natural size when smaller.
    ''' </summary>
    Private Sub AutoLO()
        With Pic1
            Pal1.AutoScroll = False
            ' Example: a 1000x4000 image in an 800x600 panel gives 4000 > 600 and 4000 > 1000*16\9
            ' = 1777, so tall mode applies.
            If .Image.Height > Pal1.Height AndAlso .Image.Height > .Image.Width * 16 \ 9 Then
                .Dock = DockStyle.None
                If .Image.Width > Pal1.Width - SystemInformation.VerticalScrollBarWidth Then
                    ' Continuing the example with a 17 px scroll bar: the width becomes 783 and
                    ' the height 4000*783\1000 = 3132, keeping the aspect ratio.
                    .SetBounds(0, 0, Pal1.Width - SystemInformation.VerticalScrollBarWidth, .Image.Height * (Pal1.Width - SystemInformation.VerticalScrollBarWidth) \ .Image.Width)
                Else
                    .SetBounds((Pal1.Width - .Image.Width - SystemInformation.VerticalScrollBarWidth) \ 2, 0, .Image.Width, .Image.Height)
                End If
                Pal1.AutoScroll = True
                lbl2.Text = "长图模式"
                tip.SetToolTip(btns, "悬停：智能概览（鸟瞰图）" & vbNewLine & "左击：缩放（更改显示大小）" & vbNewLine & "右击：实际大小")
            ' Example: 5000x1000 in an 800x600 panel gives 5000 > 1000*21\9 = 2333, so wide mode
            ' applies.
            ElseIf .Image.Width > Pal1.Width AndAlso .Image.Width > .Image.Height * 21 \ 9 Then
                .Dock = DockStyle.None
                If .Image.Height > Pal1.Height - SystemInformation.VerticalScrollBarWidth Then
                    ' Continuing that example with a 17 px scroll bar, the height becomes 583 and
                    ' the width 5000*583\1000 = 2915.
                    .SetBounds(0, 0, .Image.Width * (Pal1.Height - SystemInformation.HorizontalScrollBarHeight) \ .Image.Height, Pal1.Height - SystemInformation.HorizontalScrollBarHeight)
                Else
                    .SetBounds(0, (Pal1.Height - .Image.Height - SystemInformation.HorizontalScrollBarHeight) \ 2, .Image.Width, .Image.Height)
                End If
                Pal1.AutoScroll = True
                lbl2.Text = "全景模式"
                tip.SetToolTip(btns, "悬停：智能概览（鸟瞰图）" & vbNewLine & "左击：缩放（更改显示大小）" & vbNewLine & "右击：实际大小")
            Else
                ' Ordinary pictures need no scrolling, so AutoScroll stays off as set at the top.
                If .Image.Height > Pal1.Height OrElse .Image.Width > Pal1.Width Then
                    .Dock = DockStyle.Fill
                Else
                    .Dock = DockStyle.None
                    .SetBounds((Pal1.Width - .Image.Width) \ 2, (Pal1.Height - .Image.Height) \ 2, .Image.Width, .Image.Height)
                End If
                lbl2.Hide()
                tip.SetToolTip(btns, "悬停：适应窗口" & vbNewLine & "左击：缩放（更改显示大小）" & vbNewLine & "右击：实际大小")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Cancels any load still in progress so its completion cannot overwrite the newly chosen file.
    ''' </summary>
    Private Sub OFD1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OFD1.FileOk
        Pic1.CancelAsync()
        reduceram()

        Pic1.LoadAsync(OFD1.FileName)
    End Sub

    Private Sub Pic1_LoadCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles Pic1.LoadCompleted
        Try
            ' Any failure in this outer block, such as a file that did not load as an image, skips
            ' to the next file in the folder through Bn_Click.
            Try
                ' A web address has no parent folder; folder then keeps the last one.
                folder = My.Computer.FileSystem.GetParentPath(Pic1.ImageLocation)
            Catch
            End Try
            Try
                ' When the two bytes of property item 274 read 06-00, the picture is turned a
                ' quarter turn clockwise before layout. A missing property throws and is ignored.
                If BitConverter.ToString(Pic1.Image.GetPropertyItem(274).Value) = "06-00" Then
                    Pic1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
                End If
                Pic1.Refresh()
            Catch

            End Try
            AutoLO()
            Me.Text = My.Computer.FileSystem.GetName(Pic1.ImageLocation) & " - 超级看图 极速版"
            reduceram()
        Catch
            Bn_Click(sender, e)
            lbl2.Text = "跳过无效文件..."
        End Try
        Pic1.Show()
        Try
            ' Samples the pixel at mid-width, one third down. If all three channels are above 180,
            ' each is darkened by 75 so the toolbar stands out; (200,220,190) becomes
            ' (125,145,115).
            Dim PicbackColor1 As Color = CType(Pic1.Image, Bitmap).GetPixel(Pic1.Image.Width \ 2, Pic1.Image.Height \ 3)
            If PicbackColor1.R > 180 AndAlso PicbackColor1.G > 180 AndAlso PicbackColor1.B > 180 Then
                Pal2.BackColor = Color.FromArgb(PicbackColor1.R - 75, PicbackColor1.G - 75, PicbackColor1.B - 75)
            Else
                Pal2.BackColor = Color.FromArgb(PicbackColor1.R, PicbackColor1.G, PicbackColor1.B)
            End If

            ' The viewing panel takes the colour near the picture's left edge, so the margins
            ' around a centred picture blend with it.
            Dim PicbackColor2 As Color = CType(Pic1.Image, Bitmap).GetPixel(1, Pic1.Image.Height \ 3)
            Pal1.BackgroundImage = Nothing
            Pal1.BackColor = Color.FromArgb(PicbackColor2.R, PicbackColor2.G, PicbackColor2.B)
            If Pic1.Size = Pic1.Image.Size Then
                Pal1.BackgroundImage = My.Resources.background
            End If
        Catch
            ' Fallback colours for when the image is not a Bitmap or sampling throws.
            Pal1.BackColor = Color.FromArgb(245, 250, 239)
            Pal2.BackColor = Color.FromArgb(81, 180, 27)
        End Try
    End Sub

    Private Sub Tbr1_Scroll(sender As Object, e As EventArgs) Handles Tbr1.Scroll
        If Pic1.Image Is Nothing Then Exit Sub
        Pic1.Dock = DockStyle.None
        With Tbr1
            ' 100 means actual size. Lower values scale the picture down to that percent. Higher
            ' values map to value*34-3300 percent, so 101 gives 134% and 150 gives 1800%.
            If .Value = 100 Then
                Pic1.SetBounds((Pal1.Width - Pic1.Image.Width) \ 2, (Pal1.Height - Pic1.Image.Height) \ 2, Pic1.Image.Width, Pic1.Image.Height)
                lbl2.Text = "实际大小"
            ElseIf .Value < 100 Then
                Pic1.Size = Pic1.Image.Size
                ' Pic1 is reset to the image size first, so scaling starts from 100% and not from
                ' the previous zoom.
                Pic1.Scale(New SizeF(.Value / 100.0F, .Value / 100.0F))
                Pic1.Left = (Pal1.Width - Pic1.Width) \ 2
                Pic1.Top = (Pal1.Height - Pic1.Height) \ 2
                lbl2.Text = .Value & "%"
            Else
                ' Stops enlarging once either side reaches 65535 px, and shows a message that the
                ' maximum is reached.
                If Pic1.Height < 65535 AndAlso Pic1.Width < 65535 Then
                    lbl2.Text = .Value * 34 - 3300 & "%"
                    Pic1.Size = New System.Drawing.Size(Pic1.Image.Width * (.Value * 34 - 3300) \ 100, Pic1.Image.Height * (.Value * 34 - 3300) \ 100)
                    Pic1.Left = (Pal1.Width - Pic1.Width) \ 2
                    Pic1.Top = (Pal1.Height - Pic1.Height) \ 2
                Else
                    lbl2.Show()
                    lbl2.Text = "已放到最大"
                End If
            End If
        End With
    End Sub

    Private Sub Frmmain_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Or e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub Frmmain_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        With Tbr1
            If e.Delta > 0 Then
                ' Steps of 7: values at or above 193 are not raised and values at or below 7 are
                ' not lowered, so each step stays within the range the zoom code handles.
                If .Value < 193 Then .Value += 7
            ElseIf e.Delta < 0 Then
                If .Value > 7 Then .Value -= 7
            End If
            Tbr1_Scroll(sender, e)
        End With
    End Sub

    Private Sub Pic1_MouseDown(sender As Object, e As MouseEventArgs) Handles Pic1.MouseDown
        Tbr1.Hide()
        ' Dragging and the side-button nudge only apply when the picture is positioned by hand,
        ' not docked to fill.
        If Pic1.Dock <> DockStyle.Fill Then
            If e.Button = MouseButtons.XButton1 Then
                Pic1.Left = Pic1.Left - 10
            End If
            If e.Button = MouseButtons.Left Then
                Me.Dragging = True
                ' The offset combines the click point inside Pic1, the window border and caption
                ' sizes, and the form's screen position. Adding it to the screen mouse position
                ' yields a location in the panel's coordinates.
                Me.DragOffset = New System.Drawing.Point(-e.X - SystemInformation.BorderSize.Width - Me.Left, -e.Y - SystemInformation.CaptionHeight - Me.Top)
            End If
        End If
    End Sub

    Private Sub Pic1_MouseMove(sender As Object, e As MouseEventArgs) Handles Pic1.MouseMove
        If Me.Dragging Then
            Pic1.Size = Pic1.Size
            Dim mp As Point = Control.MousePosition
            mp.Offset(Me.DragOffset)
            Pic1.Location = mp
        End If
        ' e.Y is in picture coordinates, so Pal1.Height - Pic1.Top converts the panel's bottom
        ' edge into them. Pointing within three toolbar heights of that edge pops the toolbar up
        ' and restarts the hide delay.
        If e.Y > Pal1.Height - Pic1.Top - 3 * Pal2.Height Then
            tmr1.Stop()
            Tmr2.Stop()
            Pal2.Top = Pal1.Height - Pal2.Height
            tmr1.Start()
        End If
    End Sub

    Private Sub Pic1_MouseUp(sender As Object, e As MouseEventArgs) Handles Pic1.MouseUp
        If e.Button = MouseButtons.Left Then
            Me.Dragging = False
            Pic1.Cursor = Cursors.Default
        End If
        ' Any release re-shows the toolbar and restarts its hide delay: tmr1 waits, then Tmr2
        ' slides it down.
        tmr1.Stop()
        Tmr2.Stop()
        Pal2.Top = Pal1.Height - Pal2.Height
        tmr1.Start()
    End Sub

    Private Sub rc_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles rc.DoWork
        Try
            SetProcessWorkingSetSize(Process.GetCurrentProcess.Handle, -1, -1)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Parent folder of the last image loaded from a local path; Bn_Click and Btnleft_Click list
    ''' their files from it.
    ''' </summary>
    Public folder As String

    Private Sub btnx_MouseDown(sender As Object, e As MouseEventArgs) Handles btnx.MouseDown
        If e.Button = MouseButtons.Right AndAlso Pic1.Image IsNot Nothing Then
            Pic1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
            AutoLO()
            Pic1.Refresh()
            savepic()
        End If
    End Sub

    Private Sub FlSave_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles FlSave.DoWork
        Try
            ' Overwrites the file the picture came from. Any exception is passed as the result so
            ' the completed handler can report it.
            Pic1.Image.Save(Pic1.ImageLocation)
        Catch ex As Exception
            e.Result = ex
        End Try
    End Sub

    Private Sub FlSave_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles FlSave.RunWorkerCompleted
        ' A non-null result appears only when the save threw.
        If e.Result IsNot Nothing Then
            lbl2.Show()
            lbl2.Text = "保存失败"
        End If
    End Sub

    Private Sub Pal1_MouseDown(sender As Object, e As MouseEventArgs) Handles Pal1.MouseDown, Pal2.MouseDown
        Tbr1.Hide()
        tmr1.Stop()
        Tmr2.Stop()
        Pal2.Top = Pal1.Height - Pal2.Height
        tmr1.Start()
    End Sub

    Private Sub Frmmain_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Show()
        reduceram()
    End Sub

    Private Sub btno_Click(sender As System.Object, e As System.EventArgs) Handles btno.Click
        reduceram()
        OFD1.ShowDialog()
    End Sub
    
    Private Sub Frmmain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        With e
            ' Left, Up and PageUp go to the previous file; Right, Down and PageDown go to the
            ' next. Ctrl+O opens a file, and Ctrl with the numpad minus zooms out one step.
            If .KeyCode = Keys.Left OrElse .KeyCode = Keys.Up OrElse .KeyCode = Keys.PageUp Then Btnleft_Click(sender, e)
            If .KeyCode = Keys.Right OrElse .KeyCode = Keys.Down OrElse .KeyCode = Keys.PageDown Then Bn_Click(sender, e)
            If .Control Then
                If .KeyCode = Keys.O Then btno_Click(sender, e)
                If .KeyCode = Keys.Subtract Then
                    If Tbr1.Value > 7 Then Tbr1.Value = Tbr1.Value - 7
                    Tbr1_Scroll(sender, e)
                End If
            End If
        End With
    End Sub

    Private Sub Frmmain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled: the window hides and Form1 is shown modally.
        e.Cancel = True
        Me.Hide()
        Form1.ShowDialog()
    End Sub

    Private Sub Frmmain_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        With Pic1
            .CancelAsync()
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                ' Only the first dropped file is loaded; further files are ignored.
                Dim pic As String() = e.Data.GetData(DataFormats.FileDrop)
                .LoadAsync(pic(0))

                Me.Text = My.Computer.FileSystem.GetName(.ImageLocation) & " - 超级看图 极速版"
            Else
                .Image = Nothing
                ' Dropped text is passed to LoadAsync as a path or address.
                .LoadAsync(e.Data.GetData(DataFormats.Text))
                Me.Text = My.Computer.FileSystem.GetName(.ImageLocation) & " - 超级看图 极速版"
            End If
        End With
    End Sub

    Private Sub Bn_Click(sender As Object, e As EventArgs) Handles Bn.Click
        Try
            Dim p As Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(folder)
            Try
                ' IndexOf returns -1 when the current picture is not in the list, so index 0
                ' loads. Past the last file, Item throws and the Catch wraps to the first.
                Dim currentpic As Integer = p.IndexOf(Pic1.ImageLocation)
                Pic1.LoadAsync(p.Item(currentpic + 1))
            Catch
                Pic1.LoadAsync(p.Item(0))
            End Try
        Catch

        End Try
    End Sub

    Private Sub btns_Click(sender As System.Object, e As System.EventArgs) Handles btns.Click
        Tbr1.Show()
    End Sub

    Private Sub Pic1_LoadProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles Pic1.LoadProgressChanged
        ' Skips 100% so the final progress event leaves no loading message behind.
        If e.ProgressPercentage <> 100 Then lbl2.Text = "加载中... " & e.ProgressPercentage & "%"
    End Sub

    Private Sub lbl2_TextChanged(sender As Object, e As EventArgs) Handles lbl2.TextChanged
        lbl2.Show()
        ' Restarting Timer1 on every change keeps each new message up for a full interval before
        ' Timer1_Tick hides it.
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub tmr1_Tick(sender As System.Object, e As System.EventArgs) Handles tmr1.Tick
        Tmr2.Start()
    End Sub

    Private Sub Tmr2_Tick(sender As System.Object, e As System.EventArgs) Handles Tmr2.Tick
        ' Slides the toolbar 11 px down per tick and stops once it is fully below the panel.
        Pal2.Top = Pal2.Top + 11
        If Pal2.Top > Pal1.Height Then
            Tmr2.Stop()
        End If
    End Sub

    Private Sub Pal1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Pal1.MouseMove
        ' Here e.Y is already in panel coordinates, so no offset is needed, unlike in
        ' Pic1_MouseMove.
        If e.Y > Pal1.Height - 3 * Pal2.Height Then
            tmr1.Stop()
            Tmr2.Stop()
            Pal2.Top = Pal1.Height - Pal2.Height
            tmr1.Start()
        End If
    End Sub

    Private Sub btnset_Click(sender As System.Object, e As System.EventArgs) Handles btnset.Click
        Context1.Show(btnset, New System.Drawing.Point(0, 0))
    End Sub

    Private Sub 官方论坛ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 官方论坛ToolStripMenuItem.Click
        ' Process.Start with an address opens it through the shell's default handler.
        Process.Start("http://forum.picviewer.example/gbook/index.asp?username=viewerdev")
    End Sub

    Private Sub 赞助DonateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 赞助DonateToolStripMenuItem.Click
        Process.Start("http://picviewer.example/alphapic/")
    End Sub

    Private Sub 腾讯ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 腾讯ToolStripMenuItem.Click
        Process.Start("http://t.qq.com/example_viewer")
    End Sub

    Private Sub 官方网站ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 官方网站ToolStripMenuItem.Click
        Process.Start("http://picviewer.example/alphapic/")
    End Sub

    Private Sub Btnleft_Click(sender As System.Object, e As System.EventArgs) Handles Btnleft.Click
        Try
            Dim p As Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(folder)
            Dim currentpic As Integer = p.IndexOf(Pic1.ImageLocation)
            Dim maxpic As Integer = p.Count
            Try
                ' At the first file, index -1 throws, and so does -2 when the current picture was
                ' not found. Both cases wrap to the last file. Example: with 5 files and the
                ' current one at 0, file 4 loads.
                Pic1.LoadAsync(p.Item(currentpic - 1))
            Catch
                Pic1.LoadAsync(p.Item(maxpic - 1))
                lbl2.Text = "已是第一张"
            End Try
        Catch

        End Try
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        lbl2.Hide()
        Timer1.Stop()
    End Sub

    Private Sub 关于ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        AboutBox2.ShowDialog()
    End Sub

    Private Sub btns_MouseDown(sender As Object, e As MouseEventArgs) Handles btns.MouseDown
        If e.Button = MouseButtons.Right AndAlso Pic1.Image IsNot Nothing Then
            Pic1.Dock = DockStyle.None
            ' Shows the picture at natural size, centred. The offsets go negative when the picture
            ' is larger than the panel.
            Pic1.SetBounds((Pal1.Width - Pic1.Image.Width) \ 2, (Pal1.Height - Pic1.Image.Height) \ 2, Pic1.Image.Width, Pic1.Image.Height)
            lbl2.Text = "实际大小"
        End If
    End Sub

    Private Sub btnx_Click(sender As System.Object, e As System.EventArgs) Handles btnx.Click
        ' Left click rotates a quarter turn counter-clockwise; right click, in btnx_MouseDown,
        ' rotates clockwise. AutoLO runs again because width and height swap.
        If Pic1.Image Is Nothing Then Exit Sub
        Pic1.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
        AutoLO()
        Pic1.Refresh()
        savepic()
    End Sub

    ''' <summary>
    ''' Hovering any toolbar control stops the hide delay so the toolbar stays up. Pal2_MouseLeave
    ''' starts the delay again.
    ''' </summary>
    Private Sub btnset_MouseEnter(sender As Object, e As EventArgs) Handles btnset.MouseEnter, btno.MouseEnter, btns.MouseEnter, Bn.MouseEnter, btnx.MouseEnter, Btnleft.MouseEnter, Pal2.MouseEnter
        tmr1.Stop()
    End Sub

    Private Sub lbl2_MouseDown(sender As Object, e As MouseEventArgs) Handles lbl2.MouseDown
        lbl2.Hide()
    End Sub

    Private Sub Frmmain_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Pic1.Image IsNot Nothing Then AutoLO()
        ' Below 1200 px the toolbar spans the panel. Wider panels centre a 1200 px toolbar; at
        ' 1600 px its left is 200.
        If Pal1.Width < 1200 Then
            Pal2.Left = 0
            Pal2.Width = Pal1.Width
        Else
            Pal2.Width = 1200
            Pal2.Left = (Pal1.Width - Pal2.Width) / 2
        End If
    End Sub

    Private Sub Pal2_MouseLeave(sender As Object, e As EventArgs) Handles Pal2.MouseLeave
        tmr1.Start()
    End Sub

    Private Sub 新浪微博ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 新浪微博ToolStripMenuItem.Click
        Process.Start("http://weibo.com/example_viewer/")
    End Sub

    ''' <summary>
    ''' Repeats the form's key mapping for keys that reach a focused child control.
    ''' </summary>
    Private Sub btnset_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles btnset.KeyDown, btno.KeyDown, btns.KeyDown, Bn.KeyDown, btnx.KeyDown, Btnleft.KeyDown, Tbr1.KeyDown, lbl2.KeyDown
        With e
            If .KeyCode = Keys.Left OrElse .KeyCode = Keys.Up OrElse .KeyCode = Keys.PageUp Then Btnleft_Click(sender, e)
            If .KeyCode = Keys.Right OrElse .KeyCode = Keys.Down OrElse .KeyCode = Keys.PageDown Then Bn_Click(sender, e)
            If .Control Then
                If .KeyCode = Keys.O Then btno_Click(sender, e)
                If .KeyCode = Keys.Subtract Then
                    If Tbr1.Value > 7 Then Tbr1.Value = Tbr1.Value - 7
                    Tbr1_Scroll(sender, e)
                End If
            End If
        End With
    End Sub

    Private Sub lbl2_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles lbl2.PreviewKeyDown, Tbr1.PreviewKeyDown, btno.PreviewKeyDown, Btnleft.PreviewKeyDown, btns.PreviewKeyDown, Bn.PreviewKeyDown, btnset.PreviewKeyDown, btnx.PreviewKeyDown
        ' Marking every key as an input key lets arrows and paging keys reach KeyDown instead of
        ' moving focus between controls.
        e.IsInputKey = True
    End Sub

End Class

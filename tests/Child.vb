' The close test runs this as a child process, since closing Form1 ends the whole process.
Module Child
    Sub Main()
        Dim f = APV.My.MyProject.Forms.Frmmain
        Dim form1 = APV.My.MyProject.Forms.Form1
        f.Show()
        f.Location = New Point(51, 52)
        AddHandler form1.Shown, Sub()
                                    If f.Visible Then Environment.Exit(2)
                                    form1.Close()
                                End Sub
        f.Close()
        Environment.Exit(3)
    End Sub
End Module

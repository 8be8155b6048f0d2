Public Class Form1

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Frmmain only hides when closed, so the program ends here, keeping its settings.
        My.Settings.Save()
        End
    End Sub
End Class

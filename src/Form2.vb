''' <summary>
''' Records the primary screen as numbered PNG frames into a chosen folder. Button1 asks for a
''' folder, resets the counter and starts Timer1. Each tick grabs the whole primary screen and saves
''' it under the next number. Button2 stops the timer.
''' </summary>
Public Class Form2
    Private dossier As String
    Private numero As Integer

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim folder As New FolderBrowserDialog
        If folder.ShowDialog = DialogResult.OK Then
            dossier = folder.SelectedPath
            numero = 0
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Using screenbitmap As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
            Using screengraphic As Graphics = Graphics.FromImage(screenbitmap)
                screengraphic.CopyFromScreen(0, 0, 0, 0, screenbitmap.Size, CopyPixelOperation.SourceCopy)
            End Using
            ' The counter goes up before the save, so the first frame is 1.png. Choosing a folder
            ' resets it to 0, so a new run writes again from 1.png.
            numero += 1
            screenbitmap.Save(IO.Path.Combine(dossier, numero & ".png"), Imaging.ImageFormat.Png)
        End Using
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Timer1.Stop()
    End Sub
End Class

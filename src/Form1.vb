' Captures the primary screen into a picture box, opens image files into it and exports the shown
' image to disk. Each capture or open replaces the picture box's image and disposes the previous
' one afterward. Export reads whatever image the picture box currently holds. The update check
' compares a version folder on C:\ against the text of Label1 and downloads a new executable when
' that folder is missing.
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.IO


Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim screenx As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim screeny As Integer = Screen.PrimaryScreen.Bounds.Height
        Dim screenbitmap As New Bitmap(screenx, screeny)
        Dim screengraphic As Graphics = Graphics.FromImage(screenbitmap)
        ' Copies from the screen's origin to the bitmap's origin a block the size of the primary
        ' screen, so a 1920x1080 screen yields a 1920x1080 bitmap; other monitors are not
        ' included.
        screengraphic.CopyFromScreen(0, 0, 0, 0, New Size(screenx, screeny), CopyPixelOperation.SourceCopy)
        PictureBox1.Image = screenbitmap
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub CapturerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CapturerToolStripMenuItem1.Click
        ' With CheckBox1 checked the form goes fully transparent before the copy so it is meant to
        ' stay out of the capture.
        If CheckBox1.Checked Then
            Me.Opacity = 0

        End If
        Dim screenx As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim screeny As Integer = Screen.PrimaryScreen.Bounds.Height
        Dim screenbitmap As New Bitmap(screenx, screeny)
        Dim screengraphic As Graphics = Graphics.FromImage(screenbitmap)
        screengraphic.CopyFromScreen(0, 0, 0, 0, New Size(screenx, screeny), CopyPixelOperation.SourceCopy)
        ' Only the Graphics is disposed here; the bitmap goes on living as the picture box's
        ' image.
        screengraphic.Dispose()
        ' The previous image is held and disposed only after the new one is assigned, so the
        ' picture box never points at a disposed image.
        Dim oldimage As Image = PictureBox1.Image
        PictureBox1.Image = screenbitmap
        If oldimage IsNot Nothing Then oldimage.Dispose()
        ' Runs whether or not the form was hidden, so opacity is reset after every capture.
        Me.Opacity = 100
    End Sub

    Private Sub ExporterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExporterToolStripMenuItem.Click
        If PictureBox1.Image Is Nothing Then
            MsgBox("pas d'image à exporter", MsgBoxStyle.Exclamation, "exporter")
            Return
        End If
        Dim save As New SaveFileDialog
        save.Filter = "image png | *.png|image jpeg|*.jpg|oblelio image|*.gasli|obleliodata|*.obleliodata"
        save.FileName = ""
        save.Title = "choisir une destination"
        If save.ShowDialog = DialogResult.OK Then
            ' The extension is lowercased, so ".JPG" also gets JPEG encoding; every other
            ' extension goes to Save without a format, so the name alone does not pick the
            ' encoding.
            If Path.GetExtension(save.FileName).ToLower() = ".jpg" Then
                PictureBox1.Image.Save(save.FileName, ImageFormat.Jpeg)
            Else
                PictureBox1.Image.Save(save.FileName)
            End If
        End If
    End Sub

    Private Sub ActivéToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Opens mode_pro modally on every change, unchecking included, and blocks until it closes.
        mode_pro.ShowDialog()
    End Sub

    Private Sub OuvrirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirToolStripMenuItem.Click
        Dim open As New OpenFileDialog 'cree nouvelle instance open filedialog
        open.Filter = "oblelio image |*.gasli| png |*.png|obleliodata|*obleliodata|bitmap|*.bmp"
        open.Title = "selectionner fichier obleliodata ou gasli ou png"
        If open.ShowDialog = DialogResult.OK Then
            Dim oldimage As Image = PictureBox1.Image
            ' FromFile decodes by file content, not extension, so a .gasli or .obleliodata file
            ' loads only if it holds a format GDI+ can read.
            PictureBox1.Image = Image.FromFile(open.FileName)
            If oldimage IsNot Nothing Then oldimage.Dispose()
        End If

        If CheckBox1.Checked Then

        End If
    End Sub

    Private Sub CléDeLicenseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CléDeLicenseToolStripMenuItem.Click

        MsgBox("clé pro pour mode pro", MsgBoxStyle.Critical, "secret")
    End Sub

    Private Sub PasserEnModeEnregistreurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasserEnModeEnregistreurToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub MajAutoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MajAutoToolStripMenuItem.Click

    End Sub

    Private Sub RechercherDesMajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechercherDesMajToolStripMenuItem.Click

        ' Label1.Text serves as the version folder's name: with "v2" the check looks for C:\v2.
        If System.IO.Directory.Exists("C:\" + Label1.Text) = True Then
            MsgBox("derniere version", MsgBoxStyle.Information, "maj")
        Else
            MsgBox("ce n'est pas la derniere version", MsgBoxStyle.Information, "maj")
            ' DownloadFile is synchronous, so the window stays unresponsive until the download
            ' ends. The version's folder is made only once the download succeeded, so a failed one
            ' is tried again at the next check.
            System.IO.Directory.CreateDirectory("C:\capturecool")
            Try
                ' The address comes from the "urlmaj" app setting, and the file goes into the
                ' folder created just above.
                My.Computer.Network.DownloadFile(System.Configuration.ConfigurationManager.AppSettings("urlmaj"), "C:\capturecool/capture.exe")
                System.IO.Directory.CreateDirectory("C:\" + Label1.Text)
            Catch ex As System.Net.WebException
                MsgBox(ex.Message, MsgBoxStyle.Critical, "maj")
            End Try


        End If


    End Sub
End Class

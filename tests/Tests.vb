' Starts the real program through its own entry point and, once Form1 shows, drives its menus as a
' user would. The modal dialogs that a menu opens are answered from a timer while the call waits.
Module Tests
    ''' <summary>
    ''' These are the counts of tests that passed and failed. ok is the verdict of the running test:
    ''' Test resets it, and Check or an exception clears it.
    ''' </summary>
    Private passed, failed As Integer
    Private ok As Boolean
    ''' <summary>
    ''' Started sets this to Form1. Menu, Picture and Box all read it, so "start" must run before
    ''' the other tests.
    ''' </summary>
    Private window As Form
    ''' <summary>
    ''' A unique folder is created once when the module loads. Every file the tests write goes under
    ''' it, and it also becomes the working folder.
    ''' </summary>
    Private ReadOnly temp As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))).FullName

    Function Main() As Integer
        ' The update check makes its folders in the working folder.
        Directory.SetCurrentDirectory(temp)
        ' Invoke below blocks inside the program's message loop until the program ends. Because of
        ' that, the tests run from this tick on the UI thread. The tick stops itself first so the
        ' tests run once.
        Dim start As New Timer With {.Interval = 300}
        AddHandler start.Tick, Sub()
                                   start.Stop()
                                   Test("start", AddressOf Started)
                                   Test("exporter", AddressOf Exporter)
                                   Test("capturer", AddressOf Capturer)
                                   Test("ouvrir", AddressOf Ouvrir)
                                   Test("clé de license", AddressOf CleDeLicense)
                                   Test("mode pro box", AddressOf ModeProBox)
                                   Test("enregistreur", AddressOf Enregistreur)
                                   Test("maj", AddressOf Maj)
                                   ' Closing every open form ends the message loop. Invoke then
                                   ' returns and the totals are printed.
                                   For Each open In Application.OpenForms.Cast(Of Form).ToList : open.Close() : Next
                               End Sub
        start.Start()
        GetType(capture_d_ecran.Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Console.WriteLine(passed & " passed, " & failed & " failed")
        ' The exit code is 0 only when no check failed.
        Return If(failed = 0, 0, 1)
    End Function

    Sub Started()
        window = Application.OpenForms.OfType(Of capture_d_ecran.Form1).Single()
        Check(window.Visible AndAlso window.Text = "capture", "the program opens Form1")
    End Sub

    Sub Capturer()
        Menu("fichier", "capturer")
        Check(Picture.Image.Size = Screen.PrimaryScreen.Bounds.Size, "an image of the screen's size")
        ' The second capture runs with mode pro switched on. This checks that the window's opacity
        ' is 1 afterwards. The last Toggle switches mode pro off again.
        Toggle()
        Menu("fichier", "capturer")
        Check(window.Opacity = 1, "opaque again after a capture in mode pro")
        Toggle()
    End Sub

    Sub Exporter()
        ' This test runs before Capturer, so no image exists yet. The cancel poll is disposed
        ' afterwards so that it cannot answer the save dialog of the later export if no file
        ' dialog opened here.
        Dim cancel = Answer("DialogForm", Sub(dialog) Press(dialog, "Cancel"))
        Dim said = Message(Sub() Menu("fichier", "exporter"))
        cancel.Dispose()
        Check(said = "exporter: pas d'image à exporter", "before any capture, says there is no image")
        Menu("fichier", "capturer")
        Dim saved = Path.Combine(temp, "export.png")
        ' The answer must be armed before the menu click, because the click blocks in the modal
        ' dialog until the poll presses Save.
        Choose(saved, "Save")
        Menu("fichier", "exporter")
        Using written = Image.FromFile(saved)
            Check(written.Size = Picture.Image.Size, "reads back with the captured image's size")
        End Using
    End Sub

    Sub Ouvrir()
        Dim chosen = Path.Combine(temp, "chosen.png")
        Using drawn As New Bitmap(40, 30)
            drawn.Save(chosen, Imaging.ImageFormat.Png)
        End Using
        ' The 40×30 size differs from the screen's, so the check shows that this file was loaded
        ' rather than an earlier capture.
        Choose(chosen, "Open")
        Menu("fichier", "ouvrir")
        Dim shown = Picture.Image
        Check(shown.Size = New Size(40, 30), "the chosen file shows")
        Answer("DialogForm", Sub(dialog) Press(dialog, "Cancel"))
        Menu("fichier", "ouvrir")
        ' Is compares object identity, so this proves the cancel did not replace the image.
        Check(Picture.Image Is shown, "cancel leaves it as it was")
    End Sub

    Sub CleDeLicense()
        Check(Message(Sub() Menu("edition", "mode pro", "clé de license")) = "secret: clé pro pour mode pro", "the message")
    End Sub

    Sub ModeProBox()
        Check(Toggle() AndAlso Toggle(), "mode_pro opens on each toggle")
    End Sub

    Sub Enregistreur()
        Menu("enregistreur", "passer en mode enregistreur")
        Dim recorder = Application.OpenForms.Cast(Of Form).Single(Function(open) open.Text = "enregistreur")
        Dim folder = Directory.CreateDirectory(Path.Combine(temp, "frames")).FullName
        Answer("DialogForm", Sub(dialog)
                                 ' The Mono folder dialog form keeps its FolderBrowserDialog in
                                 ' the private field "owner". Setting SelectedPath there makes OK
                                 ' return this folder.
                                 Dim browser As FolderBrowserDialog = dialog.GetType.GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialog)
                                 browser.SelectedPath = folder
                                 Press(dialog, "OK")
                             End Sub)
        Press(recorder, "enregistrer")
        Wait(1800)
        Press(recorder, "arrêter")
        ' Frames are counted right after the stop. The wait that follows checks that no more
        ' appear, and the names run 1..frames because the counter restarts at 0.
        Dim frames = Directory.GetFiles(folder).Length
        Wait(1200)
        Check(frames >= 2 AndAlso Directory.GetFiles(folder).Length = frames, "frames while recording, none after")
        For n = 1 To frames
            Using frame = Image.FromFile(Path.Combine(folder, n & ".png"))
                Check(frame.Size = Screen.PrimaryScreen.Bounds.Size, "frame " & n & " of the screen's size")
            End Using
        Next
        ' All PNGs under temp are counted before the cancelled start, so any new file anywhere
        ' would change the count.
        Dim images = Directory.GetFiles(temp, "*.png", SearchOption.AllDirectories).Length
        Answer("DialogForm", Sub(dialog) Press(dialog, "Cancel"))
        Press(recorder, "enregistrer")
        Wait(1200)
        Check(Directory.GetFiles(temp, "*.png", SearchOption.AllDirectories).Length = images, "cancel writes nothing")
    End Sub

    ' The test's App.config points urlmaj at this listener; nothing listens there for the first check.
    Sub Maj()
        ' These bytes are written as the body of every request and compared with the downloaded
        ' file.
        Dim served As Byte() = {77, 65, 74, 33}
        Dim requests = 0
        ' At this point no listener is running yet. Two message boxes are expected, and no version
        ' folder may be made.
        Check(Message(Sub() Menu("maj auto", "rechercher des maj")).StartsWith("maj: ce n'est pas la derniere version, maj: ") AndAlso Not Directory.Exists("C:\version 17.44"), "a failed download says so and is tried again")
        Using listener As New Net.HttpListener
            listener.Prefixes.Add("http://127.0.0.1:48765/")
            listener.Start()
            Dim server As New Threading.Thread(Sub()
                                                   Try
                                                       Do
                                                           Dim context = listener.GetContext()
                                                           ' The counter is written on the server thread and
                                                           ' read on the UI thread at the last check.
                                                           requests += 1
                                                           context.Response.OutputStream.Write(served, 0, served.Length)
                                                           context.Response.Close()
                                                       Loop
                                                   Catch
                                                   End Try
                                               End Sub) With {.IsBackground = True}
            server.Start()
            Check(Message(Sub() Menu("maj auto", "rechercher des maj")) = "maj: ce n'est pas la derniere version", "then says so again")
            Check(Directory.Exists("C:\version 17.44") AndAlso File.ReadAllBytes("C:\capturecool/capture.exe").SequenceEqual(served), "the folders are made and the new version fetched")
            ' requests = 1 means the second check made no request.
            Check(Message(Sub() Menu("maj auto", "rechercher des maj")) = "maj: derniere version" AndAlso requests = 1, "the second check fetches nothing")
        End Using
    End Sub

    Sub Test(name As String, body As Action)
        ok = True
        Try
            ' An exception marks the test failed and is printed. This lets the remaining tests
            ' still run.
            body()
        Catch ex As Exception
            ok = False
            Console.WriteLine("  " & ex.ToString)
        End Try
        If ok Then passed += 1 Else failed += 1
        Console.WriteLine(If(ok, "ok   ", "FAIL ") & name)
    End Sub

    Sub Check(condition As Boolean, what As String)
        ' Check does not throw, so every check in a test reports.
        If Not condition Then ok = False : Console.WriteLine("  not so: " & what)
    End Sub

    ' Acts on the dialog of that type once it shows. The wait lets Mono's file dialog finish the
    ' thumbnails of the folder it opens in: a button pressed before that deadlocks it.
    Function Answer(typeName As String, act As Action(Of Form)) As Timer
        ' The timer polls every 100 ms for a visible form with that type name. It disposes itself
        ' at the first match so it acts only once. Wait keeps messages flowing during the pause,
        ' and the timer is returned so the caller can cancel it if no dialog comes.
        Dim poll As New Timer With {.Interval = 100}
        AddHandler poll.Tick, Sub()
                                  Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(open) open.GetType.Name = typeName AndAlso open.Visible)
                                  If dialog Is Nothing Then Return
                                  poll.Dispose()
                                  Wait(500)
                                  act(dialog)
                              End Sub
        poll.Start()
        Return poll
    End Function

    Sub Press(owner As Control, text As String)
        ' First throws when no button has that text, and the test then fails.
        owner.Controls.OfType(Of Button).First(Function(button) button.Text = text).PerformClick()
    End Sub

    ' Types the file name into the next file dialog and presses its button.
    Sub Choose(fileName As String, button As String)
        Answer("DialogForm", Sub(dialog)
                                 ' The file dialog's only editable combo box is its file name
                                 ' field.
                                 dialog.Controls.OfType(Of ComboBox).Single(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                 Press(dialog, button)
                             End Sub)
    End Sub

    ' The captions and texts of the message boxes that the action opens, each answered with OK.
    Function Message(act As Action) As String
        Dim said = ""
        Dim poll As Timer = Nothing
        Dim answerBox As Action(Of Form) = Nothing
        ' After each box this re-arms a new poll, so a chain of boxes is captured. The texts are
        ' joined with ", ". For example, boxes "maj"/"A" then "maj"/"B" give "maj: A, maj: B". The
        ' text is read from the private field msgbox_text.
        answerBox = Sub(box)
                        said &= If(said = "", "", ", ") & box.Text & ": " & box.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)
                        Press(box, "OK")
                        poll = Answer("MessageBoxForm", answerBox)
                    End Sub
        poll = Answer("MessageBoxForm", answerBox)
        Try
            act()
        Finally
            ' poll always holds the latest armed timer, so this removes the one still waiting,
            ' even if act threw.
            poll.Dispose()
        End Try
        Return said
    End Function

    ' Toggles the "mode pro" box and answers the dialog it opens; true when that dialog showed.
    Function Toggle() As Boolean
        Dim shown = False
        ' The answer is armed before the box changes, because the change opens mode_pro modally.
        ' shown stays False if it never opened.
        Answer("mode_pro", Sub(dialog)
                               shown = dialog.Text = "mode pro"
                               Press(dialog, "ok")
                           End Sub)
        Box.Checked = Not Box.Checked
        Return shown
    End Function

    Sub Menu(ParamArray path As String())
        Dim items = window.MainMenuStrip.Items
        Dim item As ToolStripMenuItem = Nothing
        ' Each caption is looked up among the items of the previous level, and only the last item
        ' is clicked.
        For Each caption As String In path
            item = items.OfType(Of ToolStripMenuItem).First(Function(candidate) candidate.Text = caption)
            items = item.DropDownItems
        Next
        item.PerformClick()
    End Sub

    Function Picture() As PictureBox
        ' Single throws unless Form1 holds exactly one such control.
        Return window.Controls.OfType(Of PictureBox).Single()
    End Function

    Function Box() As CheckBox
        Return window.Controls.OfType(Of CheckBox).Single()
    End Function

    Sub Wait(milliseconds As Integer)
        Dim until = Now.AddMilliseconds(milliseconds)
        ' Messages are pumped while waiting, so timers, dialogs and the recorder keep running on
        ' this UI thread. The loop sleeps 20 ms between pumps.
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub
End Module

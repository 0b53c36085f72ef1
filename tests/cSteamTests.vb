Imports System.IO, System.Net, System.Net.Sockets, System.Reflection, System.Threading

' Mono's Windows Forms wants every window on one thread: xunit's one worker thread runs all the tests.
<Assembly: CollectionBehavior(MaxParallelThreads:=1)>

' Drives the main form as a user would, with the stand-ins from stubs/: the update site on a free port of
' 127.0.0.1 behind http_proxy, taskschd.msc on PATH and the ALSA device through XDG_CONFIG_HOME.
Public Class cSteamTests
    Implements IDisposable

    ''' <summary>
    ''' Resolves four levels up from the test binary's folder, so the stubs folder must sit at that
    ''' distance from the build output; the update files, the PATH entry and XDG_CONFIG_HOME all
    ''' come from it.
    ''' </summary>
    Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
    ''' <summary>
    ''' Being Shared, this random temporary folder is created once and is the served root for every
    ''' test.
    ''' </summary>
    Shared ReadOnly Site As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' Holds the message box texts noted by Dismiss, in answer order. xunit builds a new instance
    ''' for each test, so each test starts with an empty list.
    ''' </summary>
    ReadOnly Messages As New List(Of String)
    Private Window As cSteam

    ''' <summary>
    ''' Runs once, before any form is created: it starts serving Site and sets the environment the
    ''' program reads.
    ''' </summary>
    Shared Sub New()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' The thread is a background thread, so the endless Serve loop does not keep the process
        ' alive after the tests.
        Dim server As New Thread(Sub() UpdateSite.Serve(listener, Site)) With {.IsBackground = True}
        server.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://" & listener.LocalEndpoint.ToString())
        ' Putting Stubs first makes its taskschd.msc win over any other on PATH.
        Environment.SetEnvironmentVariable("PATH", Stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Stubs)
    End Sub

    Sub New()
        ' Each test gets a fresh empty working directory, so relative files such as
        ' textboxfilter.txt, update.rar and played.raw never carry over between tests.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' This file is rewritten for every test because
        ' UpdateCheckDownloadsNewerVersionToChosenFile copies the files of stubs/updates into the
        ' shared Site with overwrite.
        File.WriteAllText(Path.Combine(Site, "version.html"), "cSteamMod=v1.0=http://updates.example/cSteamMod-v1.0.rar")
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' Window can still be Nothing here, when a test ends before Start assigns it.
        Window?.Dispose()
    End Sub

    ' Creates and shows the form as the program does: its Load runs the update check.
    Sub Start(ParamArray answers() As Action(Of Form))
        ' The form is kept in Window so that Dispose closes it after the test.
        Window = New cSteam()
        Run(AddressOf Window.Show, answers)
    End Sub

    ' Runs a user's action; the modal dialogs it opens get the answers in order. Any other dialog, or one
    ' that its answer leaves open for 3 s, is cancelled and fails the test.
    Sub Run(action As Action, ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        ' Counts the ticks on which each modal dialog was on top. At 100 ms a tick, 30 ticks is
        ' the 3 s limit.
        Dim ticks As New Dictionary(Of Form, Integer)
        Dim unexpected = 0
        Using timer As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       ' Takes the last open modal, visible form as the top
                                       ' dialog. This way a dialog opened from another's answer is
                                       ' handled before its parent.
                                       Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                       If dialog Is Nothing Then Return
                                       Dim seen = 0
                                       ticks.TryGetValue(dialog, seen)
                                       ticks(dialog) = seen + 1
                                       ' A dialog can take an answer only on the first tick it is
                                       ' seen.
                                       If seen = 0 AndAlso pending.Count > 0 Then
                                           ' A timer of its own answers, so that this one goes on ticking in a dialog that the answer opens.
                                           Dim answer = pending.Dequeue()
                                           Dim once As New Windows.Forms.Timer With {.Interval = 1}
                                           AddHandler once.Tick, Sub()
                                                                     ' The timer disposes itself before answering, so
                                                                     ' each answer runs once.
                                                                     once.Dispose()
                                                                     answer(dialog)
                                                                 End Sub
                                           once.Start()
                                       ElseIf seen = 0 OrElse seen = 30 Then
                                           unexpected += 1
                                           ' Setting DialogResult on a modal form closes it and
                                           ' returns to the code that showed it.
                                           dialog.DialogResult = DialogResult.Cancel
                                       End If
                                   End Sub
            timer.Start()
            ' The action runs on this thread. While a modal dialog is shown, its message loop
            ' keeps the timer ticking.
            action()
        End Using
        ' Fails if any answer went unused or any dialog was cancelled. For example, two answers
        ' for one dialog leave a pending count of 1.
        Assert.Equal(0, pending.Count + unexpected)
    End Sub

    Shared Function Press(text As String) As Action(Of Form)
        ' Matches the button text exactly. First throws if no button has that text.
        Return Sub(dialog) dialog.Controls.OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
    End Function

    ' Types a file name into a file dialog and accepts it.
    Shared Function Choose(fileName As String) As Action(Of Form)
        Return Sub(dialog)
                   ' The editable combo box, with DropDown style, is taken as the file name field.
                   dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    ' Notes a message box's text and closes it.
    Sub Dismiss(dialog As Form)
        ' Reads the non-public field msgbox_text by reflection. GetField gives Nothing when the
        ' dialog type lacks that field, and the call then throws.
        Messages.Add(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog))
        ' Clicks the first button, which is enough for a one-button message box.
        dialog.Controls.OfType(Of Button).First().PerformClick()
    End Sub

    Shared Sub Click(picture As PictureBox)
        ' PictureBox offers no PerformClick, so the protected OnClick is invoked to raise Click.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(picture, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Polls up to 100 times, 100 ms apart (about 10 s), pumping messages between checks. A final
    ''' check makes the assertion.
    ''' </summary>
    Shared Sub Eventually(condition As Func(Of Boolean))
        For i = 1 To 100
            If condition() Then Return
            Application.DoEvents()
            Thread.Sleep(100)
        Next
        Assert.True(condition())
    End Sub

    ' Writes a mono 16-bit 8 kHz .wav of 40000 samples, longer than ALSA's buffer, and returns its path.
    Shared Function Wave(name As String, seed As Integer) As String
        ' Sample i is (i × seed) Mod 3000. For seed 7, i = 500 gives 3500 Mod 3000 = 500. Each
        ' sample takes two bytes, 80000 bytes in all.
        Dim samples = Enumerable.Range(0, 40000).SelectMany(Function(i) BitConverter.GetBytes(CShort(i * seed Mod 3000))).ToArray()
        Using writer As New BinaryWriter(File.Create(name))
            ' The RIFF size counts the 36 header bytes after this field plus the data, 36 + 80000.
            writer.Write("RIFF".ToCharArray()) : writer.Write(36 + samples.Length) : writer.Write("WAVEfmt ".ToCharArray())
            ' The fmt chunk is 16 bytes: PCM format 1, one channel, 8000 Hz, and a byte rate of
            ' 8000 × 2 = 16000.
            writer.Write(16) : writer.Write(CShort(1)) : writer.Write(CShort(1)) : writer.Write(8000) : writer.Write(16000)
            ' Block align is 2 and there are 16 bits per sample. The header ends at 44 bytes,
            ' which the play test skips.
            writer.Write(CShort(2)) : writer.Write(CShort(16)) : writer.Write("data".ToCharArray()) : writer.Write(samples.Length)
            writer.Write(samples)
        End Using
        Return Path.GetFullPath(name)
    End Function

    <Fact>
    Sub StartRestoresBothPathsWithoutPromptWhenCurrentOrOffline()
        ' Saved paths the form is expected to show after loading, whether the update check
        ' succeeds or not.
        File.WriteAllLines("textboxfilter.txt", {"/sounds/custom.wav", "/steam/Friends/Message.wav"})
        ' Kept so the Finally can restore the proxy for later tests.
        Dim site = WebRequest.DefaultWebProxy
        ' Offline: nothing answers on port 1.
        For Each proxy In {site, New WebProxy("http://127.0.0.1:1")}
            WebRequest.DefaultWebProxy = proxy
            ' Disposes the previous round's form before making a new one.
            Window?.Dispose()
            Try
                Start()
            Finally
                WebRequest.DefaultWebProxy = site
            End Try
            Assert.Equal("/sounds/custom.wav", Window.customsound.Text)
            Assert.Equal("/steam/Friends/Message.wav", Window.steamsound.Text)
        Next
    End Sub

    <Fact>
    Sub UpdateCheckDownloadsNewerVersionToChosenFile()
        ' Copies every file of stubs/updates into the site, with overwrite.
        For Each served In Directory.GetFiles(Path.Combine(Stubs, "updates"))
            File.Copy(served, Path.Combine(Site, Path.GetFileName(served)), True)
        Next
        ' Placeholder content, so the comparison shows the file was overwritten.
        File.WriteAllText("update.rar", "v1.0")
        ' Answers the dialogs in order: Yes to the offer, the target file, then OK.
        Start(Press("Yes"), Choose(Path.GetFullPath("update.rar")), Press("OK"))
        Assert.Equal(File.ReadAllBytes(Path.Combine(Stubs, "updates", "cSteamMod-v1.1.rar")), File.ReadAllBytes("update.rar"))
    End Sub

    <Fact>
    Sub BrowseSetsBothSoundPaths()
        ' Different seeds give different sample data, so a copy can be told from its source.
        Dim custom = Wave("custom.wav", 7), steam = Wave("Message.wav", 3)
        Start()
        Run(AddressOf Window.Browse1.PerformClick, Choose(custom))
        Run(AddressOf Window.Browse2.PerformClick, Choose(steam))
        Assert.Equal(custom, Window.customsound.Text)
        Assert.Equal(steam, Window.steamsound.Text)
    End Sub

    <Fact>
    Sub ReplaceSavesPathsAndCopiesCustomSoundOverSteamSound()
        Dim custom = Wave("custom.wav", 7), steam = Wave("Message.wav", 3)
        Start()
        Window.customsound.Text = custom
        ' Only the custom field is filled, so Replace is expected to warn.
        Run(AddressOf Window.ReplaceButton.PerformClick, AddressOf Dismiss)
        Assert.Equal({"Field can't be empty!"}, Messages)
        Window.steamsound.Text = steam
        ' No dialog is expected now, so Run is not needed.
        Window.ReplaceButton.PerformClick()
        Assert.Equal({custom, steam}, File.ReadAllLines("textboxfilter.txt"))
        Assert.Equal(File.ReadAllBytes(custom), File.ReadAllBytes(steam))
    End Sub

    <Fact>
    Sub PlaySendsEachSoundsSamplesToTheDevice()
        Start()
        ' Each tuple pairs a play picture with its text box and a seed.
        For Each play In {(Window.Play1, Window.customsound, 7), (Window.Play2, Window.steamsound, 3)}
            ' A new subfolder per round keeps the first round's played.raw out of the second
            ' round's checks.
            Environment.CurrentDirectory = Directory.CreateDirectory(Path.GetRandomFileName()).FullName
            ' Skips the 44-byte header and keeps 8000 bytes, which is 4000 samples or half a
            ' second at 16000 bytes per second.
            Dim samples = File.ReadAllBytes(Wave("sound.wav", play.Item3)).Skip(44).Take(8000).ToArray()
            play.Item2.Text = Path.GetFullPath("sound.wav")
            Click(play.Item1)
            ' Waits until played.raw holds at least the compared bytes.
            Eventually(Function() File.Exists("played.raw") AndAlso New FileInfo("played.raw").Length >= samples.Length)
            Assert.Equal(samples, File.ReadAllBytes("played.raw").Take(samples.Length))
        Next
    End Sub

    <Fact>
    Sub PlayAndClipWithEmptyFieldWarnAndDoNothing()
        Start()
        ' A known value, to show the clicks leave the clipboard alone.
        Clipboard.SetText("before")
        For Each picture In {Window.Play1, Window.Play2, Window.Clip1, Window.Clip2}
            Run(Sub() Click(picture), AddressOf Dismiss)
        Next
        ' One warning is expected for each of the four pictures.
        Assert.Equal(Enumerable.Repeat("Field can't be empty!", 4), Messages)
        Assert.False(File.Exists("played.raw"))
        Assert.Equal("before", Clipboard.GetText())
    End Sub

    <Fact>
    Sub ClipCopiesEachPathToTheClipboard()
        File.WriteAllLines("textboxfilter.txt", {"/sounds/custom.wav", "/steam/Friends/Message.wav"})
        Start()
        Click(Window.Clip1)
        Assert.Equal("/sounds/custom.wav", Clipboard.GetText())
        Click(Window.Clip2)
        Assert.Equal("/steam/Friends/Message.wav", Clipboard.GetText())
    End Sub

    <Fact>
    Sub GenerateBuildsTheXcopyLine()
        File.WriteAllLines("textboxfilter.txt", {"/sounds/custom.wav", "/steam/Friends/Message.wav"})
        Start()
        Window.generateButton.PerformClick()
        Assert.Equal("xcopy ""/sounds/custom.wav"" ""/steam/Friends/Message.wav"" /Y", Window.TextBox9.Text)
    End Sub

    <Fact>
    Sub Clip3CopiesTheScript()
        Start()
        Window.generateButton.PerformClick()
        Click(Window.Clip3)
        ' With no textboxfilter.txt both fields are empty, which leaves empty quotes in the line.
        Assert.Equal("xcopy """" """" /Y", Clipboard.GetText())
    End Sub

    <Fact>
    Sub Clip3WithoutScriptAsksToGenerateAndLeavesClipboard()
        Start()
        Clipboard.SetText("before")
        ' The only dialog expected is the warning, which Dismiss notes.
        Run(Sub() Click(Window.Clip3), AddressOf Dismiss)
        Assert.Equal({"Please generate the script before trying to copy it!"}, Messages)
        Assert.Equal("before", Clipboard.GetText())
    End Sub

    <Fact>
    Sub SaveWritesTheScriptOverTheChosenBatFile()
        File.WriteAllLines("textboxfilter.txt", {"/sounds/custom.wav", "/steam/Friends/Message.wav"})
        File.WriteAllText("sound.bat", "@echo off" & vbCrLf)
        Start()
        Window.generateButton.PerformClick()
        Run(AddressOf Window.saveButton.PerformClick, Choose(Path.GetFullPath("sound.bat")), Press("OK"))
        ' Comparing raw bytes shows the file holds exactly the script as UTF-8: no byte order mark
        ' and no earlier "@echo off".
        Assert.Equal(Text.Encoding.UTF8.GetBytes(Window.TextBox9.Text), File.ReadAllBytes("sound.bat"))
    End Sub

    <Fact>
    Sub TaskButtonOpensTheTaskScheduler()
        Start()
        Window.taskButton.PerformClick()
        ' The log may appear only after the click returns, hence the polling.
        Eventually(Function() File.Exists("taskschd.log"))
        Assert.Equal({"taskschd.msc opened"}, File.ReadAllLines("taskschd.log"))
    End Sub
End Class

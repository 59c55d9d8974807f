Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' What the main window does, driven through the controls of the Form1 that the program's
''' application framework made.
''' </summary>
Public Class Form1Tests
    Implements IClassFixture(Of RunningProgram)

    ''' <summary>
    ''' The class fixture shares one running program, and so one Form1, with every test in this
    ''' class. Whatever a test leaves behind, such as the selected preset, Text1 or files in Media,
    ''' carries into the next test.
    ''' </summary>
    Private ReadOnly Program As RunningProgram
    ''' <summary>
    ''' Conversions write here, into the Media folder beside the program. Each output is named after
    ''' the input clip, with the extension of the chosen format.
    ''' </summary>
    Private ReadOnly Media As String = IO.Path.Combine(Multimedia_Converter.My.MyProject.Application.Info.DirectoryPath, "Media")

    Public Sub New(program As RunningProgram)
        Me.Program = program
    End Sub

    ''' <summary>
    ''' Form's controls are touched only inside Ui lambdas, so every read and click happens on the
    ''' UI thread that owns them.
    ''' </summary>
    Private Function Form() As Multimedia_Converter.Form1
        Return Program.Form
    End Function

    ''' <summary>Clicks Convert with the preset and waits for "Done".</summary>
    Private Sub Convert(preset As String)
        ' The click and the checks share one Invoke, so the checks see the state that the click
        ' handler set before the UI thread runs any later message.
        Program.Ui(Sub()
                       Form.Combo1.SelectedItem = preset
                       Form.Command1.PerformClick()
                       Assert.False(Form.Command1.Enabled Or Form.Command2.Enabled)
                       Assert.True(Form.Command3.Visible)
                   End Sub)
        ' Polls every 100 ms for up to 60 s. Command1 must also be enabled again, so "Done" alone
        ' does not end the wait.
        Assert.True(Program.WaitFor(Function() Form.Command1.Enabled AndAlso Form.Label9.Text = "Done", 60), "the conversion did not end")
        Program.Ui(Sub() AssertButtonsAreBack())
    End Sub

    Private Sub AssertButtonsAreBack()
        Assert.True(Form.Command1.Enabled And Form.Command2.Enabled)
        Assert.False(Form.Command3.Visible)
    End Sub

    Private Shared Function Probe(file As String, entries As String) As String
        ' -of csv=p=0 prints only the values, comma-separated, with no section name. A stereo WAV
        ' probed for codec_name,sample_rate,channels gives "pcm_s16le,44100,2", and Trim drops the
        ' trailing newline.
        Return RunningProgram.Run("ffprobe", "-v error -show_entries " & entries & " -of csv=p=0 """ & file & """").Trim()
    End Function

    <Fact>
    Public Sub BrowsePutsThePickedFileInText1AndLabel9()
        ' MakeClip(2) makes clip2.avi in the temp folder, or reuses it if it is already there.
        Dim clip = RunningProgram.MakeClip(2)
        Program.Pick(clip)
        Program.Ui(Sub()
                       Assert.Equal(clip, Form.Text1.Text)
                       ' Label9 names the file only, not its folder.
                       Assert.Equal("Loaded clip2.avi", Form.Label9.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ConvertWithAPresetWritesTheOutputWithThePresetsOptions()
        ' Both outputs are deleted first, so each probe reads a file from this run and not one
        ' left by an earlier run.
        Dim output = IO.Path.Combine(Media, "clip2.avi")
        Dim wave = IO.Path.Combine(Media, "clip2.wav")
        IO.File.Delete(output)
        IO.File.Delete(wave)
        Program.Pick(RunningProgram.MakeClip(2))
        Convert("WAVE Sound (WAV)")
        Assert.Equal("pcm_s16le,44100,2", Probe(wave, "stream=codec_name,sample_rate,channels"))
        Convert("AVI (MPEG4-XviD-Best Quality)")
        ' -select_streams v limits the probe to the video stream, so exactly one line of values
        ' comes back.
        Assert.Equal("mpeg4,xvid,320,240", Probe(output, "stream=codec_name,codec_tag_string,width,height -select_streams v"))
    End Sub

    <Fact>
    Public Sub ConvertWithCustomFormatUsesTheCustomControls()
        Dim output = IO.Path.Combine(Media, "clip2.mp4")
        IO.File.Delete(output)
        Program.Pick(RunningProgram.MakeClip(2))
        Program.Ui(Sub()
                       Form.Combo9.SelectedItem = ".mp4"
                       Form.Combo2.SelectedItem = "mpeg4"
                       Form.Combo8.SelectedItem = "176x144"
                       Form.Combo4.SelectedItem = "aac"
                       ' Checking Option1 is what the "aac,1" check below relies on: one audio
                       ' channel.
                       Form.Option1.Checked = True
                   End Sub)
        Convert("Custom Format")
        Assert.Equal("mpeg4,176,144", Probe(output, "stream=codec_name,width,height -select_streams v"))
        Assert.Equal("aac,1", Probe(output, "stream=codec_name,channels -select_streams a"))
    End Sub

    <Fact>
    Public Sub CustomControlsAreEnabledForCustomFormatOnly()
        ' This is a function, so every call reads Enabled afresh; WaitFor calls it on the UI
        ' thread.
        Dim allCustom = Function() New Control() {Form.Combo2, Form.Combo3, Form.Combo4, Form.Combo5, Form.Combo6, Form.Combo7, Form.Combo8, Form.Combo9, Form.Combo10, Form.Check1, Form.Check2, Form.Option1, Form.Option2}.Select(Function(c) c.Enabled)
        Program.Ui(Sub() Form.Combo1.SelectedItem = "Custom Format")
        ' The enabling may follow the selection change later, so the test polls for up to 5 s
        ' instead of asserting once.
        Assert.True(Program.WaitFor(Function() allCustom().All(Function(enabled) enabled), 5))
        Program.Ui(Sub() Form.Combo1.SelectedItem = "MP3 Sound (MP3)")
        Assert.True(Program.WaitFor(Function() Not allCustom().Any(Function(enabled) enabled), 5))
    End Sub

    <Fact>
    Public Sub CancelEndsTheTranscoder()
        ' A 600-second clip keeps the conversion running long enough to be cancelled partway.
        Program.Pick(RunningProgram.MakeClip(600))
        Program.Ui(Sub()
                       Form.Combo1.SelectedItem = "iPOD Video2 (640x480) MPEG4"
                       Form.Command1.PerformClick()
                   End Sub)
        Assert.True(Program.WaitFor(Function() Form.Label9.Text = "Please Wait Converting..", 20), "no progress shown")
        ' Two dots and then three show that the progress text is advancing while the conversion
        ' runs.
        Assert.True(Program.WaitFor(Function() Form.Label9.Text = "Please Wait Converting...", 20), "the dots did not advance")
        Program.Ui(Sub() Form.Command3.PerformClick())
        Assert.True(Program.WaitFor(Function() Form.Label9.Text = "Done", 10), "the conversion did not end")
        Program.Ui(Sub() AssertButtonsAreBack())
        ' Each /proc/<pid>/comm holds a process name, so this check works only where /proc exists.
        Dim names = IO.Directory.GetDirectories("/proc").Where(Function(d) IO.File.Exists(d & "/comm")).Select(Function(d) IO.File.ReadAllText(d & "/comm").Trim())
        Assert.DoesNotContain("avformat.dll", names)
    End Sub

    <Fact>
    Public Sub ConvertWithNoInputOpensTheFileDialog()
        Program.Ui(Sub() Form.Text1.Text = "")
        ' The dialog is modal, so a synchronous click would block. ClickLater queues the click and
        ' returns at once.
        Dim click = Program.ClickLater(AddressOf Form.Command1.PerformClick)
        Assert.True(Program.WaitFor(Function() Program.FileDialog() IsNot Nothing, 10), "the file dialog did not open")
        ' Cancel closes the dialog with no file picked, and the queued click handler can then
        ' return.
        Program.Ui(Sub() Program.FileDialog().Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick())
        Assert.True(click.AsyncWaitHandle.WaitOne(10000), "the file dialog did not close")
        Program.Ui(Sub() Assert.True(Form.Command1.Enabled))
    End Sub

    <Fact>
    Public Sub ConvertWithNoTranscoderSaysSo()
        Dim transcoder = IO.Path.Combine(Multimedia_Converter.My.MyProject.Application.Info.DirectoryPath, "avformat.dll")
        Program.Pick(RunningProgram.MakeClip(2))
        ' The transcoder is moved away so the program cannot find it. Finally moves it back even
        ' when an assertion fails, so later conversions still work.
        IO.File.Move(transcoder, transcoder & ".away")
        Try
            Program.Ui(Sub()
                           Form.Combo1.SelectedItem = "WAVE Sound (WAV)"
                           Form.Command1.PerformClick()
                           ' The failure shows within the click handler itself, so it is checked
                           ' in the same Invoke.
                           Assert.Equal("Unable to locate avformat.dll", Form.Label9.Text)
                           AssertButtonsAreBack()
                       End Sub)
        Finally
            IO.File.Move(transcoder & ".away", transcoder)
        End Try
        ' The next preset gets none of the options that the failed one set.
        IO.File.Delete(IO.Path.Combine(Media, "clip2.avi"))
        Convert("AVI (MPEG4-XviD-Best Quality)")
        ' format_name reports the container, so "avi" shows the AVI preset ran normally after the
        ' failed one.
        Assert.Equal("avi", Probe(IO.Path.Combine(Media, "clip2.avi"), "format=format_name"))
    End Sub

    <Fact>
    Public Sub HelpOpensTheAboutBox()
        ' This Invoke returns only after the click handler does, so the about box must open
        ' without blocking the UI thread.
        Program.Ui(Sub() Form.HelpToolStripButton.PerformClick())
        Program.Ui(Sub()
                       Dim about = Multimedia_Converter.My.MyProject.Forms.AboutBox1
                       Assert.True(about.Visible)
                       Assert.Equal("About Multimedia Converter", about.Text)
                       Assert.Equal("Version " & Multimedia_Converter.My.MyProject.Application.Info.Version.ToString, about.LabelVersion.Text)
                       Assert.Equal("Converts media files with presets or custom settings.", about.TextBoxDescription.Text)
                       about.OKButton.PerformClick()
                       Assert.False(about.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub NewWindowStartsASecondCopyOfTheProgram()
        ' The copy's Form1_Load makes the Media folder again.
        IO.Directory.Delete(Media, True)
        ' The click is queued, and WaitOne below limits how long its handler may take to 10 s.
        Dim click = Program.ClickLater(AddressOf Form.NewToolStripButton.PerformClick)
        ' Each /proc entry's directory name is a process id, and cmdline holds that process's
        ' command line.
        Dim copies = Function() IO.Directory.GetDirectories("/proc").Where(Function(d) IO.File.Exists(d & "/cmdline") AndAlso IO.File.ReadAllText(d & "/cmdline").Contains("Multimedia Converter.exe")).ToList()
        Try
            Assert.True(click.AsyncWaitHandle.WaitOne(10000))
            ' Media was just deleted, so its return shows that the copy ran its start-up.
            Assert.True(Program.WaitFor(Function() IO.Directory.Exists(Media), 30), "the copy did not start")
        Finally
            For Each copy In copies()
                ' The directory name is the process id that GetProcessById needs.
                Diagnostics.Process.GetProcessById(CInt(IO.Path.GetFileName(copy))).Kill()
            Next
            ' Media is made again even if no copy started, because the later tests write into it.
            IO.Directory.CreateDirectory(Media)
        End Try
    End Sub

    <Fact>
    Public Sub ShopHandsTheShopUrlToTheStandIn()
        ' An xdg-open that writes down the URL it is handed stands first on PATH.
        Dim opener = IO.Path.Combine(IO.Path.GetTempPath(), "opener")
        IO.Directory.CreateDirectory(opener)
        ' The old url file is removed, so the wait below sees only what this click writes.
        IO.File.Delete(opener & "/url")
        ' The script writes its first argument into the url file.
        IO.File.WriteAllText(opener & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" > " & opener & "/url" & vbLf)
        RunningProgram.Run("chmod", "+x " & opener & "/xdg-open")
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Processes the program starts from now on inherit this PATH, so the script is found
        ' before any other opener.
        Environment.SetEnvironmentVariable("PATH", opener & ":" & path)
        Try
            Program.Ui(Sub() Form.ToolStripButton1.PerformClick())
            Assert.True(Program.WaitFor(Function() IO.File.Exists(opener & "/url"), 10), "nothing reached the opener")
            Assert.Equal("http://cyvaza.com/shop_en.html", IO.File.ReadAllText(opener & "/url").Trim())
        Finally
            ' PATH is restored even on failure, so later tests and processes see the original.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class

' Runs a media converter window: the user picks a source file, chooses a named preset or custom
' settings, and starts a conversion on an AVC object whose events then drive the status text and
' buttons. Form1_Load creates AVC1, fills the combo lists, makes sure the Media output folder
' exists, restores the saved choices from the registry and sets which custom controls are enabled.
' Form1_FormClosed writes the same choices back under the same keys and ends the program.
' Command1_Click passes Combo1's text to ConvertFLV, which sets AVC1 properties for that preset,
' builds the destination path and calls ConvertMedia. While converting, Converting events animate
' Label9, and Complete or ErrorEvent restore the buttons and reset the animation counter.
Option Explicit On

Friend Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Step counter (0 to 3) for the animated "Please Wait Converting" text. Complete and
    ''' ErrorEvent reset it to 0 so each new run starts again at one dot.
    ''' </summary>
    Dim IntCaptn As Short
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind to its Converting, Complete and
    ''' ErrorEvent events. Form1_Load creates it and Form1_FormClosed releases it, so it is Nothing
    ''' before Load.
    ''' </summary>
    WithEvents AVC1 As AVC
    ''' <summary>
    ''' Cancel button. It disables itself after the request, so a second press cannot reach
    ''' CancelConvert. It stays disabled until the next Command1 click or until Complete or
    ''' ErrorEvent re-enables and hides it.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        ' Under On Error Resume Next a failing statement is skipped and the next one runs. If AVC1
        ' were Nothing here, the cancel call is skipped and the button is still disabled.
        On Error Resume Next
        AVC1.CancelConvert()
        Command3.Enabled = False
    End Sub
    ''' <summary>
    ''' Start button. If no source file is chosen, or the output folder text is empty, it opens the
    ''' file picker instead of converting. The user then has to press Start again, because this
    ''' handler exits after the picker closes.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        On Error Resume Next
        If Text1.Text = "" Then
            Command2_Click(Command2, New System.EventArgs())
            Exit Sub
        End If
        If Text2.Text = "" Then
            Command2_Click(Command2, New System.EventArgs())
            Exit Sub
        End If
        ' Start and Browse are locked for the whole run, so the source cannot change
        ' mid-conversion. The matching re-enable happens in AVC1_Complete and AVC1_ErrorEvent.
        Command1.Enabled = False
        Command2.Enabled = False
        Command3.Visible = True
        Command3.Enabled = True
        ' The extra parentheses pass a temporary copy of Combo1.Text. Because of this, the ByRef
        ' parameter of ConvertFLV can never write back into the combo.
        ConvertFLV((Combo1.Text))
    End Sub
    ''' <summary>
    ''' Maps a preset name to AVC1 property values, then sets the source and destination and starts
    ''' the conversion. Each Case writes only the properties it lists, and the same AVC1 instance is
    ''' reused for every run. A property a preset leaves out therefore keeps whatever value AVC1
    ''' already holds. The Case strings must match the Combo1 items added in LoadCombos character
    ''' for character.
    ''' </summary>
    Private Sub ConvertFLV(ByRef FormatType As String)
        On Error Resume Next
        Dim ExtentionName As String = ""
        Dim OutputFile As String = ""
        Select Case FormatType
            Case "WAVE Sound (WAV)"
                ExtentionName = ".wav"
                ' The WAV and MP3 Sound presets are the only cases that set ForceFormat.
                AVC1.ForceFormat = "wav"
                AVC1.AudioCodec = "pcm_s16le"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "128"
                AVC1.AudioSamples = "44100"
            Case "MP3 Sound (MP3)"
                ExtentionName = ".mp3"
                AVC1.ForceFormat = "mp3"
                AVC1.AudioCodec = "mp3"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "128"
                AVC1.AudioSamples = "44100"
            Case "3G2 (for Mobile)"
                ExtentionName = ".3g2"
                ' The 3G2 and 3GP presets are identical except for the video codec (mpeg4 versus
                ' h263). They are also the only cases that set VideoBitrateTolerance.
                AVC1.VideoSize = "176x144"
                AVC1.VideoBitrateTolerance = "60"
                AVC1.VideoFrameRate = "11"
                AVC1.VideoBitrate = "120"
                AVC1.VideoCodec = "mpeg4"
                AVC1.AudioCodec = "amr_nb"
                AVC1.AudioChannels = "1"
                AVC1.AudioBitrate = "48"
                AVC1.AudioSamples = "8000"
            Case "3GP (for Mobile)"
                ExtentionName = ".3gp"
                AVC1.VideoSize = "176x144"
                AVC1.VideoBitrateTolerance = "60"
                AVC1.VideoFrameRate = "11"
                AVC1.VideoBitrate = "120"
                AVC1.VideoCodec = "h263"
                AVC1.AudioCodec = "amr_nb"
                AVC1.AudioChannels = "1"
                AVC1.AudioBitrate = "48"
                AVC1.AudioSamples = "8000"
            Case "Zune WMV"
                ExtentionName = ".wmv"
                AVC1.VideoSize = "320x240"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "1500"
                AVC1.VideoCodec = "wmv2"
                AVC1.AudioCodec = "mp3"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "128"
                AVC1.AudioSamples = "48000"
            Case "Zune MPEG-4 AVC"
                ExtentionName = ".avi"
                AVC1.VideoSize = "320x240"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "1500"
                AVC1.VideoCodec = "h264"
                ' GroupOfPictureSize, VideoQuantiserScale, MaxVideoBitrate and RateControlBuffer
                ' are set only by the two h264 presets, Zune MPEG-4 AVC and Sony PSP (PSP AVC).
                AVC1.GroupOfPictureSize = "250"
                AVC1.VideoQuantiserScale = "25"
                AVC1.MaxVideoBitrate = "1500"
                AVC1.RateControlBuffer = "128"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "64"
                AVC1.AudioSamples = "48000"
            Case "Zune MPEG-4 Video"
                ExtentionName = ".avi"
                AVC1.VideoSize = "320x240"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "1500"
                AVC1.VideoCodec = "mpeg4"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "128"
                AVC1.AudioSamples = "48000"
            Case "Sony PSP (PSP AVC)"
                ExtentionName = ".avi"
                AVC1.VideoSize = "368x208"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "400"
                AVC1.VideoCodec = "h264"
                AVC1.GroupOfPictureSize = "250"
                AVC1.VideoQuantiserScale = "25"
                AVC1.MaxVideoBitrate = "1500"
                AVC1.RateControlBuffer = "128"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "128"
                AVC1.AudioSamples = "48000"
            Case "Sony PSP (Minimal Size)"
                ExtentionName = ".avi"
                ' The three xvid PSP presets share the same audio (aac, 2 channels, 64, 24000).
                ' They differ only in size and bitrate: Minimal is 160x112 at 216, Normal is
                ' 368x208 at 512, and Excellent is 368x208 at 768.
                AVC1.VideoSize = "160x112"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "216"
                AVC1.VideoCodec = "xvid"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "64"
                AVC1.AudioSamples = "24000"
            Case "Sony PSP (Excellent Quality)"
                ExtentionName = ".avi"
                AVC1.VideoSize = "368x208"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "768"
                AVC1.VideoCodec = "xvid"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "64"
                AVC1.AudioSamples = "24000"
            Case "Sony PSP (Normal)"
                ExtentionName = ".avi"
                AVC1.VideoSize = "368x208"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "512"
                AVC1.VideoCodec = "xvid"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "64"
                AVC1.AudioSamples = "24000"
            Case "QuickTime MOV"
                ExtentionName = ".mov"
                AVC1.VideoSize = "320x240"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "360"
                ' DeInterlace and SameQuality are Boolean flags. Every assignment in this file
                ' sets them True, and none sets them False.
                AVC1.DeInterlace = True
                AVC1.SameQuality = True
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "48"
                AVC1.AudioSamples = "44100"
            Case "RM (RealONE/RealPlayer)"
                ExtentionName = ".rm"
                ' The RM preset sets no video size, bitrate, audio codec or audio bitrate, so
                ' those come from the values AVC1 already holds.
                AVC1.VideoCodec = "rv20"
                AVC1.DeInterlace = True
                AVC1.SameQuality = True
                AVC1.AudioChannels = "2"
                AVC1.AudioSamples = "44100"
            Case "WMV(WindowsMedia-Best Quality)"
                ExtentionName = ".wmv"
                AVC1.VideoCodec = "wmv2"
                AVC1.AudioChannels = "2"
                AVC1.SameQuality = True
                AVC1.DeInterlace = True
            Case "WMV(WindowsMedia-Compatible)"
                ExtentionName = ".wmv"
                AVC1.VideoCodec = "wmv2"
                AVC1.AudioChannels = "2"
                AVC1.AudioSamples = "44100"
                AVC1.DeInterlace = True
                AVC1.SameQuality = True
            Case "MPEG (Best Quality)"
                ExtentionName = ".mpg"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoCodec = "mpeg1video"
                AVC1.AudioChannels = "2"
                AVC1.SameQuality = True
                AVC1.DeInterlace = True
            Case "MPEG (Max Compatible)"
                ExtentionName = ".mpg"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoCodec = "mpeg1video"
                AVC1.AudioChannels = "2"
                AVC1.AudioSamples = "44100"
                AVC1.SameQuality = True
                AVC1.DeInterlace = True
            Case "iPOD Nano (MP3)"
                ' The three iPOD MP3 presets are identical. Each sets only the .mp3 extension and
                ' the mp3 audio codec.
                ExtentionName = ".mp3"
                AVC1.AudioCodec = "mp3"
            Case "iPOD Mini (MP3)"
                ExtentionName = ".mp3"
                AVC1.AudioCodec = "mp3"
            Case "iPOD Shuffle (MP3)"
                ExtentionName = ".mp3"
                AVC1.AudioCodec = "mp3"
            Case "iPhone Video"
                ' The iPhone and iPOD video presets all write .mpg files with the mpeg4 codec and
                ' a 4:3 aspect ratio. iPhone Video and iPOD Video2 differ only in size: 320x240
                ' versus 640x480.
                ExtentionName = ".mpg"
                AVC1.VideoSize = "320x240"
                AVC1.VideoAspectRatio = "4:3"
                AVC1.VideoBitrate = "1200"
                AVC1.VideoCodec = "mpeg4"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "80"
                AVC1.AudioSamples = "44100"
            Case "iPOD Video2 (640x480) MPEG4"
                ExtentionName = ".mpg"
                AVC1.VideoSize = "640x480"
                AVC1.VideoAspectRatio = "4:3"
                AVC1.VideoBitrate = "1200"
                AVC1.VideoCodec = "mpeg4"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "80"
                AVC1.AudioSamples = "44100"
            Case "iPOD Video (320x240) MPEG4"
                ExtentionName = ".mpg"
                AVC1.VideoSize = "320x240"
                AVC1.VideoAspectRatio = "4:3"
                AVC1.VideoBitrate = "512"
                AVC1.VideoCodec = "mpeg4"
                AVC1.AudioCodec = "aac"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "64"
                AVC1.AudioSamples = "44100"
            Case "AVI (MPEG4-XviD-Best Quality)"
                ' The XviD and DivX presets differ only in video codec (xvid versus mpeg4). Each
                ' "Compatible" variant adds audio bitrate 48 and sample rate 22050, which the
                ' "Best Quality" variant leaves unset.
                ExtentionName = ".avi"
                AVC1.VideoSize = "320x240"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "360"
                AVC1.VideoCodec = "xvid"
                AVC1.AudioChannels = "2"
                AVC1.SameQuality = True
                AVC1.DeInterlace = True
            Case "AVI (MPEG4-XviD-Compatible)"
                ExtentionName = ".avi"
                AVC1.VideoSize = "320x240"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "360"
                AVC1.VideoCodec = "xvid"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "48"
                AVC1.AudioSamples = "22050"
                AVC1.SameQuality = True
                AVC1.DeInterlace = True
            Case "AVI (MPEG4-DivX-Best Quality)"
                ExtentionName = ".avi"
                AVC1.VideoSize = "320x240"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "360"
                AVC1.VideoCodec = "mpeg4"
                AVC1.AudioChannels = "2"
                AVC1.SameQuality = True
                AVC1.DeInterlace = True
            Case "AVI (MPEG4-DivX-Compatible)"
                ExtentionName = ".avi"
                AVC1.VideoSize = "320x240"
                AVC1.VideoFrameRate = "29.97"
                AVC1.VideoBitrate = "360"
                AVC1.VideoCodec = "mpeg4"
                AVC1.AudioChannels = "2"
                AVC1.AudioBitrate = "48"
                AVC1.AudioSamples = "22050"
                AVC1.SameQuality = True
                AVC1.DeInterlace = True
            Case "FLV (Flash Live Video)"
                ExtentionName = ".flv"
                AVC1.VideoSize = "352x288"
                AVC1.VideoFrameRate = "25"
                AVC1.VideoBitrate = "360"
                AVC1.VideoCodec = "h263"
                AVC1.AudioChannels = "1"
                AVC1.AudioBitrate = "64"
                AVC1.AudioCodec = "mp3"
                AVC1.AudioSamples = "22050"
            Case "Custom Format"
                ' Custom Format copies the combo texts straight into AVC1 with no checks. Combo9
                ' must therefore carry its leading dot, for example ".avi", because it is appended
                ' as is. If neither Option1 nor Option2 is checked, AudioChannels is not assigned.
                ExtentionName = Combo9.Text
                AVC1.VideoSize = Combo8.Text
                AVC1.VideoFrameRate = Combo7.Text
                AVC1.VideoBitrate = Combo3.Text
                AVC1.VideoCodec = Combo2.Text
                If Option1.Checked Then AVC1.AudioChannels = "1"
                If Option2.Checked Then AVC1.AudioChannels = "2"
                AVC1.AudioCodec = Combo4.Text
                AVC1.AudioBitrate = Combo5.Text
                AVC1.AudioSamples = Combo6.Text
                AVC1.VideoAspectRatio = Combo10.Text
                ' Unchecked boxes assign nothing. These two checks can only turn SameQuality and
                ' DeInterlace on.
                If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then AVC1.SameQuality = True
                If Check2.CheckState = System.Windows.Forms.CheckState.Checked Then AVC1.DeInterlace = True
            Case Else
                ' Any name not listed above shows a message and leaves before SourceFile and
                ' DestFile are set and before ConvertMedia is called. Such a name could be text
                ' typed into Combo1 or a saved Op1 value that is not in the list.
                MsgBox("Error: " & FormatType & " is not defined.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Not Supported")
                Exit Sub
        End Select
        ' Drops the last four characters, which are the dot and a three-letter extension, then
        ' appends the preset's extension. For example, "C:\Clips\movie.flv" becomes
        ' "C:\Clips\movie" and then "C:\Clips\movie.avi".
        OutputFile = Mid(CD1Open.FileName, 1, Len(CD1Open.FileName) - 4) & ExtentionName
        AVC1.SourceFile = Text1.Text
        ' Only the file name after the last backslash or slash is kept and appended to Text2 with
        ' no separator added, so Text2 must end in a backslash, as the default set in Form1_Load
        ' does. For example, "C:\App\Media\" plus "movie.avi" gives "C:\App\Media\movie.avi". The
        ' name comes from CD1Open.FileName while the source comes from Text1; they agree because
        ' Command2_Click sets both from the same dialog.
        AVC1.DestFile = Text2.Text & Mid(OutputFile, InStrRev(Replace(OutputFile, "/", "\"), "\") + 1)
        ' The handlers below react to the Converting, Complete and ErrorEvent events raised by
        ' AVC1 during and after this run.
        AVC1.ConvertMedia(True)
    End Sub
    ''' <summary>
    ''' Browse button. It fills Text1 and the status label from the open dialog. ConvertFLV later
    ''' reads CD1Open.FileName again to name the output file.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        On Error Resume Next
        CD1Open.Title = "Select File To Convert"
        ' Filter entries come in display|pattern pairs. FLV is listed first, so it is the filter
        ' selected by default.
        CD1Open.Filter = "FLV (*.flv)|*.flv|MPG (*.mpg)|*.mpg|AVI (*.avi)|*.avi|MPEG (*.mpeg)|*.mpeg|MOV (*.mov)|*.mov|WAVE (*.wav)|*.wav|MP3 (*.mp3)|*.mp3|All Files (*.*)|*.*"
        CD1Open.ShowDialog()
        ' An empty FileName ends the handler here, leaving Text1 and Label9 unchanged.
        If CD1Open.FileName = "" Then Exit Sub
        ' Text1 is left read-only afterwards, so the user cannot type a source path that differs
        ' from the dialog's FileName.
        Text1.ReadOnly = False
        Text1.Text = CD1Open.FileName
        Text1.ReadOnly = True
        ' Only the part after the last backslash or slash is shown, so "C:\Clips\movie.flv" and
        ' "/clips/movie.flv" display "Loaded movie.flv".
        Label9.Text = "Loaded " & Mid(CD1Open.FileName, InStrRev(Replace(CD1Open.FileName, "/", "\"), "\") + 1)
    End Sub
    ''' <summary>
    ''' The order of steps matters. The combo lists are filled before the saved texts are restored,
    ''' and EnableCombos runs last so it sees the restored Combo1 value.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        AVC1 = New AVC
        IntCaptn = 0
        LoadCombos()
        ' The output folder is Media under the program's own folder. The trailing backslash is
        ' required because ConvertFLV appends the file name with no separator.
        Text2.Text = My.Application.Info.DirectoryPath & "\Media\"
        ' Dir returns an empty string when the folder does not exist, and only then is MkDir
        ' called. A failing MkDir is skipped under On Error Resume Next.
        If Dir(Text2.Text, FileAttribute.Directory) = "" Then MkDir(Text2.Text)
        ' Each GetSetting default applies on the first run. Keys Op1 to Op14 must match the
        ' SaveSetting keys in Form1_FormClosed, or a saved choice will not come back.
        Combo1.Text = GetSetting("ConvertIT", "Options", "Op1", "AVI (MPEG4-XviD-Best Quality)")
        Combo2.Text = GetSetting("ConvertIT", "Options", "Op2", "mpeg4")
        Combo3.Text = GetSetting("ConvertIT", "Options", "Op3", "360")
        Combo7.Text = GetSetting("ConvertIT", "Options", "Op7", "29.97")
        Combo8.Text = GetSetting("ConvertIT", "Options", "Op8", "320x240")
        Combo4.Text = GetSetting("ConvertIT", "Options", "Op4", "mp2")
        Combo5.Text = GetSetting("ConvertIT", "Options", "Op5", "128")
        Combo6.Text = GetSetting("ConvertIT", "Options", "Op6", "44100")
        ' The check states are saved as CStr of CheckState and read back through CShort. The
        ' Option values are saved and read as Boolean text.
        Check1.CheckState = CShort(GetSetting("ConvertIT", "Options", "Op9", False))
        Check2.CheckState = CShort(GetSetting("ConvertIT", "Options", "Op10", False))
        Option1.Checked = GetSetting("ConvertIT", "Options", "Op11", False)
        ' By default Option2 is checked and Option1 is not, so Custom Format starts with 2 audio
        ' channels.
        Option2.Checked = GetSetting("ConvertIT", "Options", "Op12", True)
        Combo9.Text = GetSetting("ConvertIT", "Options", "Op13", ".avi")
        Combo10.Text = GetSetting("ConvertIT", "Options", "Op14", "4:3")
        EnableCombos()
    End Sub
    ''' <summary>
    ''' Saves every option under the keys Form1_Load reads, then End stops the whole program at
    ''' once.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        AVC1 = Nothing
        SaveSetting("ConvertIT", "Options", "Op1", Combo1.Text)
        SaveSetting("ConvertIT", "Options", "Op2", Combo2.Text)
        SaveSetting("ConvertIT", "Options", "Op3", Combo3.Text)
        SaveSetting("ConvertIT", "Options", "Op4", Combo4.Text)
        SaveSetting("ConvertIT", "Options", "Op5", Combo5.Text)
        SaveSetting("ConvertIT", "Options", "Op6", Combo6.Text)
        SaveSetting("ConvertIT", "Options", "Op7", Combo7.Text)
        SaveSetting("ConvertIT", "Options", "Op8", Combo8.Text)
        SaveSetting("ConvertIT", "Options", "Op9", CStr(Check1.CheckState))
        SaveSetting("ConvertIT", "Options", "Op10", CStr(Check2.CheckState))
        SaveSetting("ConvertIT", "Options", "Op11", Option1.Checked)
        SaveSetting("ConvertIT", "Options", "Op12", Option2.Checked)
        SaveSetting("ConvertIT", "Options", "Op13", Combo9.Text)
        SaveSetting("ConvertIT", "Options", "Op14", Combo10.Text)
        End
    End Sub
    ''' <summary>
    ''' Each Converting event moves one step. From 0 the label shows one dot, then two, then three,
    ''' then two again while the counter returns to 0. The visible cycle is therefore ".", "..",
    ''' "...", "..", then repeats.
    ''' </summary>
    Private Sub AVC1_Converting() Handles AVC1.Converting
        On Error Resume Next
        Select Case IntCaptn
            Case 0
                IntCaptn = 1
                Label9.Text = "Please Wait Converting."
            Case 1
                IntCaptn = 2
                Label9.Text = "Please Wait Converting.."
            Case 2
                IntCaptn = 3
                Label9.Text = "Please Wait Converting..."
            Case 3
                IntCaptn = 0
                Label9.Text = "Please Wait Converting.."
        End Select
    End Sub
    ''' <summary>
    ''' Restores the idle state: Start and Browse enabled, Cancel hidden, and the animation counter
    ''' reset so the next run begins at one dot.
    ''' </summary>
    Private Sub AVC1_Complete() Handles AVC1.Complete
        On Error Resume Next
        Label9.Text = "Done"
        Timer1.Enabled = False
        Command1.Enabled = True
        Command2.Enabled = True
        Command3.Enabled = True
        Command3.Visible = False
        IntCaptn = 0
    End Sub
    ''' <summary>
    ''' Shows AVC1's message in place of the progress text and restores the same idle state as
    ''' AVC1_Complete. This handler has no On Error Resume Next, so an exception on one of its lines
    ''' is not skipped.
    ''' </summary>
    Private Sub AVC1_ErrorEvent(ByRef ErrorMessage As String) Handles AVC1.ErrorEvent
        Label9.Text = ErrorMessage
        Timer1.Enabled = False
        Command1.Enabled = True
        Command2.Enabled = True
        Command3.Enabled = True
        Command3.Visible = False
        IntCaptn = 0
    End Sub
    ''' <summary>
    ''' Fills every list the form uses. The Combo1 items are the preset names that ConvertFLV's
    ''' Select Case matches, so a new preset needs both an item here and a Case there. The other
    ''' lists feed only the Custom Format branch.
    ''' </summary>
    Private Sub LoadCombos()
        On Error Resume Next
        Combo1.Items.Add("Custom Format")
        Combo1.Items.Add("AVI (MPEG4-DivX-Compatible)")
        Combo1.Items.Add("AVI (MPEG4-DivX-Best Quality)")
        Combo1.Items.Add("AVI (MPEG4-XviD-Compatible)")
        Combo1.Items.Add("AVI (MPEG4-XviD-Best Quality)")
        Combo1.Items.Add("iPOD Video (320x240) MPEG4")
        Combo1.Items.Add("iPOD Video2 (640x480) MPEG4")
        Combo1.Items.Add("iPhone Video")
        Combo1.Items.Add("iPOD Nano (MP3)")
        Combo1.Items.Add("iPOD Mini (MP3)")
        Combo1.Items.Add("iPOD Shuffle (MP3)")
        Combo1.Items.Add("MPEG (Max Compatible)")
        Combo1.Items.Add("MPEG (Best Quality)")
        Combo1.Items.Add("WMV(WindowsMedia-Compatible)")
        Combo1.Items.Add("WMV(WindowsMedia-Best Quality)")
        Combo1.Items.Add("RM (RealONE/RealPlayer)")
        Combo1.Items.Add("QuickTime MOV")
        Combo1.Items.Add("FLV (Flash Live Video)")
        Combo1.Items.Add("Sony PSP (Normal)")
        Combo1.Items.Add("Sony PSP (Excellent Quality)")
        Combo1.Items.Add("Sony PSP (Minimal Size)")
        Combo1.Items.Add("Sony PSP (PSP AVC)")
        Combo1.Items.Add("Zune MPEG-4 Video")
        Combo1.Items.Add("Zune MPEG-4 AVC")
        Combo1.Items.Add("Zune WMV")
        Combo1.Items.Add("3GP (for Mobile)")
        Combo1.Items.Add("3G2 (for Mobile)")
        Combo1.Items.Add("WAVE Sound (WAV)")
        Combo1.Items.Add("MP3 Sound (MP3)")
        'Video Codecs
        Combo2.Items.Add("4xm")
        Combo2.Items.Add("8bps")
        Combo2.Items.Add("asv1")
        Combo2.Items.Add("asv2")
        Combo2.Items.Add("camtasia")
        Combo2.Items.Add("cinepak")
        Combo2.Items.Add("cljr")
        Combo2.Items.Add("cyuv")
        Combo2.Items.Add("dvvideo")
        Combo2.Items.Add("ffv1")
        Combo2.Items.Add("ffvhuff")
        Combo2.Items.Add("flic")
        Combo2.Items.Add("flv")
        Combo2.Items.Add("h261")
        Combo2.Items.Add("h263")
        Combo2.Items.Add("h263i")
        Combo2.Items.Add("h263p")
        Combo2.Items.Add("h264")
        Combo2.Items.Add("huffyuv")
        Combo2.Items.Add("idcinvideo")
        Combo2.Items.Add("indeo3")
        Combo2.Items.Add("interplayvideo")
        Combo2.Items.Add("ljpeg")
        Combo2.Items.Add("loco")
        Combo2.Items.Add("mdec")
        Combo2.Items.Add("mjpeg")
        Combo2.Items.Add("mjpegb")
        Combo2.Items.Add("pgm")
        Combo2.Items.Add("pgmyuv")
        Combo2.Items.Add("png")
        Combo2.Items.Add("ppm")
        Combo2.Items.Add("qdraw")
        Combo2.Items.Add("qpeg")
        Combo2.Items.Add("qtrle")
        Combo2.Items.Add("rawvideo")
        Combo2.Items.Add("roqvideo")
        Combo2.Items.Add("rpza")
        Combo2.Items.Add("rv10")
        Combo2.Items.Add("rv20")
        Combo2.Items.Add("smc")
        Combo2.Items.Add("snow")
        Combo2.Items.Add("sp5x")
        Combo2.Items.Add("svq1")
        Combo2.Items.Add("svq3")
        Combo2.Items.Add("theora")
        Combo2.Items.Add("truemotion1")
        Combo2.Items.Add("ultimotion")
        Combo2.Items.Add("vc9")
        Combo2.Items.Add("vcr1")
        Combo2.Items.Add("vmdvideo")
        Combo2.Items.Add("vp3")
        Combo2.Items.Add("vqavideo")
        Combo2.Items.Add("wmv1")
        Combo2.Items.Add("wmv2")
        Combo2.Items.Add("wmv3")
        Combo2.Items.Add("wnv1")
        Combo2.Items.Add("xan_wc3")
        Combo2.Items.Add("xl")
        Combo2.Items.Add("xvid")
        Combo2.Items.Add("zlib")
        Combo2.Items.Add("mpeg1video")
        Combo2.Items.Add("mpeg2video")
        Combo2.Items.Add("mpeg4")
        Combo2.Items.Add("mpegvideo")
        Combo2.Items.Add("msmpeg4")
        Combo2.Items.Add("msmpeg4v1")
        Combo2.Items.Add("msmpeg4v2")
        Combo2.Items.Add("msrle")
        Combo2.Items.Add("msvideo1")
        Combo2.Items.Add("mszh")
        Combo2.Items.Add("pam")
        Combo2.Items.Add("pbm")
        'Audio Codecs
        Combo4.Items.Add("ac3")
        Combo4.Items.Add("aac")
        Combo4.Items.Add("alac")
        Combo4.Items.Add("amr_nb")
        Combo4.Items.Add("mp2")
        Combo4.Items.Add("mp3")
        Combo4.Items.Add("mp3adu")
        Combo4.Items.Add("mp3on4")
        Combo4.Items.Add("mace3")
        Combo4.Items.Add("mace6")
        Combo4.Items.Add("interplay_dpcm")
        Combo4.Items.Add("pcm_alaw")
        Combo4.Items.Add("pcm_mulaw")
        Combo4.Items.Add("pcm_s16be")
        Combo4.Items.Add("pcm_s16le")
        Combo4.Items.Add("pcm_s8")
        Combo4.Items.Add("pcm_u16be")
        Combo4.Items.Add("pcm_u16le")
        Combo4.Items.Add("pcm_u8")
        Combo4.Items.Add("adpcm_4xm")
        Combo4.Items.Add("adpcm_adx")
        Combo4.Items.Add("adpcm_ct")
        Combo4.Items.Add("adpcm_ea")
        Combo4.Items.Add("adpcm_ima_dk3")
        Combo4.Items.Add("adpcm_ima_dk4")
        Combo4.Items.Add("adpcm_ima_qt")
        Combo4.Items.Add("adpcm_ima_smjpeg")
        Combo4.Items.Add("adpcm_ima_wav")
        Combo4.Items.Add("adpcm_ima_ws")
        Combo4.Items.Add("adpcm_ms")
        Combo4.Items.Add("adpcm_swf")
        Combo4.Items.Add("adpcm_xa")
        Combo4.Items.Add("real_144")
        Combo4.Items.Add("real_288")
        Combo4.Items.Add("roq_dpcm")
        Combo4.Items.Add("shorten")
        Combo4.Items.Add("sol_dpcm")
        Combo4.Items.Add("sonic")
        Combo4.Items.Add("wmav1")
        Combo4.Items.Add("wmav2")
        Combo4.Items.Add("ws_snd1")
        Combo4.Items.Add("xan_dpcm")
        Combo4.Items.Add("sonicls")
        Combo4.Items.Add("vmdaudio")
        Combo4.Items.Add("g726")
        Combo4.Items.Add("flac")
        'Bitrate
        Combo3.Items.Add("216")
        Combo3.Items.Add("360")
        Combo3.Items.Add("512")
        Combo3.Items.Add("768")
        Combo3.Items.Add("1000")
        Combo3.Items.Add("1200")
        Combo3.Items.Add("1500")
        'Frame Rate
        Combo7.Items.Add("8")
        Combo7.Items.Add("10")
        Combo7.Items.Add("11")
        Combo7.Items.Add("12")
        Combo7.Items.Add("12.5")
        Combo7.Items.Add("14.985")
        Combo7.Items.Add("15")
        Combo7.Items.Add("20")
        Combo7.Items.Add("25")
        Combo7.Items.Add("29.97")
        Combo7.Items.Add("30")
        'frame Size
        Combo8.Items.Add("1920x1080")
        Combo8.Items.Add("1440x816")
        Combo8.Items.Add("1408x1152")
        Combo8.Items.Add("1366x768")
        Combo8.Items.Add("1280x720")
        Combo8.Items.Add("1024x576")
        Combo8.Items.Add("1024x768")
        Combo8.Items.Add("960x576")
        Combo8.Items.Add("800x600")
        Combo8.Items.Add("768x576")
        Combo8.Items.Add("720x576")
        Combo8.Items.Add("720x480")
        Combo8.Items.Add("720x400")
        Combo8.Items.Add("704x576")
        Combo8.Items.Add("640x480")
        Combo8.Items.Add("640x368")
        Combo8.Items.Add("624x352")
        Combo8.Items.Add("608x336")
        Combo8.Items.Add("512x384")
        Combo8.Items.Add("512x288")
        Combo8.Items.Add("480x320")
        Combo8.Items.Add("480x272")
        Combo8.Items.Add("368x208")
        Combo8.Items.Add("352x576")
        Combo8.Items.Add("352x480")
        Combo8.Items.Add("352x288")
        Combo8.Items.Add("352x240")
        Combo8.Items.Add("320x320")
        Combo8.Items.Add("320x240")
        Combo8.Items.Add("320x160")
        Combo8.Items.Add("240x180")
        Combo8.Items.Add("220x176")
        Combo8.Items.Add("208x176")
        Combo8.Items.Add("176x208")
        Combo8.Items.Add("176x144")
        Combo8.Items.Add("160x128")
        Combo8.Items.Add("160x96")
        Combo8.Items.Add("128x96")
        Combo8.Items.Add("128x64")
        'bitrate audio
        Combo5.Items.Add("48")
        Combo5.Items.Add("64")
        Combo5.Items.Add("80")
        Combo5.Items.Add("128")
        Combo5.Items.Add("192")
        Combo5.Items.Add("256")
        Combo5.Items.Add("384")
        Combo5.Items.Add("512")
        'Sample Rate
        Combo6.Items.Add("8000")
        Combo6.Items.Add("11025")
        Combo6.Items.Add("16000")
        Combo6.Items.Add("22050")
        Combo6.Items.Add("24000")
        Combo6.Items.Add("32000")
        Combo6.Items.Add("44100")
        Combo6.Items.Add("48000")
        'extension
        Combo9.Items.Add(".3g2")
        Combo9.Items.Add(".3gp")
        Combo9.Items.Add(".aif")
        Combo9.Items.Add(".aifc")
        Combo9.Items.Add(".aiff")
        Combo9.Items.Add(".au")
        Combo9.Items.Add(".avi")
        Combo9.Items.Add(".snd")
        Combo9.Items.Add(".asf")
        Combo9.Items.Add(".cda")
        Combo9.Items.Add(".dvr-ms")
        Combo9.Items.Add(".dv")
        Combo9.Items.Add(".flv")
        Combo9.Items.Add(".ivf")
        Combo9.Items.Add(".mpg")
        Combo9.Items.Add(".mpeg")
        Combo9.Items.Add(".m1v")
        Combo9.Items.Add(".mp2")
        Combo9.Items.Add(".mp3")
        Combo9.Items.Add(".mp4")
        Combo9.Items.Add(".mpe")
        Combo9.Items.Add(".mpv2")
        Combo9.Items.Add(".m3u")
        Combo9.Items.Add(".mpa")
        Combo9.Items.Add(".mid")
        Combo9.Items.Add(".midi")
        Combo9.Items.Add(".mov")
        Combo9.Items.Add(".ogg")
        Combo9.Items.Add(".qt")
        Combo9.Items.Add(".ra")
        Combo9.Items.Add(".rm")
        Combo9.Items.Add(".ram")
        Combo9.Items.Add(".rmi")
        Combo9.Items.Add(".swf")
        Combo9.Items.Add(".wma")
        Combo9.Items.Add(".wmv")
        Combo9.Items.Add(".wm")
        Combo9.Items.Add(".wma")
        Combo9.Items.Add(".wmv")
        Combo9.Items.Add(".wm")
        Combo9.Items.Add(".wav")
        Combo9.Items.Add(".wmz")
        Combo9.Items.Add(".wms")
        'Aspect Combo10
        Combo10.Items.Add("16:9")
        Combo10.Items.Add("5:4")
        Combo10.Items.Add("4:3")
        Combo10.Items.Add("3:2")
        Combo10.Items.Add("2:1")
    End Sub
    ''' <summary>
    ''' Enables the custom-setting controls only when Combo1 reads exactly "Custom Format" and
    ''' disables them for every other value. Named presets never read these controls.
    ''' </summary>
    Private Sub EnableCombos()
        On Error Resume Next
        If Combo1.Text = "Custom Format" Then
            'Enable all
            Combo10.Enabled = True
            Combo9.Enabled = True
            Combo2.Enabled = True
            Combo3.Enabled = True
            Combo4.Enabled = True
            Combo5.Enabled = True
            Combo6.Enabled = True
            Combo7.Enabled = True
            Combo8.Enabled = True
            Check1.Enabled = True
            Check2.Enabled = True
            Option1.Enabled = True
            Option2.Enabled = True
        Else
            'Disable All
            Combo10.Enabled = False
            Combo9.Enabled = False
            Combo2.Enabled = False
            Combo3.Enabled = False
            Combo4.Enabled = False
            Combo5.Enabled = False
            Combo6.Enabled = False
            Combo7.Enabled = False
            Combo8.Enabled = False
            Check1.Enabled = False
            Check2.Enabled = False
            Option1.Enabled = False
            Option2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Re-applies EnableCombos on every tick, so the custom controls follow a change to Combo1
    ''' within one timer interval.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        EnableCombos()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Opens a web page through the Windows URL protocol handler, shown maximized.
        Shell("rundll32.exe url.dll,FileProtocolHandler http://cyvaza.com/shop_en.html", vbMaximizedFocus)
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Show opens the About box without blocking this form.
        AboutBox1.Show()
    End Sub

    ''' <summary>
    ''' This starts another copy of the program by the full, quoted path of its own exe beside this
    ''' one. When the file cannot be found the error is caught and shown.
    ''' Both copies use the same ConvertIT settings, so whichever closes last overwrites the saved
    ''' options.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Try
            ' vbMinimizedFocus starts the new copy minimized with focus.
            Shell("""" & System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Multimedia Converter.exe") & """", vbMinimizedFocus)
        Catch ex As Exception
            MsgBox("An Unknown Error Has Just Occured!", vbCritical, "belnefen")
        End Try
    End Sub
End Class

' Runs an external command-line transcoder, kept as AVCLIB in the application directory, as a
' hidden child process and reports on it through events. Callers set the write-only option
' properties and then call ConvertMedia. ConvertMedia turns each non-empty option into a
' command-line flag, starts the tool through ConvertAV with its output and error streams sent into
' an anonymous pipe, and then clears most stored options. The form's timer then reads that pipe
' every 300 ms, raising Converting on each tick and Complete once the pipe reports end of output.
' CancelConvert ends a run by terminating processes whose names end with AVCLIB.
Option Strict Off
Option Explicit On
Friend Class AVC

#Region "extern functions"
    ''' <summary>
    ''' Win32 entry points: the Toolhelp snapshot calls list processes for CloseAVCLib, CreatePipe,
    ''' CreateProcessA and ReadFile run and read the tool, and GetShortPathName shortens the tool
    ''' path; handles are held as 32-bit Integers.
    ''' </summary>
    Private Declare Function OpenProcess Lib "kernel32.dll" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcId As Integer) As Integer
    Private Declare Function TerminateProcess Lib "kernel32.dll" (ByVal hProcess As Integer, ByVal uExitCode As Integer) As Integer
    Private Declare Function CreateToolhelpSnapshot Lib "kernel32.dll" Alias "CreateToolhelp32Snapshot" (ByVal lFlags As Integer, ByRef lProcessID As Integer) As Integer
    Private Declare Function ProcessFirst Lib "kernel32.dll" Alias "Process32First" (ByVal hSnapshot As Integer, ByRef uProcess As PROCESSENTRY32) As Integer
    Private Declare Function ProcessNext Lib "kernel32.dll" Alias "Process32Next" (ByVal hSnapshot As Integer, ByRef uProcess As PROCESSENTRY32) As Integer
    Private Declare Function CreatePipe Lib "kernel32" (ByRef phReadPipe As Integer, ByRef phWritePipe As Integer, ByRef lpPipeAttributes As SECURITY_ATTRIBUTES, ByVal nSize As Integer) As Integer
    Private Declare Function ReadFile Lib "kernel32" (ByVal hFile As Integer, ByVal lpBuffer As String, ByVal nNumberOfBytesToRead As Integer, ByRef lpNumberOfBytesRead As Integer, ByVal lpOverlapped As Integer) As Integer
    Private Declare Function GetShortPathName Lib "kernel32" Alias "GetShortPathNameA" (ByVal lpszLongPath As String, ByVal lpszShortPath As String, ByVal cchBuffer As Integer) As Integer
    Private Declare Function CreateProcessA Lib "kernel32" (ByVal lpApplicationName As Integer, ByVal lpCommandLine As String, ByRef lpProcessAttributes As SECURITY_ATTRIBUTES, ByRef lpThreadAttributes As SECURITY_ATTRIBUTES, ByVal bInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByVal lpEnvironment As Integer, ByVal lpCurrentDirectory As Integer, ByRef lpStartupInfo As STARTUPINFO, ByRef lpProcessInformation As PROCESS_INFORMATION) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hHandle As Integer) As Integer
#End Region

    Event Converting()
    Event Complete()
    ''' <summary>
    ''' Raised for a missing source, destination or tool, and for a tool that fails to start. A
    ''' failed pipe ends ConvertAV without any event.
    ''' </summary>
    Event ErrorEvent(ByRef ErrorMessage As String)

    ''' <summary>
    ''' Layout of the Toolhelp process entry; szExeFile is a fixed 260-character buffer holding a
    ''' null-terminated executable name, which CloseAVCLib cuts at the first null.
    ''' </summary>
    Private Structure PROCESSENTRY32
        Dim dwSize As Integer
        Dim cntUsage As Integer
        Dim th32ProcessID As Integer
        Dim th32DefaultHeapID As Integer
        Dim th32ModuleID As Integer
        Dim cntThreads As Integer
        Dim th32ParentProcessID As Integer
        Dim pcPriClassBase As Integer
        Dim dwFlags As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=260)> Dim szExeFile() As Char
    End Structure

    ''' <summary>
    ''' Mirrors the Win32 startup block; ConvertAV fills only cb, dwFlags and the two output
    ''' handles, leaving wShowWindow at zero.
    ''' </summary>
    Private Structure STARTUPINFO
        Dim cb As Integer
        Dim lpReserved As Integer
        Dim lpDesktop As Integer
        Dim lpTitle As Integer
        Dim dwX As Integer
        Dim dwY As Integer
        Dim dwXSize As Integer
        Dim dwYSize As Integer
        Dim dwXCountChars As Integer
        Dim dwYCountChars As Integer
        Dim dwFillAttribute As Integer
        Dim dwFlags As Integer
        Dim wShowWindow As Short
        Dim cbReserved2 As Short
        Dim lpReserved2 As Integer
        Dim hStdInput As Integer
        Dim hStdOutput As Integer
        Dim hStdError As Integer
    End Structure

    Private Structure PROCESS_INFORMATION
        Dim hProcess As Integer
        Dim hThread As Integer
        Dim dwProcessID As Integer
        Dim dwThreadID As Integer
    End Structure

    ''' <summary>
    ''' Passed to CreatePipe and CreateProcessA; with bInheritHandle set to 1, the pipe handles can
    ''' be inherited by the child.
    ''' </summary>
    Private Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Integer
    End Structure

    ''' <summary>
    ''' Used three ways: as the file ConvertMedia checks for in the application directory, as the
    ''' program it starts, and as the name suffix CancelConvert matches against running processes.
    ''' </summary>
    Const AVCLIB As String = "avformat.dll" ' Name of avtranscoder dll
    ''' <summary>
    ''' Shared by every pass of CloseAVCLib; Process32First and Process32Next overwrite it for each
    ''' process in turn.
    ''' </summary>
    Dim uProcess As PROCESSENTRY32
    ''' <summary>
    ''' Set in New to the form's timer; WithEvents lets Timer1_Tick below poll the pipe.
    ''' </summary>
    WithEvents Timer1 As Timer
    ''' <summary>
    ''' Filled by CreateProcessA; its process and thread handles stay open until the tick that sees
    ''' end of output closes them.
    ''' </summary>
    Dim ProcessInfo As PROCESS_INFORMATION
    Dim StartInfo As STARTUPINFO
    Dim SecurityAtt As SECURITY_ATTRIBUTES
    ''' <summary>
    ''' Read end of the pipe, kept by this class for polling; WriteHandle is the end handed to the
    ''' child and is closed here once the child has started.
    ''' </summary>
    Dim ReadHandle As Integer
    Dim WriteHandle As Integer

    Dim cVideoFourCCTag As String
    Dim cVideoFrameRate As String
    Dim cVideoSize As String
    Dim cVideoBitrate As String
    Dim cVideoCodec As String
    Dim cVideoBitrateTolerance As String
    Dim cAudioChannels As String ' "" = 0 = none, 1 = mono, 2 = stereo, 6 = 5.1
    Dim cAudioFourCCTag As String
    Dim cAudioBitrate As String
    Dim cAudioCodec As String
    Dim cAudioSamples As String 'Audio samplerate """, 22050, 44100, 48000
    Dim cTargetFormat As String ' """vcd-miff"",  ""vcd-wp"", ""svcd-wp"", ""dvd-wp"", ""film-wp""
    Dim cDeInterlace As Boolean 'FALSE
    Dim cSameQuality As Boolean 'FALSE
    Dim cSourceFile As String
    Dim cVideoAspectRatio As String
    Dim cForceFormat As String
    Dim cDestFile As String
    Dim cVideoQuantiserScale As String
    Dim cRateControlBuffer As String
    Dim cGroupOfPictureSize As String
    Dim cMaxVideoBitrate As String

    ''' <summary>
    ''' Each setter only stores the value; ConvertMedia emits a flag only for non-empty strings or
    ''' True booleans, so an empty string leaves the tool's own default.
    ''' </summary>
    Public WriteOnly Property RateControlBuffer() As String
        Set(ByVal Value As String)
            cRateControlBuffer = Value
        End Set
    End Property

    Public WriteOnly Property VideoBitrateTolerance() As String
        Set(ByVal Value As String)
            cVideoBitrateTolerance = Value
        End Set
    End Property

    Public WriteOnly Property TargetFormat() As String
        Set(ByVal Value As String)
            cTargetFormat = Value
        End Set
    End Property

    Public WriteOnly Property GroupOfPictureSize() As String
        Set(ByVal Value As String)
            cGroupOfPictureSize = Value
        End Set
    End Property

    Public WriteOnly Property VideoQuantiserScale() As String
        Set(ByVal Value As String)
            cVideoQuantiserScale = Value
        End Set
    End Property

    Public WriteOnly Property MaxVideoBitrate() As String
        Set(ByVal Value As String)
            cMaxVideoBitrate = Value
        End Set
    End Property

    Public WriteOnly Property SourceFile() As String
        Set(ByVal Value As String)
            cSourceFile = Value
        End Set
    End Property

    Public WriteOnly Property DestFile() As String
        Set(ByVal Value As String)
            cDestFile = Value
        End Set
    End Property

    Public WriteOnly Property DeInterlace() As Boolean
        Set(ByVal Value As Boolean)
            cDeInterlace = Value
        End Set
    End Property

    Public WriteOnly Property SameQuality() As Boolean
        Set(ByVal Value As Boolean)
            cSameQuality = Value
        End Set
    End Property

    Public WriteOnly Property VideoSize() As String
        Set(ByVal Value As String)
            cVideoSize = Value
        End Set
    End Property

    Public WriteOnly Property VideoBitrate() As String
        Set(ByVal Value As String)
            cVideoBitrate = Value
        End Set
    End Property

    Public WriteOnly Property VideoFrameRate() As String
        Set(ByVal Value As String)
            cVideoFrameRate = Value
        End Set
    End Property

    Public WriteOnly Property VideoCodec() As String
        Set(ByVal Value As String)
            cVideoCodec = Value
        End Set
    End Property

    Public WriteOnly Property VideoFourCCTag() As String
        Set(ByVal Value As String)
            cVideoFourCCTag = Value
        End Set
    End Property

    Public WriteOnly Property VideoAspectRatio() As String
        Set(ByVal Value As String)
            cVideoAspectRatio = Value
        End Set
    End Property

    Public WriteOnly Property ForceFormat() As String
        Set(ByVal Value As String)
            cForceFormat = Value
        End Set
    End Property

    Public WriteOnly Property AudioBitrate() As String
        Set(ByVal Value As String)
            cAudioBitrate = Value
        End Set
    End Property

    Public WriteOnly Property AudioCodec() As String
        Set(ByVal Value As String)
            cAudioCodec = Value
        End Set
    End Property

    Public WriteOnly Property AudioFourCCTag() As String
        Set(ByVal Value As String)
            cAudioFourCCTag = Value
        End Set
    End Property

    Public WriteOnly Property AudioSamples() As String
        Set(ByVal Value As String)
            cAudioSamples = Value
        End Set
    End Property

    Public WriteOnly Property AudioChannels() As String
        Set(ByVal Value As String)
            cAudioChannels = Value
        End Set
    End Property

    ''' <summary>
    ''' Terminates every running process whose lowercased executable name ends with myName, walking
    ''' a Toolhelp process snapshot entry by entry.
    ''' </summary>
    Private Sub CloseAVCLib(ByRef myName As String)
        On Error GoTo ErrorHandler

        Dim nProcess As Short
        Dim AppCount As Short
        Dim retval As Integer

        Dim rProcessFound As Boolean
        Dim hSnapshot As Integer
        Dim szExename As String
        Dim myProcess As Integer

        Const TH32CS_SNAPPROCESS As Integer = &H2
        AppCount = 0
        ' Process32First fails unless dwSize holds the structure size before the first call.
        uProcess.dwSize = Len(uProcess)
        hSnapshot = CreateToolhelpSnapshot(TH32CS_SNAPPROCESS, 0)
        retval = ProcessFirst(hSnapshot, uProcess)

        Do While retval <> 0
            ' nProcess is the 1-based position of the first null, so Left keeps only the name: for
            ' example, a null at position 9 keeps 8 characters.
            nProcess = InStr(1, uProcess.szExeFile, vbNullChar)
            szExename = LCase(Left(uProcess.szExeFile, nProcess - 1))
            ' Both sides are lowercased, so "AVFORMAT.DLL" and "avformat.dll" match; each matching
            ' process is killed, whether or not this class started it.
            If Right(szExename, Len(myName)) = LCase(myName) Then
                rProcessFound = True
                AppCount = AppCount + 1
                ' Opens the process with access mask 1 and the inherit flag -1, terminates it with
                ' exit code 0, and then releases the handle.
                myProcess = OpenProcess(1, -1, uProcess.th32ProcessID)
                TerminateProcess(myProcess, 0)
                CloseHandle(myProcess)
            End If

            retval = ProcessNext(hSnapshot, uProcess)
        Loop

' Reached both when the loop ends and on any runtime error, so the snapshot handle is closed
' either way.
ErrorHandler:
        CloseHandle(hSnapshot)
        rProcessFound = False
    End Sub

    ''' <summary>
    ''' Returns the short form of a path so that the tool path has no spaces when it leads an
    ''' unquoted command line. GetShortPathName returns the copied length, and Left trims the space
    ''' padding; a failed call returns 0 and yields an empty string.
    ''' </summary>
    Private Function GetShortName(ByVal sLongFileName As String) As String
        On Error Resume Next 'in case it doesn't exist

        Dim lRetVal As Integer, sShortPathName As String, iLen As Short

        'Create a buffer
        sShortPathName = Space$(255)
        iLen = Len(sShortPathName)

        'Get short path name
        lRetVal = GetShortPathName(sLongFileName, sShortPathName, iLen)
        'Strip away unwanted characters.
        GetShortName = Left(sShortPathName, lRetVal)
    End Function

    ''' <summary>
    ''' Starts mCommand with its standard output and error redirected into a new pipe, then hands
    ''' polling of that pipe to Timer1_Tick.
    ''' </summary>
    Private Sub ConvertAV(ByRef mCommand As String)
        On Error Resume Next

        Dim rtncode As Integer

        SecurityAtt.nLength = Len(SecurityAtt)
        SecurityAtt.bInheritHandle = 1
        SecurityAtt.lpSecurityDescriptor = 0
        ' A size of 0 lets the system choose the default pipe buffer size.
        rtncode = CreatePipe(ReadHandle, WriteHandle, SecurityAtt, 0)
        If rtncode = 0 Then Exit Sub 'error occured

        StartInfo.cb = Len(StartInfo)
        ' &H100 makes the child use the hStdOutput and hStdError set below; &H1 makes it honour
        ' wShowWindow, which is zero, so its window stays hidden.
        StartInfo.dwFlags = &H1 Or &H100
        StartInfo.hStdOutput = WriteHandle
        StartInfo.hStdError = WriteHandle

        ' lpApplicationName is 0, so Windows takes the program from the first token of mCommand;
        ' bInheritHandles 1 passes the pipe write end to the child. Success is tested as exactly
        ' 1.
        rtncode = CreateProcessA(0, mCommand, SecurityAtt, SecurityAtt, 1, &H20, 0, 0, StartInfo, ProcessInfo)
        If rtncode <> 1 Then 'error occured
            CloseHandle(ReadHandle)
            CloseHandle(WriteHandle)
            RaiseEvent ErrorEvent("Unable to start " & AVCLIB)
            Exit Sub
        End If

        ' The parent's copy of the write end has to be closed: ReadFile reports end of output only
        ' once every write handle is closed, so keeping it open would stop Complete from ever
        ' firing.
        CloseHandle(WriteHandle)
        ' Polling starts only after a successful start.
        Timer1.Interval = 300
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds the tool's command line from the stored options and starts it; OverWrite adds -y. A
    ''' missing source or destination raises ErrorEvent and returns before anything is built or
    ''' reset.
    ''' </summary>
    Public Sub ConvertMedia(ByRef OverWrite As Boolean)
        On Error Resume Next
        Dim Sourcecmd As String = ""
        Dim mCommand As String

        If cSourceFile = "" Then
            RaiseEvent ErrorEvent("No source filename defined")
            Exit Sub
        End If
        If cDestFile = "" Then
            RaiseEvent ErrorEvent("No destination filename defined")
            Exit Sub
        End If
        ' Flags go between "-i source" and the destination, in the order of these lines, and each
        ' flag ends with a space so the next one stays separate.
        If OverWrite = True Then Sourcecmd = Sourcecmd & "-y "
        If cVideoBitrate <> "" Then Sourcecmd += "-b " & cVideoBitrate & " "
        If cVideoFrameRate <> "" Then Sourcecmd += "-r " & cVideoFrameRate & " "
        If cVideoSize <> "" Then Sourcecmd += "-s " & cVideoSize & " "
        If cVideoCodec <> "" Then Sourcecmd += "-vcodec " & cVideoCodec & " "
        If cVideoFourCCTag <> "" Then Sourcecmd += "-vtag " & cVideoFourCCTag & " "
        If cVideoAspectRatio <> "" Then Sourcecmd += "-aspect " & cVideoAspectRatio & " "
        If cVideoBitrateTolerance <> "" Then Sourcecmd += "-bt " & cVideoBitrateTolerance & " "
        If cForceFormat <> "" Then Sourcecmd += "-f " & cForceFormat & " "
        If cTargetFormat <> "" Then Sourcecmd += "-target " & cTargetFormat & " "
        If cRateControlBuffer <> "" Then Sourcecmd += "-bufsize " & cRateControlBuffer & " "
        If cGroupOfPictureSize <> "" Then Sourcecmd += "-g " & cGroupOfPictureSize & " "
        If cVideoQuantiserScale <> "" Then Sourcecmd += "-qscale " & cVideoQuantiserScale & " "
        If cMaxVideoBitrate <> "" Then Sourcecmd += "-maxrate " & cMaxVideoBitrate & " "
        If cDeInterlace = True Then Sourcecmd += "-deinterlace "
        If cSameQuality = True Then Sourcecmd += "-sameq "
        If cAudioCodec <> "" Then Sourcecmd += "-acodec " & cAudioCodec & " "
        If cAudioFourCCTag <> "" Then Sourcecmd += "-atag " & cAudioFourCCTag & " "
        If cAudioBitrate <> "" Then Sourcecmd += "-ab " & cAudioBitrate & " "
        If cAudioSamples <> "" Then Sourcecmd += "-ar " & cAudioSamples & " "
        If cAudioChannels <> "" Then Sourcecmd += "-ac " & cAudioChannels & " "
        ' Example: with OverWrite True, VideoBitrate "800k", source C:\a.avi and destination
        ' C:\b.mpg, the result is the short tool path followed by -i "C:\a.avi" -y -b 800k
        ' "C:\b.mpg". Double quotes inside the file names are removed so they cannot break the
        ' quoting.
        mCommand = GetShortName(My.Application.Info.DirectoryPath & "\" & AVCLIB) & " -i " & """" & Replace(cSourceFile, """", "") & """ " & Sourcecmd & """" & Replace(cDestFile, """", "") & """"
        ' The existence check comes after the command is built; if the tool is missing, ErrorEvent
        ' is raised and ConvertAV is skipped, but the reset below still runs.
        If Dir(My.Application.Info.DirectoryPath & "\" & AVCLIB) = "" Then
            RaiseEvent ErrorEvent("Unable to locate avformat.dll")
        Else
            ConvertAV(mCommand)
        End If

        ' Every option is cleared once the command line is built, whether or not the tool starts,
        ' so callers must set all options again before the next ConvertMedia.
        cSourceFile = ""
        cDestFile = ""
        cVideoBitrate = ""
        cVideoFrameRate = ""
        cVideoSize = ""
        cVideoCodec = ""
        cVideoFourCCTag = ""
        cVideoAspectRatio = ""
        cForceFormat = ""
        cRateControlBuffer = ""
        cGroupOfPictureSize = ""
        cVideoQuantiserScale = ""
        cVideoBitrateTolerance = ""
        cMaxVideoBitrate = ""
        cAudioCodec = ""
        cAudioFourCCTag = ""
        cAudioBitrate = ""
        cAudioSamples = ""
        cAudioChannels = ""
        cDeInterlace = False
        cSameQuality = False
    End Sub

    ''' <summary>
    ''' Borrows Form1's timer; because errors are ignored, Timer1 stays Nothing if that timer cannot
    ''' be read.
    ''' </summary>
    Public Sub New()
        On Error Resume Next
        Timer1 = Form1.Timer1
    End Sub

    ''' <summary>
    ''' Each tick reads up to 256 bytes of the tool's output into buff and discards them; on an
    ''' anonymous pipe, ReadFile waits until data arrives or all write ends close. Converting fires
    ''' on every tick, the last one included.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim buff As New String(vbNullChar, 256)
        Dim BytesRead As Integer
        Dim readResult As Integer

        readResult = ReadFile(ReadHandle, buff, 256, BytesRead, 0)
        RaiseEvent Converting()
        ' A zero result, which follows once the child exits and its write end closes, ends the
        ' run: all three handles are closed, polling stops, and Complete is raised once.
        If readResult = 0 Then
            CloseHandle(ProcessInfo.hProcess)
            CloseHandle(ProcessInfo.hThread)
            CloseHandle(ReadHandle)

            Timer1.Enabled = False

            RaiseEvent Complete()
        End If
    End Sub

    ''' <summary>
    ''' Kills the processes named after AVCLIB but leaves the timer and pipe alone, so the next
    ''' tick's ReadFile sees the closed pipe and raises Complete.
    ''' </summary>
    Public Sub CancelConvert()
        On Error Resume Next
        CloseAVCLib(AVCLIB)
    End Sub

End Class

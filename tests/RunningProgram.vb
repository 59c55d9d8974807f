Imports System.Threading
Imports System.Windows.Forms
Imports Multimedia_Converter
Imports Xunit

''' <summary>
''' Starts the program as its application framework does, on a UI thread of its own, and hands
''' back the default instance of Form1 that the framework made. Closing the form would end the
''' whole process (Form1_FormClosed ends with End), so it stays open.
''' </summary>
Public Class RunningProgram
    Friend Form As Form1

    Public Sub New()
        Dim started As New ManualResetEvent(False)
        Dim ui As New Thread(
            Sub()
                AddHandler Application.Idle,
                    Sub()
                        If Form Is Nothing Then Form = Multimedia_Converter.My.MyProject.Forms.Form1 : started.Set()
                    End Sub
                Multimedia_Converter.My.MyProject.Application.Run(New String() {})
            End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Assert.True(started.WaitOne(30000), "the main window did not come up")
    End Sub

    ''' <summary>
    ''' Runs the test in an application domain of its own, where the program starts afresh.
    ''' </summary>
    Friend Shared Sub InNewStart(test As CrossAppDomainDelegate)
        AppDomain.CreateDomain("start", Nothing, AppDomain.CurrentDomain.SetupInformation).DoCallBack(test)
    End Sub

    ''' <summary>Runs the function on the UI thread and returns its result.</summary>
    Friend Function Ui(Of T)(f As Func(Of T)) As T
        Return CType(Form.Invoke(f), T)
    End Function

    Friend Sub Ui(action As Action)
        Form.Invoke(action)
    End Sub

    ''' <summary>Waits up to the given seconds for the condition, read on the UI thread.</summary>
    Friend Function WaitFor(condition As Func(Of Boolean), seconds As Integer) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do
            If Ui(condition) Then Return True
            Thread.Sleep(100)
        Loop While DateTime.Now < deadline
        Return False
    End Function

    ''' <summary>
    ''' Clicks without waiting, as a click that opens a modal dialog would block. The
    ''' result tells when the click's handler has returned.
    ''' </summary>
    Friend Function ClickLater(click As Action) As IAsyncResult
        Return Form.BeginInvoke(click)
    End Function

    ''' <summary>The file dialog of Command2 while it is open, else Nothing.</summary>
    Friend Function FileDialog() As Form
        Return Ui(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Select File To Convert"))
    End Function

    ''' <summary>Picks the file through the file dialog that "..." opens.</summary>
    Friend Sub Pick(file As String)
        Dim click = ClickLater(AddressOf Form.Command2.PerformClick)
        Assert.True(WaitFor(Function() FileDialog() IsNot Nothing, 10), "the file dialog did not open")
        Ui(Sub()
               Dim dialog = FileDialog()
               Dim controls = dialog.Controls.Cast(Of Control)
               controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
               controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
           End Sub)
        Assert.True(click.AsyncWaitHandle.WaitOne(10000), "the file dialog did not close")
    End Sub

    ''' <summary>Makes a clip of test pictures and a tone with ffmpeg.</summary>
    Friend Shared Function MakeClip(seconds As Integer) As String
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "clip" & seconds & ".avi")
        If Not IO.File.Exists(file) Then
            Run("ffmpeg", "-nostdin -loglevel error -y -f lavfi -i testsrc=duration=" & seconds & ":size=64x48:rate=25 -f lavfi -i sine=duration=" & seconds & " -c:v mpeg4 -c:a mp2 " & file)
        End If
        Return file
    End Function

    ''' <summary>Runs the program and returns what it printed.</summary>
    Friend Shared Function Run(program As String, arguments As String) As String
        Dim start As New Diagnostics.ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Diagnostics.Process.Start(start)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function
End Class

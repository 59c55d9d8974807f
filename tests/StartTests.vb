Imports Xunit

''' <summary>
''' Starts of the program, each in an application domain of its own, so that Form1_Load runs
''' afresh on the saved options.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartFillsTheListsAndRestoresTheDefaults()
        ' A new application domain starts the application framework and its default form instances
        ' again, so Form1_Load runs anew.
        RunningProgram.InNewStart(AddressOf StartWithNoSavedOptions)
    End Sub

    Private Shared Sub StartWithNoSavedOptions()
        Try
            ' DeleteSetting throws ArgumentException when the section does not exist, so a first
            ' run with nothing saved still goes on.
            DeleteSetting("ConvertIT")
        Catch ex As ArgumentException ' nothing saved yet
        End Try
        Dim program As New RunningProgram()
        Dim form = program.Form
        program.Ui(Sub()
                       ' Combo1 holds 29 presets, one of them "Custom Format".
                       Assert.Equal(29, form.Combo1.Items.Count)
                       Assert.Contains("Custom Format", form.Combo1.Items.Cast(Of String))
                       Assert.All({form.Combo2, form.Combo3, form.Combo4, form.Combo5, form.Combo6, form.Combo7, form.Combo8, form.Combo9, form.Combo10}, Sub(c) Assert.NotEmpty(c.Items))
                       ' With no saved options, every list shows the AVI preset's values.
                       Assert.Equal({"AVI (MPEG4-XviD-Best Quality)", "mpeg4", "360", "mp2", "128", "44100", "29.97", "320x240", ".avi", "4:3"},
                                    {form.Combo1.Text, form.Combo2.Text, form.Combo3.Text, form.Combo4.Text, form.Combo5.Text, form.Combo6.Text, form.Combo7.Text, form.Combo8.Text, form.Combo9.Text, form.Combo10.Text})
                       Assert.Equal({False, False, False, True}, {form.Check1.Checked, form.Check2.Checked, form.Option1.Checked, form.Option2.Checked})
                       ' Combo2 stays disabled because the selected preset is not "Custom Format".
                       Assert.False(form.Combo2.Enabled)
                       ' The expected text joins the directory with "\Media\" by plain
                       ' concatenation, so it ends in a backslash whatever the platform's
                       ' separator.
                       Assert.Equal(Multimedia_Converter.My.MyProject.Application.Info.DirectoryPath & "\Media\", form.Text2.Text)
                   End Sub)
        Assert.True(IO.Directory.Exists(IO.Path.Combine(Multimedia_Converter.My.MyProject.Application.Info.DirectoryPath, "Media")))
    End Sub

    <Fact>
    Public Sub SavedOptionsAreRestoredAtStart()
        RunningProgram.InNewStart(AddressOf StartWithSavedOptions)
    End Sub

    Private Shared Sub StartWithSavedOptions()
        ' As Form1_FormClosed saves them.
        Dim saved = {"Custom Format", "h264", "1200", "aac", "64", "22050", "25", "640x480", "1", "1", "True", "False", ".mp4", "16:9"}
        ' Op1 to Op8 fill Combo1 to Combo8, Op9 and Op10 fill Check1 and Check2, and Op11 and Op12
        ' fill Option1 and Option2. Op13 and Op14 fill Combo9 and Combo10. So
        ' "1","1","True","False" give True, True, True, False.
        For i = 0 To 13
            SaveSetting("ConvertIT", "Options", "Op" & (i + 1), saved(i))
        Next
        Dim program As New RunningProgram()
        Dim form = program.Form
        program.Ui(Sub()
                       Assert.Equal({"Custom Format", "h264", "1200", "aac", "64", "22050", "25", "640x480", ".mp4", "16:9"},
                                    {form.Combo1.Text, form.Combo2.Text, form.Combo3.Text, form.Combo4.Text, form.Combo5.Text, form.Combo6.Text, form.Combo7.Text, form.Combo8.Text, form.Combo9.Text, form.Combo10.Text})
                       Assert.Equal({True, True, True, False}, {form.Check1.Checked, form.Check2.Checked, form.Option1.Checked, form.Option2.Checked})
                       ' Combo2 is enabled because the restored preset is "Custom Format".
                       Assert.True(form.Combo2.Enabled)
                   End Sub)
    End Sub
End Class

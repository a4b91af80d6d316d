''' <summary>
''' Starts the program in two ways. One calls Form1's assembly entry point in this process, with a
''' timer that inspects the window and closes it. The other runs the built exe under mono, drives
''' its window with xdotool and checks whether the process then exits. The About test reads its box
''' through Dialogs.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub ProgramStartsIntoForm1WithItsWindowUp()
        Dim seen As Form1 = Nothing
        Dim ports As String = Nothing
        Dim status As String = Nothing
        Dim ticks As Integer = 0
        ' EntryPoint.Invoke runs the message loop and blocks until the form closes, so the window
        ' can only be looked at from a tick on this thread. Values are copied out before Close,
        ' which ends the loop and lets Invoke return.
        Dim watch As New Timer With {.Interval = 50}
        ' The window is looked at once it has been up for half a second, then closed.
        AddHandler watch.Tick, Sub()
                                   seen = Application.OpenForms.OfType(Of Form1)().FirstOrDefault(Function(f) f.Visible)
                                   If seen Is Nothing Then Exit Sub
                                   ticks += 1
                                   If ticks < 10 Then Exit Sub
                                   watch.Dispose()
                                   ports = String.Join(",", seen.ComboBox1.Items.Cast(Of String)())
                                   status = seen.ToolStripStatusLabel1.Text
                                   seen.Close()
                               End Sub
        watch.Start()
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})

        Assert.NotNull(seen)
        Assert.Equal("The Angular Measurement Engine For Golf Clubs", seen.Text)
        Assert.Equal(String.Join(",", IO.Ports.SerialPort.GetPortNames()), ports)
        Assert.Equal("Datasets in table: 0", status)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersion()
        Using form As New Form1
            form.Show()
            Answer("OK")
            form.AboutToolStripMenuItem.PerformClick()
            ' These are the title and version that AboutBox1 puts in its labels from the assembly
            ' information.
            Assert.Contains("The Angular Measurement Engine For Golf Clubs Version 1.0.0.0", Asked.Last())
        End Using
    End Sub

    ' Starts the program as its users do, runs each xdotool command on its window in turn ({0} is
    ' the window), and tells whether it then ended.
    Private Shared Function EndsAfter(ParamArray commands As String()) As Boolean
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "prj010105vb.exe")
        Using program = Process.Start("mono", $"""{exe}""")
            Try
                Dim window As String = ""
                WaitFor(Function()
                            ' The ^ and $ anchors match only a window with exactly this title. The
                            ' search prints one id per line, and an empty string when nothing is
                            ' found.
                            window = Xdotool("search --onlyvisible --name ""^The Angular Measurement Engine For Golf Clubs$""")
                            Return window <> ""
                        End Function)
                For Each c In commands
                    Threading.Thread.Sleep(500)
                    Xdotool(String.Format(c, window.Split()(0)))
                Next
                ' WaitForExit gives False if the program is still running after five seconds, and
                ' Finally then kills it.
                Return program.WaitForExit(5000)
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Function

    Private Shared Function Click(x As Integer, y As Integer) As String
        ' The doubled braces leave a literal {0}, which String.Format in EndsAfter fills with the
        ' window id: Click(29, 11) gives "mousemove --window {0} 29 11 click 1".
        Return $"mousemove --window {{0}} {x} {y} click 1"
    End Function

    Private Shared Function Xdotool(arguments As String) As String
        Using run = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return run.StandardOutput.ReadToEnd().Trim()
        End Using
    End Function

    <Fact>
    Public Sub FileExitAndTheExitButtonEndTheProgram()
        Assert.True(EndsAfter(Click(29, 11), Click(70, 85)))
        Assert.True(EndsAfter(Click(121, 489)))
        ' A club typed into the table's first row makes the Exit button ask to save it first.
        Assert.False(EndsAfter(Click(302, 95), "type D", Click(121, 489)))
    End Sub
End Class

Imports RalreTix.My

''' <summary>The tweaks, through Tuner's own handlers, with the stand-ins of stubs/.</summary>
Partial Public Class TweakTests
    Implements IDisposable
    ''' <summary>
    ''' Each process launched through Start. Dispose kills each one after the test.
    ''' </summary>
    Private ReadOnly started As New List(Of Process)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so calls.log is emptied before every test and
    ''' Calls() sees only that test's commands.
    ''' </summary>
    Public Sub New()
        IO.File.Delete(Ui.CallsLog)
    End Sub

    ''' <summary>Starts a benchmark's stand-in and waits until it runs under its own name.</summary>
    Private Function Start(ByVal path As String) As Process
        Dim name As String = IO.Path.GetFileName(path)
        ' Counting the processes before the start means a process of the same name already running
        ' is not mistaken for the new one.
        Dim running As Integer = Process.GetProcessesByName(name).Length
        Dim benchmark As Process = Process.Start(path, "300")
        started.Add(benchmark)
        ' WaitFor pumps messages while it polls and throws after 30 seconds.
        Ui.WaitFor(Function() Process.GetProcessesByName(name).Length > running)
        Return benchmark
    End Function

    ''' <summary>
    ''' Refresh drops the cached process information, so the priority read is the one the tweak set.
    ''' </summary>
    Private Shared Function Priority(ByVal benchmark As Process) As ProcessPriorityClass
        benchmark.Refresh()
        Return benchmark.PriorityClass
    End Function

    ''' <summary>
    ''' Shows a tuner on the given tab with CheckBox3, CheckBox6 and LowPriorityCheck cleared, since
    ''' values saved by earlier tests would otherwise carry over.
    ''' </summary>
    Private Shared Function ShownTuner(ByVal tab As Func(Of Tuner, TabPage)) As Tuner
        Dim tuner As New Tuner()
        tuner.Show()
        tuner.TabControl1.SelectedTab = tab(tuner)
        tuner.CheckBox3.Checked = False
        tuner.CheckBox6.Checked = False
        tuner.LowPriorityCheck.Checked = False
        Return tuner
    End Function

    ''' <summary>
    ''' With one wprime running, the tweak must show "WPrime not Started!", change no priority and
    ''' run no command. With two running, both go to RealTime, the button reads Done, and the WMI
    ''' service commands come first, followed later by the taskkill.
    ''' </summary>
    <Fact>
    Public Sub WPrimeTweakRaisesBothProcessesOnlyWhenTwoRun()
        Ui.Run(Sub()
                   Dim tuner As Tuner = ShownTuner(Function(form) form.TabPage2)
                   tuner.CheckBox6.Checked = True
                   Dim first As Process = Start(IO.Path.Combine(Ui.Stubs, "wprime"))
                   Using answers As New Answers()
                       tuner.Button1.PerformClick()
                       Assert.Equal({"WPrime not Started!"}, answers.Texts)
                   End Using
                   Assert.Equal(ProcessPriorityClass.Normal, Priority(first))
                   ' An empty result means calls.log was never written, so no command ran.
                   Assert.Equal("", Ui.Calls())
                   Dim second As Process = Start(IO.Path.Combine(Ui.Stubs, "wprime"))
                   tuner.Button1.PerformClick()
                   Assert.Equal(ProcessPriorityClass.RealTime, Priority(first))
                   Assert.Equal(ProcessPriorityClass.RealTime, Priority(second))
                   Assert.Equal("Start WPrime Tweak (Done)", tuner.Button1.Text)
                   ' The taskkill is awaited, since the commands can reach the log after the click
                   ' returns.
                   Ui.WaitFor(Function() Ui.Calls().Contains("taskkill /f /im explorer.exe"))
                   ' The log must start with the winmgmt config line and then its start, in that
                   ' order.
                   Assert.StartsWith("cmd /c sc config winmgmt start= auto" & vbLf & "cmd /c net start winmgmt" & vbLf, Ui.Calls())
                   tuner.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Without pifast41 the tweak shows a message and leaves the button text. With it running
    ''' beside a process named cmd, PiFast goes to RealTime and exactly one command, the taskmgr
    ''' launch, is logged.
    ''' </summary>
    <Fact>
    Public Sub PiFastTweakRaisesPiFastOnlyWhenItRuns()
        Ui.Run(Sub()
                   Dim tuner As Tuner = ShownTuner(Function(form) form.TabPage2)
                   tuner.ComboBox2.SelectedIndex = 1
                   tuner.CheckBox5.Checked = True
                   tuner.CheckBox1.Checked = True
                   tuner.NumericUpDown1.Value = tuner.NumericUpDown1.Maximum
                   Using answers As New Answers()
                       tuner.Button2.PerformClick()
                       Assert.Equal({"pifast41 not Started!"}, answers.Texts)
                   End Using
                   Assert.Equal("Start PiFast Tweak", tuner.Button2.Text)
                   Dim pifast As Process = Start(IO.Path.Combine(Ui.Stubs, "pifast41"))
                   ' A console named cmd makes the tweak hide it through User32's ShowWindow.
                   Dim console As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"), "cmd")
                   ' The copy sits alone in a fresh folder so its file name, and so its process
                   ' name, is exactly "cmd".
                   IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(console))
                   IO.File.Copy(IO.Path.Combine(Ui.Stubs, "pifast41"), console)
                   Start(console)
                   tuner.Button2.PerformClick()
                   Assert.Equal(ProcessPriorityClass.RealTime, Priority(pifast))
                   Assert.Equal("Start PiFast Tweak (Done)", tuner.Button2.Text)
                   ' Exact equality: no command other than the taskmgr launch may be logged.
                   Ui.WaitFor(Function() Ui.Calls() = "cmd /c taskmgr" & vbLf)
                   IO.Directory.Delete(IO.Path.GetDirectoryName(console), True)
                   tuner.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' PidNamespace runs in a child with its own PID namespace and prints "name priority" for each
    ''' process it can see. PiFast must reach RealTime, and every other process, sleep included,
    ''' must end BelowNormal.
    ''' </summary>
    <Fact>
    Public Sub LowPriorityLowersEveryOtherProcessBeforeRaisingPiFast()
        ' Never on the open machine: inside a PID namespace the program sees only its own processes.
        Dim child As New ProcessStartInfo("unshare", "--pid --fork --mount-proc mono """ & New Uri(GetType(PidNamespace).Assembly.CodeBase).LocalPath & """ """ & Ui.Stubs & """")
        ' UseShellExecute must be False for standard output to be redirected.
        child.UseShellExecute = False
        child.RedirectStandardOutput = True
        Using run As Process = Process.Start(child)
            ' Output is read to the end before waiting, so a full pipe cannot block the child.
            ' Split drops the empty piece after the final line feed.
            Dim lines As String() = run.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.True(run.WaitForExit(60000))
            Assert.Contains("pifast41 RealTime", lines)
            Assert.Contains("sleep BelowNormal", lines)
            ' Every line except pifast41's, the host process's own included, must end BelowNormal.
            Assert.All(lines.Where(Function(line) Not line.StartsWith("pifast41 ")), Sub(line) Assert.EndsWith(" BelowNormal", line))
        End Using
    End Sub

    ''' <summary>
    ''' With method index 0 and CheckBox3 on, the tweak must raise SuperPi to RealTime, and
    ''' RunLoop's True shows the program exited by itself.
    ''' </summary>
    <Fact>
    Public Sub SuperPiTweakWithNoMethodRaisesSuperPiAndCloses()
        Ui.Run(Sub()
                   Dim tuner As Tuner = ShownTuner(Function(form) form.TabPage1)
                   tuner.ComboBox2.SelectedIndex = 0
                   tuner.CheckBox3.Checked = True
                   Dim superPi As Process = Start(IO.Path.Combine(Ui.Stubs, "super_pi_mod"))
                   Assert.True(Ui.RunLoop(tuner, AddressOf tuner.Button3.PerformClick))
                   Assert.Equal(ProcessPriorityClass.RealTime, Priority(superPi))
               End Sub)
    End Sub

    ''' <summary>
    ''' A value of 2 logs "bcdedit /set numproc 2" and, on Yes, a restart. A value of 0 logs the
    ''' deletevalue, and No must add no shutdown. Each click shows "Done!" and then the restart
    ''' question.
    ''' </summary>
    <Fact>
    Public Sub LimitCoresSetsOrRemovesTheLimitAndRestartsOnlyOnYes()
        Ui.Run(Sub()
                   Dim tuner As Tuner = ShownTuner(Function(form) form.TabPage3)
                   Dim restart As String = "Yes"
                   ' The restart answer is read when that prompt is first seen, so changing
                   ' restart before the second click turns the answer to No.
                   Using answers As New Answers(Function(text) If(text = "Restart your PC now?", restart, "OK"))
                       tuner.NumericUpDown5.Value = 2
                       tuner.Button9.PerformClick()
                       Ui.WaitFor(Function() Ui.Calls().Contains("shutdown -r -t 0"))
                       Assert.Equal("bcdedit /set numproc 2" & vbLf & "shutdown -r -t 0" & vbLf, Ui.Calls())
                       restart = "No"
                       tuner.NumericUpDown5.Value = 0
                       tuner.Button9.PerformClick()
                       Ui.WaitFor(Function() Ui.Calls().Contains("bcdedit /deletevalue numproc"))
                       ' A short pause gives a late shutdown time to reach the log before the
                       ' count.
                       Threading.Thread.Sleep(500)
                       ' Splitting on "shutdown" gives one piece more than its occurrences: one
                       ' shutdown yields 2 pieces, so 1.
                       Assert.Equal(1, Ui.Calls().Split({"shutdown"}, StringSplitOptions.None).Length - 1)
                       Assert.Equal({"Done!", "Restart your PC now?", "Done!", "Restart your PC now?"}, answers.Texts)
                   End Using
                   tuner.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CpuzLaunchesOnlyAChosenFileThatExists()
        Ui.Run(Sub()
                   Dim tuner As Tuner = ShownTuner(Function(form) form.TabPage3)
                   Using answers As New Answers(Function(text) If(text = "Open", "Open", "OK"))
                       MySettings.Default.CPUZPath = ""
                       tuner.Button6.PerformClick()
                       MySettings.Default.CPUZPath = IO.Path.Combine(Ui.Stubs, "absent", "cpuz.exe")
                       tuner.Button6.PerformClick()
                       Assert.Equal({"No File Selected", "File Not Found"}, answers.Texts)
                       ' With FileName preset, the dialog answered with "Open" returns this path.
                       tuner.OpenFileDialog1.FileName = IO.Path.Combine(Ui.Stubs, "cpuz.exe")
                       tuner.Button8.PerformClick()
                       Assert.Equal(IO.Path.Combine(Ui.Stubs, "cpuz.exe"), MySettings.Default.CPUZPath)
                       tuner.Button6.PerformClick()
                       Ui.WaitFor(Function() Ui.Calls().StartsWith("cpuz.exe "))
                       ' The third text is the "Open" dialog's caption; starting CPU-Z adds no
                       ' further prompt.
                       Assert.Equal(3, answers.Texts.Length)
                   End Using
                   tuner.Close()
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each benchmark As Process In started
            benchmark.Kill()
        Next
        For Each folder As String In partitions
            IO.Directory.Delete(folder, True)
        Next
        ' The temporary partitions were added to the drive lists, whose saved indexes must stay valid.
        MySettings.Default.SPiPartDrive = 0
        MySettings.Default.SecPartDrive = 0
    End Sub
End Class

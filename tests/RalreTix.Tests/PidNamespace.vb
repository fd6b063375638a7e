''' <summary>
''' Run by TweakTests inside a PID namespace of its own, where the program sees only this process
''' and the two it starts: the PiFast tweak with "Change all other priorities to Low?" on, then
''' each process's name and priority class, a line each. The argument is the stubs/ folder.
''' </summary>
Public Module PidNamespace
    Public Sub Main(ByVal args As String())
        Dim started As Process() = {Process.Start(IO.Path.Combine(args(0), "pifast41"), "60"), Process.Start("sleep", "60")}
        Do Until Process.GetProcessesByName("pifast41").Length = 1 And Process.GetProcessesByName("sleep").Length = 1
            Threading.Thread.Sleep(50)
        Loop
        Dim tuner As New Tuner()
        tuner.Show()
        tuner.TabControl1.SelectedTab = tuner.TabPage2
        tuner.LowPriorityCheck.Checked = True
        tuner.Button2.PerformClick()
        For Each running As Process In Process.GetProcesses()
            Console.WriteLine(running.ProcessName & " " & running.PriorityClass.ToString())
        Next
        For Each benchmark As Process In started
            benchmark.Kill()
        Next
    End Sub
End Module

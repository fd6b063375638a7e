' Prepares a machine for a benchmark run. It finds the benchmark process by image name, raises it
' to RealTime priority, and can pin it to one core, lower every other process, start the WMI
' service and end the shell. For super_pi_mod it can also build large files on two chosen drives
' and copy them back and forth, using one of three background workers. Each button handler copies
' control values into the Combo4, Combo3 and num3 fields before starting a worker, because DoWork
' runs off the UI thread and reads only those fields. Progress comes back through ReportProgress,
' and each RunWorkerCompleted handler prompts the user and may end the program through CheckClose.
' Load restores every control from My.Settings, and FormClosing writes the same settings back.
Imports System.IO
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Runtime.InteropServices


Public Class Tuner
    ''' <summary>
    ''' Hide command passed to ShowWindow by Button2_Click.
    ''' </summary>
    Private Const SW_HIDE = 0
    ''' <summary>
    ''' Handle of the first "cmd" process's main window, narrowed to Integer to match the ShowWindow
    ''' declaration below; only Button2_Click sets and uses it.
    ''' </summary>
    Dim hWnd As Integer
    ''' <summary>
    ''' Plays a tone at FreqHz for DurationMs and returns when it ends; Timer1_Tick is the only
    ''' caller.
    ''' </summary>
    Public Declare Function Beep Lib "kernel32" _
     (ByVal FreqHz As Integer, _
      ByVal DurationMs As Integer) As Integer
    ''' <summary>
    ''' Shows or hides a top-level window by handle; called here only with SW_HIDE.
    ''' </summary>
    <DllImport("User32")> _
    Private Shared Function ShowWindow(ByVal windowHandle As Integer, _
    ByVal nCmdShow As Integer) As Integer
    End Function
    ''' <summary>
    ''' Returns 0 when no process named imageName is running and 1 otherwise, and Button3_Click uses
    ''' that value to decide whether a copy worker may start. affinity is a bit mask with one bit
    ''' per core, and it is applied only when setAffinity is True. button is the control whose
    ''' caption gets " (Done)" appended.
    ''' </summary>
    Function SetPriority(ByVal imageName As String, ByVal affinity As Integer, ByVal setAffinity As Boolean, ByVal button As Button)
        Dim processesByName As Process() = Process.GetProcessesByName(imageName)

        ' The message box and early return leave every priority and affinity unchanged.
        If processesByName.Count < 1 Then
            MsgBox(imageName + " not Started!")
            Return 0
        End If
        Dim allProcesses As Process() = Process.GetProcesses()

        ' The loop includes the target process and this program itself. It runs before the
        ' RealTime step below, so the target ends at RealTime even though it was lowered here too.
        For Each o As Process In allProcesses
            If Me.LowPriorityCheck.Checked = True Then
                ' Processes that refuse a priority change, such as ones that exited during the
                ' loop, are skipped silently, so one failure does not stop the rest.
                Try
                    o.PriorityClass = ProcessPriorityClass.BelowNormal
                Catch ex As Exception
                End Try
            End If
        Next

        If processesByName(0).ProcessName = imageName Then
            processesByName(0).PriorityClass = ProcessPriorityClass.RealTime
        End If

        ' Affinity and the " (Done)" mark are applied only when exactly one instance is running.
        ' With two or more instances, the function still returns 1 but leaves affinity as it was.
        If processesByName.Count = 1 Then
            If setAffinity Then
                ' The callers pass 2 raised to the chosen core index: core 2 gives 4, binary 100,
                ' so the process runs only on the third core.
                processesByName(0).ProcessorAffinity = affinity
            Else
                ' Without a core choice, the mask selects every core: 4 cores give 2^4 - 1 = 15,
                ' binary 1111.
                processesByName(0).ProcessorAffinity = Math.Pow(2, Environment.ProcessorCount) - 1
            End If
            button.Text += " (Done)"
        End If
        Return 1
    End Function
    ''' <summary>
    ''' Unlike the other two benchmarks, this one needs at least two "wprime" processes and lifts
    ''' every one of them to RealTime. It sets no affinity and does not call SetPriority, so
    ''' LowPriorityCheck has no effect here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Text = "Start WPrime Tweak"
        Dim processesByName As Process() = Process.GetProcessesByName("wprime")
        If processesByName.Count < 2 Then
            MsgBox("WPrime not Started!")
            Exit Sub
        End If

        For i As Integer = 0 To processesByName.Count - 1
            processesByName(i).PriorityClass = ProcessPriorityClass.RealTime
        Next
        ' The two service commands wait for completion (Wait = True), so WMI is configured and
        ' started before explorer.exe is killed. The kill itself does not wait.
        If CheckBox6.Checked = True Then
            Shell("cmd /c sc config winmgmt start= auto", vbHide, True)
            Shell("cmd /c net start winmgmt", vbHide, True)
            Shell("taskkill /f /im explorer.exe", vbMinimizedFocus, False)
        End If
        ' The caption is marked done only when the program stays open.
        If CheckBox3.Checked = True Then
            CheckClose()
        Else
            Button1.Text += " (Done)"
        End If
    End Sub
 
    ''' <summary>
    ''' sender is the clicked button and is late-bound through .text. It is reset first, so repeated
    ''' clicks do not pile up " (Done)" suffixes added by SetPriority.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        sender.text = "Start PiFast Tweak"
        ' NumericUpDown1 holds a core index, so core n becomes the single-bit mask 2^n.
        SetPriority("pifast41", Math.Pow(2, NumericUpDown1.Value), CheckBox1.Checked, sender)
        Dim processesByName As Process() = Process.GetProcessesByName("cmd")
        ' Only the first "cmd" process found is hidden, and only if its main window handle is
        ' nonzero in practice.
        If processesByName.Count >= 1 Then
            hWnd = processesByName(0).MainWindowHandle
            ShowWindow(hWnd, SW_HIDE)
        End If
        If CheckBox5.Checked = True Then
            ' Launched through a hidden cmd, without waiting, so the click handler returns at
            ' once.
            Shell("cmd /c taskmgr", vbHide)
        End If

        If CheckBox6.Checked = True Then
            Shell("cmd /c sc config winmgmt start= auto", vbHide, True)
            Shell("cmd /c net start winmgmt", vbHide, True)
            Shell("taskkill /f /im explorer.exe", vbMinimizedFocus)
        End If
    End Sub

    ''' <summary>
    ''' The SuperPi tweak. ComboBox2 picks the preparation: 0 applies priority only, and 1, 2 and 3
    ''' start BackgroundWorker1, 2 or 3 to build and copy the test files.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        sender.text = "Start SuperPi Tweak"
        ' SetPriority's result is late-bound, so it arrives as Object and is converted to Integer
        ' here.
        Dim ssTweak As Integer = SetPriority("super_pi_mod", Math.Pow(2, NumericUpDown2.Value), CheckBox2.Checked, sender)
        ' Index 0 does not check ssTweak, so the explorer step and CheckClose run even when the
        ' process was not found.
        If ComboBox2.SelectedIndex = 0 Then
            If CheckBox6.Checked = True Then
                Shell("cmd /c sc config winmgmt start= auto", vbHide, True)
                Shell("cmd /c net start winmgmt", vbHide, True)
                Shell("taskkill /f /im explorer.exe", vbMinimizedFocus)
            End If
            Button3.Text = "Start SuperPi Tweak"
            CheckClose()
        End If

        ' And is bitwise here. True (-1) And 1 gives 1, which is taken as True, while ssTweak = 0
        ' always gives 0. A worker therefore starts only after SetPriority found the process.
        If ComboBox2.SelectedIndex = 1 And ssTweak Then
            ' The drive texts come from DriveInfo items, whose text is the root name such as
            ' "C:\", so the workers build paths like "C:\myfile".
            Combo4 = ComboBox4.Text
            Combo3 = ComboBox3.Text
            ' Convert.ToInt32 rounds the decimal size to a whole number of MB for the workers.
            num3 = Convert.ToInt32(NumericUpDown3.Value)
            ProgressBar1.Value = 0
            If CheckBox5.Checked = True Then
                Shell("cmd /c taskmgr", vbHide)
            End If
            If CheckBox6.Checked = True Then
                Shell("cmd /c sc config winmgmt start= auto", vbHide, True)
                Shell("cmd /c net start winmgmt", vbHide, True)
                Shell("taskkill /f /im explorer.exe", vbMinimizedFocus)
            End If

            ' The field array has 4 elements, the same count of commands the worker runs and
            ' reports. Each ReportProgress value is therefore a step number that never exceeds
            ' this Maximum.
            ProgressBar1.Maximum = CommandsWaz.Count
            ' ReportProgress throws InvalidOperationException unless this is True, so it must be
            ' set before RunWorkerAsync.
            BackgroundWorker1.WorkerReportsProgress = True
            BackgroundWorker1.RunWorkerAsync()
        End If


        If ComboBox2.SelectedIndex = 2 And ssTweak Then
            ProgressBar1.Value = 0
            Combo4 = ComboBox4.Text
            Combo3 = ComboBox3.Text
            num3 = Convert.ToInt32(NumericUpDown3.Value)
            If CheckBox5.Checked = True Then
                Shell("cmd /c taskmgr", vbHide)
            End If
            If CheckBox6.Checked = True Then
                Shell("cmd /c sc config winmgmt start= auto", vbHide, True)
                Shell("cmd /c net start winmgmt", vbHide, True)
                Shell("taskkill /f /im explorer.exe", vbMinimizedFocus)
            End If
            ' Both CDT-style workers run 15 commands, matching the 15 elements of CommandsCDT and
            ' Commands.
            ProgressBar1.Maximum = CommandsCDT.Count
            BackgroundWorker2.WorkerReportsProgress = True
            BackgroundWorker2.RunWorkerAsync()
        End If

        If ComboBox2.SelectedIndex = 3 And ssTweak Then
            ProgressBar1.Value = 0
            Combo4 = ComboBox4.Text
            Combo3 = ComboBox3.Text
            num3 = Convert.ToInt32(NumericUpDown3.Value)
            If CheckBox5.Checked = True Then
                Shell("cmd /c taskmgr", vbHide)
            End If
            If CheckBox6.Checked = True Then
                Shell("cmd /c sc config winmgmt start= auto", vbHide, True)
                Shell("cmd /c net start winmgmt", vbHide, True)
                Shell("taskkill /f /im explorer.exe", vbMinimizedFocus)
            End If
            ProgressBar1.Maximum = Commands.Count
            BackgroundWorker3.WorkerReportsProgress = True
            BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Any failure, a missing file included, falls through to the Long default of 0. Because 0
    ''' differs from every positive target size, the workers then treat the file as needing
    ''' creation.
    ''' </summary>
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Try
            Return New FileInfo(MyFilePath).Length
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Hiding the form and waiting a second before the capture keeps the form out of the image. The
    ''' capture covers the primary screen's bounds from the top-left corner.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The existence check looks in the selected folder, where the save goes.
        If Not My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath & "\" & TextBox1.Text + ".jpg") And Not My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath & "\" & TextBox1.Text + ".png") Then
            Me.Hide()
            Thread.Sleep(1000)
            Dim bmpScreenShot As New Bitmap(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
            Dim gShot As Graphics = Graphics.FromImage(bmpScreenShot)
            gShot.CopyFromScreen(New Point(0, 0), New Point(0, 0), New Size(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height))
            ' Index 0 saves as JPEG, and any other index saves as PNG.
            If ComboBox1.SelectedIndex = 0 Then
                bmpScreenShot.Save(FolderBrowserDialog1.SelectedPath & "\" & TextBox1.Text & ".jpg", ImageFormat.Jpeg)
            Else
                bmpScreenShot.Save(FolderBrowserDialog1.SelectedPath & "\" & TextBox1.Text & ".png", ImageFormat.Png)
            End If
            ' Graphics and Bitmap hold GDI handles, so both are disposed once the file is written.
            gShot.Dispose()
            bmpScreenShot.Dispose()
            Me.Show()
            ' A fresh timestamp becomes the next default name, so repeated captures do not hit the
            ' "File Exists" check.
            TextBox1.Text = Now.ToString("dd-MM-yyyy - hh.mm.ss")
        Else
            MsgBox("File Exists")
        End If
    End Sub
    Private Sub Tuner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Core indexes run from 0 to ProcessorCount - 1; 4 cores allow 0..3. The maximum must be
        ' set before the saved value is restored, because NumericUpDown.Value throws when it is
        ' outside Minimum..Maximum. A saved core beyond it, as after Limit Cores, is lowered to it.
        NumericUpDown1.Maximum = Environment.ProcessorCount - 1
        NumericUpDown2.Maximum = Environment.ProcessorCount - 1
        Label16.Text = Environment.ProcessorCount & " Cores"
        ' Both lists hold DriveInfo objects, and their displayed text is the drive's root name.
        ComboBox3.Items.AddRange(DriveInfo.GetDrives)
        ComboBox4.Items.AddRange(DriveInfo.GetDrives)
        ' Default selections go in first, so every combo has a valid index even when a saved value
        ' is skipped below.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0
        TextBox1.Text = Now.ToString("dd-MM-yyyy - hh.mm.ss")
        CheckBox1.Checked = My.Settings.PiFastAffinityBox
        CheckBox2.Checked = My.Settings.SPiAffinityBox
        CheckBox3.Checked = My.Settings.CloseProgramBox
        NumericUpDown1.Value = Math.Min(My.Settings.PiFastAffinity, NumericUpDown1.Maximum)
        NumericUpDown2.Value = Math.Min(My.Settings.SPiAffinity, NumericUpDown2.Maximum)
        NumericUpDown4.Value = My.Settings.CSPNum
        CheckBox4.Checked = My.Settings.CSP
        ' Checked raises CheckedChanged only when the value changes, so CheckBox4's enabled state
        ' is set here directly as well.
        If CheckBox3.Checked = True Then
            CheckBox4.Enabled = True
        Else
            CheckBox4.Enabled = False
        End If
        ' SSFormat picks the screenshot format: 0 for JPEG, otherwise PNG.
        ComboBox1.SelectedIndex = My.Settings.SSFormat
        ' The saved indexes assume the same drive list as the last run. An index beyond the
        ' current number of drives keeps the first drive.
        If My.Settings.SPiPartDrive < ComboBox3.Items.Count Then ComboBox3.SelectedIndex = My.Settings.SPiPartDrive
        If My.Settings.SecPartDrive < ComboBox4.Items.Count Then ComboBox4.SelectedIndex = My.Settings.SecPartDrive
        ' Setting this index raises SelectedIndexChanged. For indexes 1 to 3, that resets
        ' NumericUpDown3 to its method default, so the saved WazzaSize is restored after it.
        ComboBox2.SelectedIndex = My.Settings.WazzaMethod
        NumericUpDown3.Value = My.Settings.WazzaSize
        CheckBox5.Checked = My.Settings.TaskMgr
        CheckBox6.Checked = My.Settings.explorer
        TabControl1.SelectedIndex = My.Settings.SaveTab
        ' Timer1 beeps only while a completion prompt of BackgroundWorker2 or 3 is open, so it
        ' starts off.
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Each value restored in Tuner_Load is written back here. Decimal spinner values are converted
    ''' to Integer for the settings.
    ''' </summary>
    Private Sub Tuner_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.PiFastAffinityBox = CheckBox1.Checked
        My.Settings.SPiAffinityBox = CheckBox2.Checked
        My.Settings.CloseProgramBox = CheckBox3.Checked
        My.Settings.PiFastAffinity = Convert.ToInt32(NumericUpDown1.Value)
        My.Settings.SPiAffinity = Convert.ToInt32(NumericUpDown2.Value)
        My.Settings.SSFormat = ComboBox1.SelectedIndex
        My.Settings.SPiPartDrive = ComboBox3.SelectedIndex
        My.Settings.SecPartDrive = ComboBox4.SelectedIndex
        My.Settings.WazzaSize = Convert.ToInt32(NumericUpDown3.Value)
        My.Settings.CSP = CheckBox4.Checked
        My.Settings.CSPNum = Convert.ToInt32(NumericUpDown4.Value)
        My.Settings.WazzaMethod = ComboBox2.SelectedIndex
        My.Settings.TaskMgr = CheckBox5.Checked
        My.Settings.explorer = CheckBox6.Checked
        My.Settings.SaveTab = TabControl1.SelectedIndex
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Shown modally, so this form waits until that dialog closes.
        SystemTweaks.ShowDialog()
    End Sub

    ''' <summary>
    ''' Like CheckBox1_CheckedChanged below, the spinner for the core index is usable only when
    ''' affinity pinning is chosen.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            NumericUpDown2.Enabled = True
        Else
            NumericUpDown2.Enabled = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            NumericUpDown1.Enabled = True
        Else
            NumericUpDown1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the whole application when CheckBox3 is checked; it does nothing otherwise. Every
    ''' completion path calls it last.
    ''' </summary>
    Private Sub CheckClose()
        If Me.CheckBox3.Checked = True Then
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the controls in line with the chosen method. Index 0 disables drive and size choices.
    ''' Index 1 shows the stabilization controls with a 1 MB default. Indexes 2 and 3 show the
    ''' cdtinfo and Label13 controls with a 617.1875 default. Assigning NumericUpDown3.Value here is
    ''' why Tuner_Load restores WazzaSize afterwards.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex = 0 Then
            ComboBox3.Enabled = False
            ComboBox4.Enabled = False
            NumericUpDown3.Enabled = False
            CheckBox5.Enabled = False
            cdtinfo.Hide()
            CheckBox4.Hide()
            NumericUpDown4.Hide()
            Label10.Hide()
            Label13.Hide()
        End If
        If ComboBox2.SelectedIndex = 1 Then
            ComboBox3.Enabled = True
            ComboBox4.Enabled = True
            NumericUpDown3.Enabled = True
            NumericUpDown3.Value = 1
            CheckBox5.Enabled = True
            cdtinfo.Hide()
            CheckBox4.Show()
            NumericUpDown4.Show()
            Label10.Show()
            Label13.Hide()
        End If
        If ComboBox2.SelectedIndex = 2 Then
            ComboBox3.Enabled = True
            ComboBox4.Enabled = True
            NumericUpDown3.Enabled = True
            NumericUpDown3.Value = 617.1875D
            CheckBox5.Enabled = True
            cdtinfo.Show()
            CheckBox4.Hide()
            NumericUpDown4.Hide()
            Label10.Hide()
            Label13.Show()
        End If
        If ComboBox2.SelectedIndex = 3 Then
            ComboBox3.Enabled = True
            ComboBox4.Enabled = True
            NumericUpDown3.Enabled = True
            NumericUpDown3.Value = 617.1875D
            CheckBox5.Enabled = True
            cdtinfo.Show()
            CheckBox4.Hide()
            NumericUpDown4.Hide()
            Label10.Hide()
            Label13.Show()
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            NumericUpDown4.Enabled = True
        Else
            NumericUpDown4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Stabilization (CheckBox4) is honored only in BackgroundWorker1_RunWorkerCompleted, and only
    ''' when the program is set to close. It is therefore enabled only while CheckBox3 is checked.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            CheckBox4.Enabled = True
        Else
            CheckBox4.Enabled = False
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Opens the address in the default browser through the shell.
        Process.Start("http://forum.example/showthread.php?t=6782")
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        HWBot.ShowDialog()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' A cancelled dialog keeps the stored path.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        My.Settings.CPUZPath = OpenFileDialog1.FileName
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' A path that was never chosen gives a message instead of a failing Shell call.
        If My.Settings.CPUZPath = Nothing Then
            MsgBox("No File Selected")
            Exit Sub
        End If
        If Not My.Computer.FileSystem.FileExists(My.Settings.CPUZPath) Then
            MsgBox("File Not Found")
            Exit Sub
        End If
        ' The stored path runs as the command line, with focus, and without waiting.
        Shell(My.Settings.CPUZPath, vbNormalFocus)
    End Sub

    ''' <summary>
    ''' Each tick beeps for 200 ms at 500 Hz. MsgBox runs its own message loop, so ticks keep
    ''' arriving while a completion prompt is open.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Beep(500, 200)
    End Sub
    '~~~~~~~~SuperPi~~~~~~~~~~~~~~~~~
    Dim CommandsWaz(3) As String
    ''' <summary>
    ''' Root of the drive where the files are created; filled from ComboBox4 before a worker starts.
    ''' </summary>
    Dim Combo4 As String
    ''' <summary>
    ''' Root of the second drive, the copy target; filled from ComboBox3.
    ''' </summary>
    Dim Combo3 As String
    ''' <summary>
    ''' Test file size in MB, taken from NumericUpDown3 and read by every worker.
    ''' </summary>
    Dim num3 As Long
    Dim CommandsCDT(14) As String
    Dim Commands(14) As String

    ''' <summary>
    ''' Runs 4 shell commands in order, each waiting for the one before it. First it creates a num3
    ''' MB file named myfile on Combo4, then copies it to Combo3 as myfile1, back to Combo4 as
    ''' myfile2, and to Combo3 again as myfile3. A file already of the right size is kept, and its
    ''' slot holds a no-op "cmd /c" so the step count stays 4.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim CommandsWaz(3) As String
        If IO.File.Exists(Combo4 & "myfile") = True Then
            ' num3 is in MB and 1048576 is one MiB, so 32 becomes 33554432 bytes. num3 is a Long,
            ' so the product does not overflow. A file of another size is deleted, as fsutil
            ' createnew refuses an existing file.
            If GetFileSize(Combo4 & "myfile") <> num3 * 1048576 Then
                IO.File.Delete(Combo4 & "myfile")
                CommandsWaz(0) = "fsutil file createnew " & Combo4 & "myfile " & num3 * 1048576
            Else
                CommandsWaz(0) = "cmd /c"
            End If
        Else
            CommandsWaz(0) = "fsutil file createnew " & Combo4 & "myfile " & num3 * 1048576
        End If
        CommandsWaz(1) = "cmd /c copy /y " & Combo4 & "myfile " & Combo3 & "myfile1 "
        CommandsWaz(2) = "cmd /c copy /y " & Combo3 & "myfile1 " & Combo4 & "myfile2 "
        CommandsWaz(3) = "cmd /c copy /y " & Combo4 & "myfile2 " & Combo3 & "myfile3 "
        Dim countWaz As Integer = 0
        For index As Integer = 0 To CommandsWaz.Count - 1
            If index = 0 Then
                ' Raised from the worker thread, this blocks the loop, so no command runs until
                ' the user confirms.
                MsgBox("Select 32M, Click OK, DONT START IT YET!")
            End If
            Shell(CommandsWaz(index), vbHide, True)
            countWaz += 1
            ' The step count goes out as the progress value, and ProgressChanged writes it
            ' straight into ProgressBar1. Example: after the third command, the bar shows 3 of 4.
            BackgroundWorker1.ReportProgress(countWaz)
        Next
    End Sub
    ''' <summary>
    ''' Raised on the UI thread, so it can write to ProgressBar1 directly.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
    End Sub
    ''' <summary>
    ''' Runs 15 commands in order. Step 0 makes a Wazza folder on Combo4. Steps 1 to 4 create
    ''' myfile, myfile2, myfile3 and the triple-size myfile4. Step 5 copies myfile4 to Combo3. Steps
    ''' 6 to 8 copy it back, steps 9 to 11 copy it into Wazza, and steps 12 to 14 copy it to Combo3
    ''' again.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Dim CommandsCDT(14) As String
        If IO.Directory.Exists(Combo4 & "Wazza") = True Then
            ' The next assignment replaces this one, so step 0 runs mkdir either way.
            CommandsCDT(0) = "cmd /c del /y " & Combo4 & "Wazza"
            CommandsCDT(0) = "cmd /c mkdir " & Combo4 & "Wazza"
        Else
            CommandsCDT(0) = "cmd /c mkdir " & Combo4 & "Wazza"
        End If
        If IO.File.Exists(Combo4 & "myfile") = True Then
            If GetFileSize(Combo4 & "myfile") <> num3 * 1048576 Then
                IO.File.Delete(Combo4 & "myfile")
                CommandsCDT(1) = "fsutil file createnew " & Combo4 & "myfile " & num3 * 1048576
            Else
                CommandsCDT(1) = "cmd /c"
            End If
        Else
            CommandsCDT(1) = "fsutil file createnew " & Combo4 & "myfile " & num3 * 1048576
        End If
        If IO.File.Exists(Combo4 & "myfile2") = True Then
            ' 647168000 is 617.1875 * 1048576, the CDT default size in MB. num3 holds that value
            ' after Convert.ToInt32, i.e. 617, so num3 * 1048576 here is 646971392.
            If GetFileSize(Combo4 & "myfile2") <> 647168000 Then
                IO.File.Delete(Combo4 & "myfile2")
                CommandsCDT(2) = "fsutil file createnew " & Combo4 & "myfile2 " & num3 * 1048576
            Else
                CommandsCDT(2) = "cmd /c"
            End If
        Else
            CommandsCDT(2) = "fsutil file createnew " & Combo4 & "myfile2 " & num3 * 1048576
        End If
        If IO.File.Exists(Combo4 & "myfile3") = True Then
            If GetFileSize(Combo4 & "myfile3") <> 647168000 Then
                IO.File.Delete(Combo4 & "myfile3")
                CommandsCDT(3) = "fsutil file createnew " & Combo4 & "myfile3 " & num3 * 1048576
            Else
                CommandsCDT(3) = "cmd /c"
            End If
        Else
            CommandsCDT(3) = "fsutil file createnew " & Combo4 & "myfile3 " & num3 * 1048576
        End If
        If IO.File.Exists(Combo4 & "myfile4") = True Then
            ' 1941504000 is three times 647168000. The 3145728 multiplier is 3 MiB per MB of num3.
            If GetFileSize(Combo4 & "myfile4") <> 1941504000 Then
                IO.File.Delete(Combo4 & "myfile4")
                CommandsCDT(4) = "fsutil file createnew " & Combo4 & "myfile4 " & num3 * 3145728
            Else
                CommandsCDT(4) = "cmd /c"
            End If
        Else
            CommandsCDT(4) = "fsutil file createnew " & Combo4 & "myfile4 " & num3 * 3145728
        End If
        CommandsCDT(5) = "cmd /c copy /y " & Combo4 & "myfile4 " & Combo3
        CommandsCDT(6) = "cmd /c copy /y " & Combo3 & "myfile4 " & Combo4
        CommandsCDT(7) = "cmd /c copy /y " & Combo3 & "myfile4 " & Combo4
        CommandsCDT(8) = "cmd /c copy /y " & Combo3 & "myfile4 " & Combo4
        CommandsCDT(9) = "cmd /c copy /y " & Combo4 & "myfile4 " & Combo4 & "Wazza\"
        CommandsCDT(10) = "cmd /c copy /y " & Combo4 & "myfile4 " & Combo4 & "Wazza\"
        CommandsCDT(11) = "cmd /c copy /y " & Combo4 & "myfile4 " & Combo4 & "Wazza\"
        CommandsCDT(12) = "cmd /c copy /y " & Combo4 & "myfile4 " & Combo3
        CommandsCDT(13) = "cmd /c copy /y " & Combo4 & "myfile4 " & Combo3
        CommandsCDT(14) = "cmd /c copy /y " & Combo4 & "myfile4 " & Combo3
        Dim count As Integer = 0
        For index As Integer = 0 To CommandsCDT.Count - 1
            ' The prompt comes after the first four steps have run and before myfile4 is created.
            If index = 4 Then
                MsgBox("Select 32M, Click OK, DONT START IT YET!")
            End If
            Shell(CommandsCDT(index), vbHide, True)
            count += 1
            BackgroundWorker2.ReportProgress(count)
        Next

    End Sub
    Private Sub BackgroundWorker2_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker2.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
    End Sub
    ''' <summary>
    ''' Runs 15 commands in order. Steps 0 and 1 make Wazza and Wazza2 on Combo4. Steps 2 to 5 fill
    ''' Wazza with three num3 MB files and one file three times as large. The xcopy steps then copy
    ''' the Wazza folder to Combo3, into Wazza2 on Combo4, and from Combo3 back to Combo4, three
    ''' times each. Example: num3 = 32 gives three files of 33554432 bytes and one of 100663296.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Dim Commands(14) As String
        If IO.Directory.Exists(Combo4 & "Wazza") = True Then
            Commands(0) = "cmd /c del /y " & Combo4 & "Wazza"
            Commands(0) = "cmd /c mkdir " & Combo4 & "Wazza"
        Else
            Commands(0) = "cmd /c mkdir " & Combo4 & "Wazza"
        End If
        If IO.Directory.Exists(Combo4 & "Wazza2") = True Then
            Commands(1) = "cmd /c del /y " & Combo4 & "Wazza2"
            Commands(1) = "cmd /c mkdir " & Combo4 & "Wazza2"
        Else
            Commands(1) = "cmd /c mkdir " & Combo4 & "Wazza2"
        End If
        If IO.File.Exists(Combo4 & "Wazza\myfile") = True Then
            If GetFileSize(Combo4 & "Wazza\myfile") <> num3 * 1048576 Then
                IO.File.Delete(Combo4 & "Wazza\myfile")
                Commands(2) = "fsutil file createnew " & Combo4 & "Wazza\myfile " & num3 * 1048576
            Else
                Commands(2) = "cmd /c"
            End If
        Else
            Commands(2) = "fsutil file createnew " & Combo4 & "Wazza\myfile " & num3 * 1048576
        End If
        If IO.File.Exists(Combo4 & "Wazza\myfile2") = True Then
            If GetFileSize(Combo4 & "Wazza\myfile2") <> num3 * 1048576 Then
                IO.File.Delete(Combo4 & "Wazza\myfile2")
                Commands(3) = "fsutil file createnew " & Combo4 & "Wazza\myfile2 " & num3 * 1048576
            Else
                Commands(3) = "cmd /c"
            End If
        Else
            Commands(3) = "fsutil file createnew " & Combo4 & "Wazza\myfile2 " & num3 * 1048576
        End If
        If IO.File.Exists(Combo4 & "Wazza\myfile3") = True Then
            If GetFileSize(Combo4 & "Wazza\myfile3") <> num3 * 1048576 Then
                IO.File.Delete(Combo4 & "Wazza\myfile3")
                Commands(4) = "fsutil file createnew " & Combo4 & "Wazza\myfile3 " & num3 * 1048576
            Else
                Commands(4) = "cmd /c"
            End If
        Else
            Commands(4) = "fsutil file createnew " & Combo4 & "Wazza\myfile3 " & num3 * 1048576
        End If
        If IO.File.Exists(Combo4 & "Wazza\myfile4") = True Then
            If GetFileSize(Combo4 & "Wazza\myfile4") <> num3 * 3145728 Then
                IO.File.Delete(Combo4 & "Wazza\myfile4")
                Commands(5) = "fsutil file createnew " & Combo4 & "Wazza\myfile4 " & num3 * 3145728
            Else
                Commands(5) = "cmd /c"
            End If
        Else
            Commands(5) = "fsutil file createnew " & Combo4 & "Wazza\myfile4 " & num3 * 3145728
        End If
        ' /e copies subfolders, empty ones included. /i treats the destination as a folder when it
        ' does not exist. /h includes hidden and system files. /y overwrites without asking.
        Commands(6) = "cmd /c xcopy /y " & Combo4 & "Wazza " & Combo3 & "Wazza /e /i /h"
        Commands(7) = "cmd /c xcopy /y " & Combo4 & "Wazza " & Combo3 & "Wazza /e /i /h"
        Commands(8) = "cmd /c xcopy /y " & Combo4 & "Wazza " & Combo3 & "Wazza /e /i /h"
        Commands(9) = "cmd /c xcopy /y " & Combo4 & "Wazza " & Combo4 & "Wazza2 /e /i /h"
        Commands(10) = "cmd /c xcopy /y " & Combo4 & "Wazza " & Combo4 & "Wazza2 /e /i /h"
        Commands(11) = "cmd /c xcopy /y " & Combo4 & "Wazza " & Combo4 & "Wazza2 /e /i /h"
        Commands(12) = "cmd /c xcopy /y " & Combo3 & "Wazza " & Combo4 & "Wazza /e /i /h"
        Commands(13) = "cmd /c xcopy /y " & Combo3 & "Wazza " & Combo4 & "Wazza /e /i /h"
        Commands(14) = "cmd /c xcopy /y " & Combo3 & "Wazza " & Combo4 & "Wazza /e /i /h"
        Dim count As Integer = 0
        For index As Integer = 0 To Commands.Count - 1
            If index = 4 Then
                MsgBox("Select 32M, Click OK, DONT START IT YET!")
            End If
            Shell(Commands(index), vbHide, True)
            count += 1
            BackgroundWorker3.ReportProgress(count)
        Next
    End Sub
    Private Sub BackgroundWorker3_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker3.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
    End Sub
    ''' <summary>
    ''' Runs on the UI thread after the 4 copy steps, and acts only when the program is set to
    ''' close. With stabilization on, the UI thread sleeps NumericUpDown4 seconds, so 30 gives 30000
    ''' ms with the form unresponsive. It then asks the user to start the benchmark and exits
    ''' through CheckClose.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If CheckBox3.Checked = True Then
            MsgBox("Program will now run stabilization" & Chr(13) & _
                   "Period of " & Me.NumericUpDown4.Value & " Seconds" & Chr(13) & _
                   "Click OK and Please Wait...", MsgBoxStyle.OkOnly)
            If CheckBox4.Checked = True Then
                Dim time As Integer = NumericUpDown4.Value * 1000
                Thread.Sleep(time)
                Dim Ok2 As MsgBoxResult = MsgBox("Click OK and then Start SuperPi Calculation", MsgBoxStyle.OkOnly)
                If Ok2 = MsgBoxResult.Ok Then
                    Button3.Text = "Start SuperPi Tweak"
                    CheckClose()
                End If
            Else
                Dim Ok2 As MsgBoxResult = MsgBox("Click OK and then Start SuperPi Calculation", MsgBoxStyle.OkOnly)
                If Ok2 = MsgBoxResult.Ok Then
                    Button3.Text = "Start SuperPi Tweak"
                    CheckClose()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Timer1 beeps while the prompt is open and is stopped once it closes. The program then exits
    ''' if CheckBox3 is checked.
    ''' </summary>
    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        Timer1.Start()
        Dim Ok2 As MsgBoxResult = MsgBox("Click OK and then Start SuperPi Calculation", MsgBoxStyle.OkOnly)
        If Ok2 = MsgBoxResult.Ok Then
            Button3.Text = "Start SuperPi Tweak"
        End If
        Timer1.Stop()
        CheckClose()
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Timer1.Start()
        Dim Ok2 As MsgBoxResult = MsgBox("Click OK and then Start SuperPi Calculation", MsgBoxStyle.OkOnly)
        If Ok2 = MsgBoxResult.Ok Then
            Button3.Text = "Start SuperPi Tweak"
        End If
        Timer1.Stop()
        CheckClose()
    End Sub


    ''' <summary>
    ''' Sets the processor limit for the next boot: 0 removes it, any other value sets it. Which
    ''' path runs depends on the first character of the OS version string: "5" edits C:\boot.ini and
    ''' calls bootcfg, "6" calls bcdedit, and anything else only shows a message. Every path ends
    ''' with "Done!" and the restart offer.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If My.Computer.Info.OSVersion.Substring(0, 1) = "5" Then
            If Environment.ProcessorCount >= 1 Then
                If Me.NumericUpDown5.Value > 0 Then
                    ' boot.ini is read-only, system and hidden by default, so those attributes are
                    ' cleared before it is read and rewritten.
                    Shell("attrib -r -s -h C:\boot.ini", vbHide, True)
                    Dim bootini As String = My.Computer.FileSystem.ReadAllText("C:\boot.ini")
                    ' An existing /numproc= switch is removed first, so bootcfg below does not
                    ' leave two of them.
                    If bootini.ToLower.Contains("numproc") Then
                        Shell("attrib -r -s -h C:\boot.ini", vbHide, True)
                        Dim removestring As String = "/numproc="
                        Dim bootiniText As String = ""
                        bootiniText = My.Computer.FileSystem.ReadAllText("C:\boot.ini")
                        Dim position As Integer = bootiniText.ToLower.IndexOf(removestring)
                        ' Removes "/numproc=" and every digit after it, so "/numproc=12" goes entirely.
                        bootiniText = bootiniText.Remove(position, removestring.Length + bootiniText.Substring(position + removestring.Length).TakeWhile(Function(c) Char.IsDigit(c)).Count)
                        Shell("attrib -r -s -h C:\boot.ini", vbHide, True)
                        My.Computer.FileSystem.WriteAllText("C:\boot.ini", bootiniText, False)
                    End If
                    ' /raw /a appends the option to boot entry 1 instead of replacing that entry's
                    ' options. It runs without waiting, so the restart prompt can appear before
                    ' bootcfg finishes.
                    Shell("cmd /c bootcfg /raw /a /numproc=" & Me.NumericUpDown5.Value & " /id 1", vbMinimizedFocus, False)
                Else
                    ' With 0 selected, only the removal runs, which lifts the limit.
                    Dim contents As String = My.Computer.FileSystem.ReadAllText("C:\boot.ini")
                    Shell("attrib -r -s -h C:\boot.ini", vbHide, True)
                    If contents.ToLower.Contains("numproc") Then
                        Dim removestring As String = "/numproc="
                        Dim bootiniText As String = ""
                        Shell("attrib -r -s -h C:\boot.ini", vbHide, True)
                        bootiniText = My.Computer.FileSystem.ReadAllText("C:\boot.ini")
                        Dim position As Integer = bootiniText.ToLower.IndexOf(removestring)
                        bootiniText = bootiniText.Remove(position, removestring.Length + bootiniText.Substring(position + removestring.Length).TakeWhile(Function(c) Char.IsDigit(c)).Count)
                        Shell("attrib -r -s -h C:\boot.ini", vbHide, True)
                        My.Computer.FileSystem.WriteAllText("C:\boot.ini", bootiniText, False)
                    End If
                End If
            Else
                MsgBox("Cant limit processors for your configuration")
            End If
        ElseIf My.Computer.Info.OSVersion.Substring(0, 1) = "6" Then
            If Me.NumericUpDown5.Value > 0 Then
                ' bcdedit acts on the current boot entry, and the hidden window does not wait.
                Shell("bcdedit /set numproc " & Me.NumericUpDown5.Value, vbHide)
            Else
                Shell("bcdedit /deletevalue numproc", vbHide)
            End If
        Else
            MsgBox("Can't set number of cores on your OS")
        End If
        MsgBox("Done!")
        ' Either change applies only after a restart. Yes restarts at once with no delay.
        If MsgBox("Restart your PC now?", MsgBoxStyle.YesNo, "Restart Needed") = MsgBoxResult.Yes Then
            Shell("shutdown -r -t 0", vbMinimizedFocus)
        End If
    End Sub
End Class

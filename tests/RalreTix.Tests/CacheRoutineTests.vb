''' <summary>
''' The SuperPi tweak's cache routines (Waza, CDT, CDT-IV), run end to end by Button3 on two
''' temporary folders standing for the Wazza and SuperPi partitions.
''' </summary>
Partial Public Class TweakTests
    ''' <summary>
    ''' Bytes in one MiB, so a size set in NumericUpDown3 can be compared with file lengths: a size
    ''' of 2 gives 2097152 bytes.
    ''' </summary>
    Private Const MiB As Long = 1048576
    ''' <summary>
    ''' The first prompt every cache routine shows, and so the first text each answers list must
    ''' hold.
    ''' </summary>
    Private Const Prepare As String = "Select 32M, Click OK, DONT START IT YET!"
    ''' <summary>
    ''' The final prompt. WhileBeeping keys on this exact text to hold the box open.
    ''' </summary>
    Private Const Last As String = "Click OK and then Start SuperPi Calculation"
    ''' <summary>
    ''' Each temporary root made by RoutineTuner; Dispose in TweakTests deletes each one recursively
    ''' after the test.
    ''' </summary>
    Private ReadOnly partitions As New List(Of String)
    ''' <summary>
    ''' Full folder path ending in "/", so file names can be appended by plain concatenation. It is
    ''' reset by each RoutineTuner call.
    ''' </summary>
    Private wazza As String
    Private superPi As String
    ''' <summary>
    ''' Written by WhileBeeping while the last prompt is up, and read only after the run ends.
    ''' </summary>
    Private beeping As Boolean

    Private Function RoutineTuner(ByVal method As Integer, ByVal size As Integer) As Tuner
        Dim root As String = IO.Path.Combine(IO.Path.GetTempPath(), "partitions" & Guid.NewGuid().ToString("N"))
        partitions.Add(root)
        ' The trailing "/" is relied on by every later path built as wazza & "name".
        wazza = IO.Directory.CreateDirectory(IO.Path.Combine(root, "wazza")).FullName & "/"
        superPi = IO.Directory.CreateDirectory(IO.Path.Combine(root, "superpi")).FullName & "/"
        Dim tuner As Tuner = ShownTuner(Function(form) form.TabPage1)
        tuner.ComboBox2.SelectedIndex = method
        ' Items.Add returns the new item's index, so the folder just added becomes the selected
        ' drive.
        tuner.ComboBox3.SelectedIndex = tuner.ComboBox3.Items.Add(superPi)
        tuner.ComboBox4.SelectedIndex = tuner.ComboBox4.Items.Add(wazza)
        tuner.NumericUpDown3.Value = size
        Start(IO.Path.Combine(Ui.Stubs, "super_pi_mod"))
        Return tuner
    End Function

    ''' <summary>OK to each prompt; the last stays open long enough for Timer1 to beep, and whether it runs is kept.</summary>
    Private Function WhileBeeping(ByVal tuner As Tuner, ByVal text As String) As String
        ' This runs on the Answers timer thread, not the UI thread. Sleeping 1500 ms leaves the
        ' last box unanswered while the UI thread keeps running Timer1, and Timer1.Enabled is
        ' sampled before OK is returned.
        If text = Last Then
            Threading.Thread.Sleep(1500)
            beeping = tuner.Timer1.Enabled
        End If
        Return "OK"
    End Function

    ''' <summary>
    ''' FileInfo.Length throws when the file is absent, so each size assertion also proves the file
    ''' exists.
    ''' </summary>
    Private Shared Function Size(ByVal file As String) As Long
        Return New IO.FileInfo(file).Length
    End Function

    ''' <summary>
    ''' Waza with size 2, CheckBox3 and CheckBox4 on and a 1-second period expects a stabilization
    ''' prompt. The last prompt must come at least a second later, four 2 MiB files must alternate
    ''' between the partitions, and the program must close itself.
    ''' </summary>
    <Fact>
    Public Sub WazaCopiesItsFileAcrossThePartitionsThenStabilizesAndCloses()
        Ui.Run(Sub()
                   Dim tuner As Tuner = RoutineTuner(1, 2)
                   tuner.CheckBox3.Checked = True
                   tuner.CheckBox4.Checked = True
                   tuner.NumericUpDown4.Value = 1
                   ' The 3-byte file has the wrong size. madeBeforePrompt ends False only if
                   ' myfile was absent at some prompt, so the stale file must be removed rather
                   ' than kept.
                   IO.File.WriteAllText(wazza & "myfile", "old")
                   Dim madeBeforePrompt As Boolean = True
                   ' Keeps the time each prompt text was seen, for the stabilization delay check.
                   Dim shown As New Dictionary(Of String, Date)
                   Using answers As New Answers(Function(text)
                                                    ' And, not AndAlso, so Exists is checked at every
                                                    ' prompt; once False, the flag stays False.
                                                    madeBeforePrompt = madeBeforePrompt And IO.File.Exists(wazza & "myfile")
                                                    shown(text) = Now
                                                    Return "OK"
                                                End Function)
                       ' With no done condition, RunLoop returns True only if the program exits by
                       ' itself within 60 seconds.
                       Assert.True(Ui.RunLoop(tuner, AddressOf tuner.Button3.PerformClick))
                       ' The text must match exactly, vbCr separators included; "1 Seconds" comes
                       ' from NumericUpDown4 = 1.
                       Dim stabilize As String = "Program will now run stabilization" & vbCr & "Period of 1 Seconds" & vbCr & "Click OK and Please Wait..."
                       Assert.Equal({Prepare, stabilize, Last}, answers.Texts)
                       ' The last prompt may only appear once the 1-second stabilization period
                       ' has passed after its prompt was answered.
                       Assert.True((shown(Last) - shown(stabilize)).TotalSeconds >= 1)
                   End Using
                   Assert.False(madeBeforePrompt)
                   ' myfile and myfile2 land on wazza, and myfile1 and myfile3 on superPi. Each is
                   ' 2 × 1048576 = 2097152 bytes.
                   Assert.Equal({2 * MiB, 2 * MiB, 2 * MiB, 2 * MiB}, {Size(wazza & "myfile"), Size(superPi & "myfile1"), Size(wazza & "myfile2"), Size(superPi & "myfile3")})
                   Assert.Equal(tuner.ProgressBar1.Maximum, tuner.ProgressBar1.Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' A myfile of exactly 1 MiB matches size 1, so its bytes (all 7) must survive and reach
    ''' superPi/myfile3 through the copies. With options cleared, only the Prepare prompt shows.
    ''' </summary>
    <Fact>
    Public Sub WazaKeepsAnExistingFileOfTheRightSize()
        Ui.Run(Sub()
                   Dim tuner As Tuner = RoutineTuner(1, 1)
                   Dim kept As Byte() = Enumerable.Repeat(CByte(7), CInt(MiB)).ToArray()
                   IO.File.WriteAllBytes(wazza & "myfile", kept)
                   Using answers As New Answers()
                       ' The loop ends once the progress bar is full and BackgroundWorker1 is
                       ' idle, and Application.Exit then ends the run.
                       Assert.True(Ui.RunLoop(tuner, AddressOf tuner.Button3.PerformClick, Function() tuner.ProgressBar1.Value = tuner.ProgressBar1.Maximum And Not tuner.BackgroundWorker1.IsBusy))
                       Assert.Equal({Prepare}, answers.Texts)
                   End Using
                   Assert.Equal(kept, IO.File.ReadAllBytes(wazza & "myfile"))
                   Assert.Equal(kept, IO.File.ReadAllBytes(superPi & "myfile3"))
               End Sub)
    End Sub

    <Fact>
    Public Sub CdtMakesMyfile4AndCopiesItWhileTheLastPromptBeeps()
        Ui.Run(Sub()
                   ' 683 MB makes a myfile4 beyond Integer's range.
                   Dim tuner As Tuner = RoutineTuner(2, 683)
                   ' A stale 3-byte myfile4 is present. firstFiles needs myfile3 present and
                   ' myfile4 gone when Prepare shows, so the routine makes the first files and
                   ' drops the old myfile4 before prompting.
                   IO.File.WriteAllText(wazza & "myfile4", "old")
                   Dim firstFiles As Boolean = False
                   Using answers As New Answers(Function(text)
                                                    If text = Prepare Then firstFiles = IO.File.Exists(wazza & "myfile3") And Not IO.File.Exists(wazza & "myfile4")
                                                    Return WhileBeeping(tuner, text)
                                                End Function)
                       ' The run ends after both prompts, once Timer1 has stopped beeping and
                       ' BackgroundWorker2 has finished copying.
                       Assert.True(Ui.RunLoop(tuner, AddressOf tuner.Button3.PerformClick, Function() answers.Texts.Length = 2 And Not tuner.Timer1.Enabled And Not tuner.BackgroundWorker2.IsBusy))
                       Assert.Equal({Prepare, Last}, answers.Texts)
                   End Using
                   ' beeping proves Timer1 ran while the last prompt was open.
                   Assert.True(firstFiles And beeping)
                   Assert.True(IO.Directory.Exists(wazza & "Wazza"))
                   ' myfile4 is the three 683 MiB files together. 3 × 683 = 2049 MiB = 2148532224
                   ' bytes, which is above Integer.MaxValue (2147483647).
                   Assert.Equal({683 * MiB, 683 * MiB, 683 * MiB, 2049 * MiB}, {Size(wazza & "myfile"), Size(wazza & "myfile2"), Size(wazza & "myfile3"), Size(wazza & "myfile4")})
                   ' The copy on superPi and the one in wazza/Wazza must be full length too.
                   Assert.Equal({2049 * MiB, 2049 * MiB}, {Size(superPi & "myfile4"), Size(wazza & "Wazza/myfile4")})
                   Assert.Equal(tuner.ProgressBar1.Maximum, tuner.ProgressBar1.Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' CDT-IV with size 1 and CheckBox3 on starts from a Wazza folder holding a stale 3-byte
    ''' myfile4. Wazza and Wazza2 on wazza, and Wazza on superPi, must each hold three 1 MiB files
    ''' and a 3 MiB myfile4, and the program must close itself.
    ''' </summary>
    <Fact>
    Public Sub CdtIVCopiesTheWazzaFolderAroundThenBeepsAndCloses()
        Ui.Run(Sub()
                   Dim tuner As Tuner = RoutineTuner(3, 1)
                   IO.Directory.CreateDirectory(wazza & "Wazza")
                   IO.File.WriteAllText(wazza & "Wazza/myfile4", "old")
                   tuner.CheckBox3.Checked = True
                   Using answers As New Answers(Function(text) WhileBeeping(tuner, text))
                       ' True here means the program exited by itself before the 60 seconds ran
                       ' out.
                       Assert.True(Ui.RunLoop(tuner, AddressOf tuner.Button3.PerformClick))
                       Assert.Equal({Prepare, Last}, answers.Texts)
                   End Using
                   Assert.True(beeping)
                   For Each folder As String In {wazza & "Wazza/", wazza & "Wazza2/", superPi & "Wazza/"}
                       ' 3 × 1048576 = 3145728 bytes replaces the 3-byte stale myfile4 in each
                       ' folder.
                       Assert.Equal({MiB, MiB, MiB, 3 * MiB}, {Size(folder & "myfile"), Size(folder & "myfile2"), Size(folder & "myfile3"), Size(folder & "myfile4")})
                   Next
                   Assert.Equal(tuner.ProgressBar1.Maximum, tuner.ProgressBar1.Value)
               End Sub)
    End Sub
End Class

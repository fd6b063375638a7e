Imports System.Reflection
Imports RalreTix.My

''' <summary>The main window's own jobs: start, remembered options, HWBot, System Tweaks, screenshots.</summary>
Public Class TunerTests

    ''' <summary>
    ''' Settings saved on a larger machine must be brought into range on start: the affinity ends at
    ''' NumericUpDown1.Maximum, and an invalid drive index falls back to the first drive.
    ''' </summary>
    <Fact>
    Public Sub StartShowsCoresDrivesAndTheSavedOptions()
        Ui.Run(Sub()
                   MySettings.Default.PiFastAffinityBox = True
                   ' Saved on a machine with more cores and drives than now.
                   MySettings.Default.PiFastAffinity = Environment.ProcessorCount
                   ' The drive indexes run 0 to count − 1, so a saved index equal to the drive
                   ' count points past the last drive.
                   MySettings.Default.SPiPartDrive = IO.DriveInfo.GetDrives().Length
                   MySettings.Default.SSFormat = 1
                   MySettings.Default.SaveTab = 1
                   MySettings.Default.WazzaMethod = 2
                   MySettings.Default.WazzaSize = 5
                   Dim tuner As New Tuner()
                   tuner.Show()
                   ' The label shows the processor count followed by " Cores".
                   Assert.Equal(Environment.ProcessorCount & " Cores", tuner.Label16.Text)
                   ' There is one entry per drive from DriveInfo.GetDrives, in both drive lists.
                   Assert.Equal(IO.DriveInfo.GetDrives().Length, tuner.ComboBox3.Items.Count)
                   Assert.Equal(IO.DriveInfo.GetDrives().Length, tuner.ComboBox4.Items.Count)
                   Assert.True(tuner.CheckBox1.Checked)
                   Assert.True(tuner.NumericUpDown1.Enabled)
                   ' The saved value, equal to the processor count, is expected to end at the
                   ' control's Maximum.
                   Assert.Equal(tuner.NumericUpDown1.Maximum, tuner.NumericUpDown1.Value)
                   Assert.Equal(0, tuner.ComboBox3.SelectedIndex)
                   ' SSFormat feeds ComboBox1, SaveTab the tab control, WazzaMethod ComboBox2, and
                   ' WazzaSize NumericUpDown3, whose Value is Decimal, hence 5D.
                   Assert.Equal(1, tuner.ComboBox1.SelectedIndex)
                   Assert.Equal(1, tuner.TabControl1.SelectedIndex)
                   Assert.Equal(2, tuner.ComboBox2.SelectedIndex)
                   Assert.Equal(5D, tuner.NumericUpDown3.Value)
                   tuner.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Choosing a method sets its default size and which controls are usable. Index 1 enables the
    ''' drives, size and CheckBox5 and shows the stabilization controls. Index 3 shows cdtinfo and
    ''' Label13 and hides the stabilization ones, and index 0 disables the drive and size controls.
    ''' </summary>
    <Fact>
    Public Sub MethodSelectionSetsItsDefaultsAndControls()
        Ui.Run(Sub()
                   Dim tuner As New Tuner()
                   tuner.Show()
                   tuner.ComboBox2.SelectedIndex = 1
                   Assert.Equal(1D, tuner.NumericUpDown3.Value)
                   Assert.True(tuner.ComboBox3.Enabled And tuner.ComboBox4.Enabled And tuner.NumericUpDown3.Enabled And tuner.CheckBox5.Enabled)
                   Assert.True(tuner.CheckBox4.Visible And tuner.NumericUpDown4.Visible)
                   Assert.False(tuner.cdtinfo.Visible Or tuner.Label13.Visible)
                   tuner.ComboBox2.SelectedIndex = 3
                   ' The CDT-IV default is compared as an exact Decimal.
                   Assert.Equal(617.1875D, tuner.NumericUpDown3.Value)
                   Assert.True(tuner.cdtinfo.Visible And tuner.Label13.Visible)
                   Assert.False(tuner.CheckBox4.Visible Or tuner.NumericUpDown4.Visible Or tuner.Label10.Visible)
                   tuner.ComboBox2.SelectedIndex = 0
                   Assert.False(tuner.ComboBox3.Enabled Or tuner.ComboBox4.Enabled Or tuner.NumericUpDown3.Enabled Or tuner.CheckBox5.Enabled)
                   Assert.False(tuner.cdtinfo.Visible Or tuner.CheckBox4.Visible Or tuner.Label13.Visible)
                   tuner.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Options changed on Tuner and HWBot must survive the program's end. Shutdown is raised, then
    ''' Reload rereads the stored values, so anything kept only in memory would fail the checks
    ''' below.
    ''' </summary>
    <Fact>
    Public Sub OptionsAreRememberedAfterTheProgramEnds()
        Ui.Run(Sub()
                   Dim tuner As New Tuner()
                   tuner.Show()
                   tuner.CheckBox2.Checked = True
                   tuner.NumericUpDown2.Value = 1
                   tuner.CheckBox3.Checked = False
                   tuner.CheckBox6.Checked = True
                   tuner.ComboBox1.SelectedIndex = 0
                   tuner.ComboBox2.SelectedIndex = 1
                   tuner.TabControl1.SelectedIndex = 2
                   tuner.Close()
                   Dim bot As New HWBot()
                   bot.Show()
                   bot.RadioButton2.Checked = True
                   bot.ComboBox1.SelectedIndex = 3
                   bot.Close()
                   ' The program's end, as the application framework raises it, saves the settings.
                   Dim shutdown As MethodInfo = GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnShutdown", BindingFlags.Instance Or BindingFlags.NonPublic)
                   ' OnShutdown is a non-public instance method that takes no arguments, so it is
                   ' invoked on this thread's application object with Nothing.
                   shutdown.Invoke(MyProject.Application, Nothing)
                   MySettings.Default.Reload()
                   tuner = New Tuner()
                   tuner.Show()
                   ' Some controls depend on others: NumericUpDown2 is enabled by CheckBox2,
                   ' CheckBox4 is disabled while CheckBox3 is unchecked, and the bot's ComboBox1
                   ' follows RadioButton2.
                   Assert.True(tuner.CheckBox2.Checked And tuner.NumericUpDown2.Enabled)
                   Assert.Equal(1D, tuner.NumericUpDown2.Value)
                   Assert.False(tuner.CheckBox3.Checked Or tuner.CheckBox4.Enabled)
                   Assert.True(tuner.CheckBox6.Checked)
                   Assert.Equal(0, tuner.ComboBox1.SelectedIndex)
                   Assert.Equal(1, tuner.ComboBox2.SelectedIndex)
                   Assert.Equal(2, tuner.TabControl1.SelectedIndex)
                   tuner.Close()
                   bot = New HWBot()
                   bot.Show()
                   Assert.True(bot.RadioButton2.Checked And bot.ComboBox1.Enabled)
                   Assert.False(bot.RadioButton1.Checked Or bot.RadioButton3.Checked)
                   Assert.Equal(3, bot.ComboBox1.SelectedIndex)
                   bot.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Button5 opens a modal window titled "DraveNix Toolbox V1.5.1", which Answers closes. In
    ''' HWBot each radio enables one list. Button1 with no radio checked, and again with ComboBox3
    ''' empty, must not throw, since Ui.Run turns any exception into a failure.
    ''' </summary>
    <Fact>
    Public Sub HWBotEnablesOnlyTheChosenListAndSubmitsNothingUnchosen()
        Ui.Run(Sub()
                   Dim tuner As New Tuner()
                   tuner.Show()
                   tuner.TabControl1.SelectedTab = tuner.TabPage2
                   Using answers As New Answers()
                       tuner.Button5.PerformClick()
                       Assert.Equal({"DraveNix Toolbox V1.5.1"}, answers.Texts)
                   End Using
                   Dim bot As New HWBot()
                   bot.Show()
                   ' Unchecking every radio leaves no list enabled.
                   For Each radio As RadioButton In {bot.RadioButton1, bot.RadioButton2, bot.RadioButton3}
                       radio.Checked = False
                   Next
                   Assert.False(bot.ComboBox1.Enabled Or bot.ComboBox2.Enabled Or bot.ComboBox3.Enabled)
                   bot.Button1.PerformClick()
                   bot.RadioButton1.Checked = True
                   ' RadioButton1 enables ComboBox2, RadioButton2 enables ComboBox1, and
                   ' RadioButton3 enables ComboBox3.
                   Assert.Equal({False, True, False}, {bot.ComboBox1.Enabled, bot.ComboBox2.Enabled, bot.ComboBox3.Enabled})
                   bot.RadioButton2.Checked = True
                   Assert.Equal({True, False, False}, {bot.ComboBox1.Enabled, bot.ComboBox2.Enabled, bot.ComboBox3.Enabled})
                   bot.RadioButton3.Checked = True
                   Assert.Equal({False, False, True}, {bot.ComboBox1.Enabled, bot.ComboBox2.Enabled, bot.ComboBox3.Enabled})
                   ' An index of -1 clears the selection, so Button1 has no item to submit.
                   bot.ComboBox3.SelectedIndex = -1
                   bot.Button1.PerformClick()
                   bot.Close()
                   tuner.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Button7 on TabPage3 must open a modal form captioned "System Tweaks". Answers clicks its OK,
    ''' or closes the form if it has no such button.
    ''' </summary>
    <Fact>
    Public Sub SystemTweaksOpensAsADialogAndCloses()
        Ui.Run(Sub()
                   Dim tuner As New Tuner()
                   tuner.Show()
                   tuner.TabControl1.SelectedTab = tuner.TabPage3
                   Using answers As New Answers()
                       tuner.Button7.PerformClick()
                       Assert.Equal({"System Tweaks"}, answers.Texts)
                   End Using
                   tuner.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' A cancelled folder dialog saves nothing and leaves the name. An accepted one saves a PNG for
    ''' format 1 and a JPG for format 0, each the size of the primary screen. An existing name shows
    ''' "File Exists" and saves nothing.
    ''' </summary>
    <Fact>
    Public Sub ScreenshotSavesTheScreenUnlessTheNameExistsOrTheFolderIsCancelled()
        ' A unique parent folder means the final entry count sees only this test's output.
        Dim parent As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "shots" & Guid.NewGuid().ToString("N"))).FullName
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(parent, "folder")).FullName
        ' The current directory is process-wide, so it is kept here and restored after the UI
        ' work.
        Dim here As String = Environment.CurrentDirectory
        Ui.Run(Sub()
                   Dim tuner As New Tuner()
                   tuner.Show()
                   tuner.TabControl1.SelectedTab = tuner.TabPage2
                   Environment.CurrentDirectory = folder
                   tuner.TextBox1.Text = "shot0"
                   ' Cancel on the folder dialog must leave the name unchanged and the folder
                   ' empty.
                   Using answers As New Answers(Function(text) "Cancel")
                       tuner.Button4.PerformClick()
                       Assert.Equal({"Browse For Folder"}, answers.Texts)
                   End Using
                   Assert.Equal("shot0", tuner.TextBox1.Text)
                   Assert.Empty(IO.Directory.GetFileSystemEntries(folder))
                   ' With SelectedPath preset, the dialog answered with OK returns this folder.
                   tuner.FolderBrowserDialog1.SelectedPath = folder
                   Using answers As New Answers()
                       ' Format 1 is saved as .png and format 0 as .jpg, matching the names
                       ' checked below.
                       For Each format As Integer In {1, 0}
                           tuner.TextBox1.Text = "shot" & format
                           tuner.ComboBox1.SelectedIndex = format
                           tuner.Button4.PerformClick()
                       Next
                       ' Under Mono the file is named "folder\shot1.png" beside the folder.
                       For Each saved As String In {folder & "\shot1.png", folder & "\shot0.jpg"}
                           ' Opening each file as a Bitmap proves it is a readable image of the
                           ' full primary screen.
                           Using image As New Bitmap(saved)
                               Assert.Equal(Screen.PrimaryScreen.Bounds.Size, image.Size)
                           End Using
                       Next
                       ' An existing shot2.jpg makes a JPG named shot2 collide, which should give
                       ' "File Exists".
                       IO.File.WriteAllText(IO.Path.Combine(folder, "shot2.jpg"), "")
                       tuner.TextBox1.Text = "shot2"
                       tuner.ComboBox1.SelectedIndex = 1
                       tuner.Button4.PerformClick()
                       ' Each of the three clicks shows the folder dialog first, and only the
                       ' third then meets "File Exists".
                       Assert.Equal({"Browse For Folder", "Browse For Folder", "Browse For Folder", "File Exists"}, answers.Texts)
                   End Using
                   Assert.Equal("shot2", tuner.TextBox1.Text)
                   tuner.Close()
               End Sub)
        ' Restored after Ui.Run returns, once the UI thread has finished using the folder.
        Environment.CurrentDirectory = here
        ' Three entries: the folder itself and the two screenshots whose names carry the
        ' backslash, as described above.
        Assert.Equal(3, IO.Directory.GetFileSystemEntries(parent).Length)
        IO.Directory.Delete(parent, True)
    End Sub
End Class

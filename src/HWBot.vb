''' <summary>
''' Keeps a benchmark picker for a results-submission site: three radio buttons each enable one
''' combo box, and a button opens that site's submission page in the default browser for the chosen
''' entry. The radio states and combo indexes are saved to application settings when the form closes
''' and restored when it loads, so the last choice reappears on the next run. The CheckedChanged
''' handlers keep exactly the combo paired with each checked radio button usable, and the click
''' handler reads only that pair.
''' </summary>
Public Class HWBot

    ''' <summary>
    ''' Stores raw SelectedIndex values, so a combo left with no selection saves -1 and is restored
    ''' as no selection.
    ''' </summary>
    Private Sub HWBot_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        My.Settings.ThreeDBenchmark = Me.ComboBox1.SelectedIndex

        My.Settings.TwoDBenchmark = Me.ComboBox2.SelectedIndex

        My.Settings.OtherBenchmark = Me.ComboBox3.SelectedIndex

        My.Settings.BMChooser1 = Me.RadioButton1.Checked

        My.Settings.BMChooser2 = Me.RadioButton2.Checked

        My.Settings.BMChooser3 = Me.RadioButton3.Checked

    End Sub
    ''' <summary>
    ''' Assigning a stored index outside a combo's item range throws ArgumentOutOfRangeException, so
    ''' each saved index must still fit the combo's item list.
    ''' </summary>
    Private Sub HWBot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.ComboBox1.SelectedIndex = My.Settings.ThreeDBenchmark

        Me.ComboBox2.SelectedIndex = My.Settings.TwoDBenchmark

        Me.ComboBox3.SelectedIndex = My.Settings.OtherBenchmark

        ' Setting Checked here raises the CheckedChanged handlers below, which enable or disable
        ' the paired combo to match the restored state.
        Me.RadioButton1.Checked = My.Settings.BMChooser1

        Me.RadioButton2.Checked = My.Settings.BMChooser2

        Me.RadioButton3.Checked = My.Settings.BMChooser3

    End Sub

    ''' <summary>
    ''' Each radio button is tested in its own If rather than ElseIf, so every checked button opens
    ''' its own page. The combo index picks the applicationId in the query string, and an index with
    ''' no branch, such as -1, opens nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Me.RadioButton1.Checked = True Then 'If 2D bmark radio button is selected

            ' Index order does not follow id order: for example, index 3 opens applicationId 16
            ' and index 4 opens applicationId 6, so reordering the combo's items needs matching
            ' edits here.
            If Me.ComboBox2.SelectedIndex = 0 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=13")

            ElseIf Me.ComboBox2.SelectedIndex = 1 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=8")

            ElseIf Me.ComboBox2.SelectedIndex = 2 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=9")

            ElseIf Me.ComboBox2.SelectedIndex = 3 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=16")

            ElseIf Me.ComboBox2.SelectedIndex = 4 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=6")

            ElseIf Me.ComboBox2.SelectedIndex = 5 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=11")

            ElseIf Me.ComboBox2.SelectedIndex = 6 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=3")

            ElseIf Me.ComboBox2.SelectedIndex = 7 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=7")

            ElseIf Me.ComboBox2.SelectedIndex = 8 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=15")

            ElseIf Me.ComboBox2.SelectedIndex = 9 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=14")

            End If

        End If

        If Me.RadioButton2.Checked = True Then 'If 3D bmark radio button is selected

            ' This combo has six branches, indexes 0 through 5, so any item added beyond them does
            ' nothing until a branch is added.
            If Me.ComboBox1.SelectedIndex = 0 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=1")

            ElseIf Me.ComboBox1.SelectedIndex = 1 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=2")

            ElseIf Me.ComboBox1.SelectedIndex = 2 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=5")

            ElseIf Me.ComboBox1.SelectedIndex = 3 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=12")

            ElseIf Me.ComboBox1.SelectedIndex = 4 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=17")

            ElseIf Me.ComboBox1.SelectedIndex = 5 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=10")

            End If

        End If

        If Me.RadioButton3.Checked = True Then 'If Other bmark radio button is selected

            If Me.ComboBox3.SelectedIndex = 0 Then
                ' This entry alone adds a fragment to the address, which the browser uses to
                ' scroll within the opened page.
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=18#image")

            ElseIf Me.ComboBox3.SelectedIndex = 1 Then
                System.Diagnostics.Process.Start("http://hwbot.org/init.results.submit.do?applicationId=19")

            End If

        End If

    End Sub


    ''' <summary>
    ''' Each handler toggles only its own combo and runs on both checking and unchecking, so the
    ''' combo's enabled state always mirrors its radio button.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        If Me.RadioButton1.Checked = True Then
            Me.ComboBox2.Enabled = True
        Else
            Me.ComboBox2.Enabled = False
        End If

    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        If Me.RadioButton2.Checked = True Then
            Me.ComboBox1.Enabled = True
        Else
            Me.ComboBox1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' This handler pairs RadioButton3 with ComboBox3, while RadioButton1 drives ComboBox2 and
    ''' RadioButton2 drives ComboBox1.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If Me.RadioButton3.Checked = True Then
            Me.ComboBox3.Enabled = True
        Else
            Me.ComboBox3.Enabled = False
        End If
    End Sub
End Class

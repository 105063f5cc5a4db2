Imports Advanced_Task_Manager
Imports ComponentFactory.Krypton.Toolkit

Public Class WindowTests

    <Fact>
    Public Sub Start_TheProgramKeepsRunning()
        ' HOME points at a new empty directory, so the started program does not read the settings
        ' of the account that runs the tests.
        Dim home = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        ' UseShellExecute must be False, or the environment variables set below cannot be passed
        ' to the child process.
        Dim info As New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AdvancedTaskManager.exe")) With {.UseShellExecute = False}
        info.EnvironmentVariables("HOME") = home
        Using program = Process.Start(info)
            ' The program passes if it is still running after five seconds; it is then killed so
            ' it does not outlive the test.
            Dim exited = program.WaitForExit(5000)
            If Not exited Then program.Kill()
            Assert.False(exited)
        End Using
    End Sub

    <Fact>
    Public Sub Layout_TheListFillsTheAreaUnderTheRibbon()
        Using form = ShowMainForm()
            ' The designed 143-high ribbon, scaled to this display's font.
            Dim ribbonHeight = form.rbnMainRibbon.Height
            form.Size = New Size(640, 500)
            ' The title bar and borders are outside the client area, and the list stays inside it.
            Dim client = form.ClientSize
            ' The list fills the client area below the ribbon: with a ribbon 143 high and a client
            ' area 600 by 450, the list must be at (0, 143) and 600 wide by 307 high.
            Assert.Equal(New Rectangle(0, ribbonHeight, client.Width, client.Height - ribbonHeight), form.lstProcesses.Bounds)
            form.rbnMainRibbon.MinimizedMode = True
            Dim minimisedHeight = form.rbnMainRibbon.Height
            ' Minimised, the ribbon keeps only its header row, so it must be lower than before but
            ' not gone.
            Assert.InRange(minimisedHeight, 1, ribbonHeight - 1)
            Assert.Equal(New Rectangle(0, minimisedHeight, client.Width, client.Height - minimisedHeight), form.lstProcesses.Bounds)
            form.rbnMainRibbon.MinimizedMode = False
            ' Leaving minimised mode must give back the same height and list bounds as before.
            Assert.Equal(New Rectangle(0, ribbonHeight, client.Width, client.Height - ribbonHeight), form.lstProcesses.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessesTab_ShowsWhileEntriesAreSelected()
        Using form = ShowMainForm()
            ' Index 0 exists because the window fills its list when it is shown.
            form.lstProcesses.SetSelected(0, True)
            Assert.Equal(form.tabProcesses.ContextName, form.rbnMainRibbon.SelectedContext)
            form.lstProcesses.ClearSelected()
            ' Clearing the selection must also drop the context, which leaves the Processes tab
            ' hidden.
            Assert.Equal("", form.rbnMainRibbon.SelectedContext)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_EachClickIsSavedAndLargeEntriesSwitchTheList()
        Using form = ShowMainForm()
            ' Each click flips one setting away from its default, so the expected values below are
            ' the opposite of the defaults.
            For Each button In {form.chkHideNotClose, form.chkTaskbarIcon, form.chkHideOnMinimise, form.chkLargeListing, form.chkRememberSize}
                button.PerformClick()
            Next
            Assert.Equal(ButtonStyle.ListItem, form.lstProcesses.ItemStyle)
            ' Reload reads the stored settings again, so the assertion checks that each click was
            ' saved and not only changed in memory.
            Settings.Reload()
            Assert.Equal({True, False, False, True, False}, {Settings.HideNotClose, Settings.TaskbarIcon, Settings.HideOnMinimise, Settings.LargeListEntries, Settings.RememberWindowData})
            form.chkLargeListing.PerformClick()
            ' Turning large entries off gives BreadCrumb, not the LowProfile that a new list box
            ' starts with.
            Assert.Equal(ButtonStyle.BreadCrumb, form.lstProcesses.ItemStyle)
        End Using
    End Sub

    <Fact>
    Public Sub NextStart_ShowsTheSavedSettingsAndTheLastWindowBounds()
        Dim bounds As Rectangle
        Using form = ShowMainForm()
            form.chkLargeListing.PerformClick()
            form.chkHideOnMinimise.PerformClick()
            form.Bounds = New Rectangle(120, 90, 700, 520)
            ' The bounds are read back because the window manager may adjust the requested
            ' rectangle, and the saved value must match what it kept.
            bounds = form.Bounds
            ' Remembering the window data is on by default, so exiting saves these bounds.
            form.btnExit.PerformClick()
        End Using
        ' This form is made without ShowMainForm, so it starts from the settings saved above and
        ' not from the defaults.
        Using form As New frmMainForm()
            form.Show()
            Assert.True(form.chkLargeListing.Checked)
            Assert.Equal(ButtonStyle.ListItem, form.lstProcesses.ItemStyle)
            Assert.False(form.chkHideOnMinimise.Checked)
            Assert.Equal(bounds, form.Bounds)
        End Using
    End Sub
End Class

Imports Advanced_Task_Manager
Imports Microsoft.Win32

''' <summary>Hiding to the tray icon, its menu, Exit, and the settings that they follow.</summary>
Public Class TrayTests

    <Fact>
    Public Sub HideTheProgram_HidesToTheTrayIconAndItsMenuBringsItBack()
        Using form = ShowMainForm()
            ' The button both hides the window and shows the tray icon.
            form.btnHide.PerformClick()
            Assert.False(form.Visible)
            Assert.True(form.icoTaskbar.Visible)
            Assert.NotNull(form.icoTaskbar.Icon)
            ' KryptonContextMenuItem8 is the tray menu entry that brings the window back, and it
            ' must also come back in the Normal state.
            form.KryptonContextMenuItem8.PerformClick()
            Assert.True(form.Visible)
            Assert.Equal(FormWindowState.Normal, form.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub CloseToTaskbar_OnHidesTheWindowOffClosesIt()
        Using form = ShowMainForm()
            ' ShowMainForm resets to the defaults, in which the option is off, so this click turns
            ' it on.
            form.chkHideNotClose.PerformClick()
            form.Close()
            ' With the option on, closing hides the window and keeps it alive, so the same form
            ' can be shown again.
            Assert.False(form.IsDisposed)
            Assert.False(form.Visible)
            form.Show()
            ' This second click turns the option off, so the Close below disposes the window.
            form.chkHideNotClose.PerformClick()
            form.Close()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub HideWhenMinimised_OnHidesTheWindowOffMinimisesIt()
        Using form = ShowMainForm()
            form.WindowState = FormWindowState.Minimized
            ' Minimising goes through the window manager, so the result shows only after its
            ' events have been handled.
            AwaitWindowManager()
            Assert.False(form.Visible)
            form.KryptonContextMenuItem8.PerformClick()
            AwaitWindowManager()
            Assert.True(form.Visible)
            ' The first half shows that hiding on minimise is on by default, so this click turns
            ' it off.
            form.chkHideOnMinimise.PerformClick()
            form.WindowState = FormWindowState.Minimized
            AwaitWindowManager()
            Assert.True(form.Visible)
            Assert.Equal(FormWindowState.Minimized, form.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysShowTaskbarIcon_OffShowsTheIconOnlyWhileHidden()
        Using form = ShowMainForm()
            ' By default the tray icon shows even while the window is visible.
            Assert.True(form.icoTaskbar.Visible)
            form.chkTaskbarIcon.PerformClick()
            Assert.False(form.icoTaskbar.Visible)
            form.btnHide.PerformClick()
            Assert.True(form.icoTaskbar.Visible)
            form.KryptonContextMenuItem8.PerformClick()
            ' With the option off, bringing the window back also removes the icon.
            Assert.False(form.icoTaskbar.Visible)
        End Using
        ' This form is created without ShowMainForm, so it keeps the option that the first form
        ' turned off.
        Using form As New frmMainForm()
            form.Show()
            Assert.False(form.icoTaskbar.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LaunchOnStartup_WritesAndRemovesTheRunValue()
        ' The per-user Run key, under which the program writes its path as a value named
        ' AdvancedTaskManager.
        Const run = "Software\Microsoft\Windows\CurrentVersion\Run"
        Using form = ShowMainForm()
            form.chkStartup.PerformClick()
            Assert.Equal(Application.ExecutablePath, Registry.CurrentUser.OpenSubKey(run).GetValue("AdvancedTaskManager"))
            form.chkStartup.PerformClick()
            ' GetValue gives Nothing once the value has been deleted.
            Assert.Null(Registry.CurrentUser.OpenSubKey(run).GetValue("AdvancedTaskManager"))
        End Using
    End Sub

    <Fact>
    Public Sub Exit_EndsTheProgramDespiteCloseToTaskbar()
        Using form = ShowMainForm()
            form.chkHideNotClose.PerformClick()
            ' KryptonContextMenuItem9 is the tray menu's Exit; it must dispose the window even
            ' though closing would otherwise only hide it.
            form.KryptonContextMenuItem9.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
    End Sub
End Class

' Main window of a process list: running processes appear as "name (id)" entries in a list below a
' ribbon, refreshed by a button and by a timer. Kill, priority and hide actions go through
' ForEachSelectedProcess, which reads each id back out of the entry text. Ribbon check buttons
' save options to My.Settings, and OnLoad copies them back into the buttons before the first
' refresh. The fields _exiting and _hideWhenRestored coordinate closing, minimising and the tray
' icon, so the window can hide to the tray instead of closing or minimising.
Imports ComponentFactory.Krypton
Imports ComponentFactory.Krypton.Toolkit


Public Class frmMainForm
    ''' <summary>
    ''' Used only by OnHideSelected, to hide the main window of another process by its handle.
    ''' </summary>
    Private Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    Private Const SW_HIDE As Integer = 0
    ' Set by Exit, so that Close to Taskbar doesn't hold the window open.
    Private _exiting As Boolean
    ' Set while a minimised window is restored before it hides, so that it shows again restored.
    Private _hideWhenRestored As Boolean

    Private Sub OnFormResized(ByVal sender As KryptonForm, ByVal e As System.EventArgs) Handles Me.Resize
        ' The list fills the client area below the ribbon, e.g. a client height of 500 with a 143-high
        ' ribbon gives a 357-high list at y 143.
        lstProcesses.Size = New Size(Me.ClientSize.Width, Me.ClientSize.Height - rbnMainRibbon.Size.Height)
        lstProcesses.Location = New Point(0, rbnMainRibbon.Size.Height)
    End Sub

    ''' <summary>
    ''' The ribbon's height changes when it toggles minimised mode, so the list is laid out again
    ''' just as on a resize.
    ''' </summary>
    Private Sub OnRibbonMinimiseChanged(ByVal sender As Ribbon.KryptonRibbon, ByVal e As System.EventArgs) Handles rbnMainRibbon.MinimizedModeChanged
        lstProcesses.Size = New Size(Me.ClientSize.Width, Me.ClientSize.Height - rbnMainRibbon.Size.Height)
        lstProcesses.Location = New Point(0, rbnMainRibbon.Size.Height)
    End Sub

    Private Sub OnListBoxItemSelected(ByVal sender As KryptonListBox, ByVal e As System.EventArgs) Handles lstProcesses.SelectedValueChanged
        ' With at least one entry selected the ribbon shows the "ProcessSelected" context; with
        ' none it shows no context.
        If lstProcesses.SelectedIndices.Count <> 0 Then
            rbnMainRibbon.SelectedContext = "ProcessSelected"
        ElseIf lstProcesses.SelectedIndices.Count = 0 Then
            rbnMainRibbon.SelectedContext = ""
        End If
    End Sub

    Private Sub OnSettingUpdated(ByVal sender As Ribbon.KryptonRibbonGroupButton, ByVal e As System.EventArgs) Handles chkHideNotClose.Click, chkStartup.Click, chkTaskbarIcon.Click, chkHideOnMinimise.Click, chkLargeListing.Click, chkRememberSize.Click
        ' Each button is matched by its caption, so a renamed caption stops updating its setting.
        ' Every click still saves the settings.
        Select Case sender.TextLine1
            Case "Close to Taskbar"
                My.Settings.HideNotClose = sender.Checked
            Case "Launch on Startup"
                My.Settings.Startup = sender.Checked
            Case "Always Show Taskbar Icon"
                My.Settings.TaskbarIcon = sender.Checked
            Case "Use Large List Entries"
                My.Settings.LargeListEntries = sender.Checked
                If sender.Checked Then
                    lstProcesses.ItemStyle = ButtonStyle.ListItem
                Else
                    lstProcesses.ItemStyle = ButtonStyle.BreadCrumb
                End If
            Case "Hide when Minimised"
                My.Settings.HideOnMinimise = sender.Checked
            Case "Remember Window Data"
                My.Settings.RememberWindowData = sender.Checked
        End Select
        My.Settings.Save()
    End Sub

    Private Sub OnLoad(ByVal sender As KryptonForm, ByVal e As System.EventArgs) Handles Me.Load
        chkLargeListing.Checked = My.Settings.LargeListEntries
        ' Only the large style needs setting here; the small style is left as the list already has
        ' it.
        If My.Settings.LargeListEntries Then lstProcesses.ItemStyle = ButtonStyle.ListItem
        chkHideOnMinimise.Checked = My.Settings.HideOnMinimise
        chkHideNotClose.Checked = My.Settings.HideNotClose
        chkStartup.Checked = My.Settings.Startup
        chkTaskbarIcon.Checked = My.Settings.TaskbarIcon
        chkRememberSize.Checked = My.Settings.RememberWindowData
        ' Manual start position is needed, or Windows would ignore the restored location.
        If My.Settings.RememberWindowData Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Size = My.Settings._WindowSize
            Me.Location = My.Settings._WindowLoc
        End If
        icoTaskbar.Icon = Me.Icon
        RefreshTaskList()
    End Sub

    Private Sub OnWindowClosing(ByVal sender As KryptonForm, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide. Exit sets _exiting, and any other close reason
        ' (such as Windows shutting down) goes on to close.
        If chkHideNotClose.Checked AndAlso Not _exiting AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        ElseIf My.Settings.RememberWindowData Then
            ' The normal bounds, also when the window closes minimised or maximised.
            Dim bounds = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
            My.Settings._WindowSize = bounds.Size
            My.Settings._WindowLoc = bounds.Location
        End If
    End Sub

    Private Sub OnWindowClosed(ByVal sender As KryptonForm, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Otherwise the tray icon outlives the window.
        icoTaskbar.Dispose()
    End Sub

    Private Sub OnExit(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click, KryptonContextMenuItem9.Click
        _exiting = True
        Me.Close()
    End Sub

    Private Sub OnHide(ByVal sender As Ribbon.KryptonRibbonGroupButton, ByVal e As System.EventArgs) Handles btnHide.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Show alone would bring back a window still minimised, so the state is set to Normal and the
    ''' window is brought to the front.
    ''' </summary>
    Private Sub OnShowFromTray(ByVal sender As KryptonContextMenuItem, ByVal e As System.EventArgs) Handles KryptonContextMenuItem8.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub OnTrayIconClicked(ByVal sender As NotifyIcon, ByVal e As MouseEventArgs) Handles icoTaskbar.MouseClick
        ' Left clicks do nothing; the menu opens at the cursor.
        If e.Button = MouseButtons.Right Then mnuIcon.Show(Me, Control.MousePosition)
    End Sub

    Private Sub OnMinimised(ByVal sender As KryptonForm, ByVal e As System.EventArgs) Handles Me.Resize
        ' Setting Normal raises Resize again, and that second pass takes the ElseIf branch and
        ' hides the window. The window is therefore hidden in its normal state, and OnShowFromTray
        ' brings it back restored.
        If Me.WindowState = FormWindowState.Minimized AndAlso chkHideOnMinimise.Checked Then
            _hideWhenRestored = True
            Me.WindowState = FormWindowState.Normal
        ElseIf _hideWhenRestored AndAlso Me.WindowState = FormWindowState.Normal Then
            _hideWhenRestored = False
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' The tray icon shows all the time with Always Show Taskbar Icon, else only while the window is hidden.
    ''' </summary>
    Private Sub OnTrayIconNeeded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged, chkTaskbarIcon.Click
        ' With the option off, a shown window clears the icon and a hidden one sets it.
        icoTaskbar.Visible = chkTaskbarIcon.Checked OrElse Not Me.Visible
    End Sub

    Private Sub OnStartupChanged(ByVal sender As Ribbon.KryptonRibbonGroupButton, ByVal e As System.EventArgs) Handles chkStartup.Click
        ' CreateSubKey opens the per-user Run key, or creates it if it is missing. The value,
        ' named by the product name, holds this executable's path, so Windows starts it at this
        ' user's sign-in. DeleteValue with False raises nothing if the value is not there.
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            If sender.Checked Then
                key.SetValue(Application.ProductName, Application.ExecutablePath)
            Else
                key.DeleteValue(Application.ProductName, False)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Lists the running processes by name and id; those that were selected are selected again, and
    ''' the list keeps its scroll position.
    ''' </summary>
    Private Sub RefreshTaskList()
        ' Selection and scroll position are captured before Clear, because Clear loses both.
        Dim selected = lstProcesses.SelectedItems.Cast(Of String).ToList()
        Dim top = lstProcesses.TopIndex
        lstProcesses.BeginUpdate()
        lstProcesses.Items.Clear()
        For Each p In Process.GetProcesses()
            Try
                Dim entry = p.ProcessName & " (" & p.Id & ")"
                ' Items.Add returns the new index. Because entries include the id, a process that
                ' restarts under a new id is not selected again.
                lstProcesses.SetSelected(lstProcesses.Items.Add(entry), selected.Contains(entry))
            Catch ex As InvalidOperationException
                ' It exited while the list was read.
            End Try
        Next
        ' Keeps the old scroll position within the new, possibly shorter list, e.g. a top of 80
        ' with 60 entries gives 59.
        lstProcesses.TopIndex = Math.Min(top, lstProcesses.Items.Count - 1)
        lstProcesses.EndUpdate()
        ' Clearing the list raises no selection change, and a selected process may have ended.
        OnListBoxItemSelected(lstProcesses, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The timer keeps the list current without user action; its interval is set elsewhere on the
    ''' form.
    ''' </summary>
    Private Sub OnRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click, tmrATM.Tick
        RefreshTaskList()
    End Sub

    ''' <summary>
    ''' Runs an action on each selected process; those it fails on are named in one message, and the
    ''' others still get it.
    ''' </summary>
    Private Sub ForEachSelectedProcess(ByVal action As Action(Of Process))
        Dim failures As New List(Of String)
        For Each entry As String In lstProcesses.SelectedItems
            Try
                ' The id is the text after the last "(" with ")" trimmed, e.g. "notepad (1234)"
                ' gives "1234", then 1234. Using the last "(" keeps names that contain parentheses
                ' working.
                action(Process.GetProcessById(CInt(entry.Substring(entry.LastIndexOf("("c) + 1).TrimEnd(")"c))))
            Catch ex As Exception
                failures.Add(entry & ": " & ex.Message)
            End Try
        Next
        ' One warning lists every failure, one per line, titled with the window's caption.
        If failures.Count <> 0 Then MessageBox.Show(String.Join(vbCrLf, failures), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub OnKillSelected(ByVal sender As Ribbon.KryptonRibbonGroupButton, ByVal e As System.EventArgs) Handles btnKillSel.Click
        ForEachSelectedProcess(Sub(p) p.Kill())
        ' Refreshing afterwards drops the killed entries from the list and updates the ribbon
        ' context.
        RefreshTaskList()
    End Sub

    Private Sub OnChangePriority(ByVal sender As Ribbon.KryptonRibbonGroupButton, ByVal e As System.EventArgs) Handles btnPriority.Click
        ' The dialog's command buttons are handled by OnPrioritySelected, which applies the choice
        ' to the current selection.
        tskPrioritySelect.ShowDialog()
    End Sub

    Private Sub OnPrioritySelected(ByVal sender As KryptonTaskDialogCommand, ByVal e As System.EventArgs) Handles priLow.Click, priMedLow.Click, priNormal.Click, priMedHigh.Click, priHigh.Click, priMax.Click
        Dim priority As ProcessPriorityClass
        ' The command caption picks the class; "Low" maps to Idle, the lowest class.
        Select Case sender.Text
            Case "Low"
                priority = ProcessPriorityClass.Idle
            Case "Below Normal"
                priority = ProcessPriorityClass.BelowNormal
            Case "Normal"
                priority = ProcessPriorityClass.Normal
            Case "Above Normal"
                priority = ProcessPriorityClass.AboveNormal
            Case "High"
                priority = ProcessPriorityClass.High
            Case "Realtime"
                priority = ProcessPriorityClass.RealTime
        End Select
        ' The same class is applied to every selected process. The list is not refreshed, since
        ' the entries do not show priority.
        ForEachSelectedProcess(Sub(p) p.PriorityClass = priority)
    End Sub

    Private Sub OnHideSelected(ByVal sender As Ribbon.KryptonRibbonGroupButton, ByVal e As System.EventArgs) Handles btnHideSel.Click
        ' Processes without a main window (all of them under Mono on Linux) are left alone.
        ForEachSelectedProcess(Sub(p)
                                   ' SW_HIDE hides the window without closing it or ending its
                                   ' process.
                                   If p.MainWindowHandle <> IntPtr.Zero Then ShowWindow(p.MainWindowHandle, SW_HIDE)
                               End Sub)
    End Sub

End Class

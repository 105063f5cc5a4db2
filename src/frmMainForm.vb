Imports ComponentFactory.Krypton
Imports ComponentFactory.Krypton.Toolkit


Public Class frmMainForm
    Private Sub OnFormResized(ByVal sender As KryptonForm, ByVal e As System.EventArgs) Handles Me.Resize
        ' The list fills the area below the ribbon, e.g. height 500 with a 143-high ribbon gives a
        ' 357-high list at y 143.
        lstProcesses.Size = New Size(Me.Size.Width, Me.Size.Height - rbnMainRibbon.Size.Height)
        lstProcesses.Location = New Point(0, rbnMainRibbon.Size.Height)
    End Sub

    ''' <summary>
    ''' Minimising the ribbon changes its height without a form resize, so the list is laid out
    ''' again here.
    ''' </summary>
    Private Sub OnRibbonMinimiseChanged(ByVal sender As Ribbon.KryptonRibbon, ByVal e As System.EventArgs) Handles rbnMainRibbon.MinimizedModeChanged
        lstProcesses.Size = New Size(Me.Size.Width, Me.Size.Height - rbnMainRibbon.Size.Height)
        lstProcesses.Location = New Point(0, rbnMainRibbon.Size.Height)
    End Sub

    Private Sub OnListBoxItemSelected(ByVal sender As KryptonListBox, ByVal e As System.EventArgs) Handles lstProcesses.SelectedValueChanged
        If lstProcesses.SelectedIndices.Count <> 0 Then
            ' This name must match the ContextName of cxtProcesses and tabProcesses; an empty
            ' context hides that tab again.
            rbnMainRibbon.SelectedContext = "ProcessSelected"
        ElseIf lstProcesses.SelectedIndices.Count = 0 Then
            rbnMainRibbon.SelectedContext = ""
        End If
    End Sub

    Private Sub OnSettingUpdated(ByVal sender As Ribbon.KryptonRibbonGroupButton, ByVal e As System.EventArgs) Handles chkHideNotClose.Click, chkStartup.Click, chkTaskbarIcon.Click, chkHideOnMinimise.Click, chkLargeListing.Click, chkRememberSize.Click
        ' The button caption is the key here, so renaming a caption in the designer silently stops
        ' that setting from being saved.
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
        ' Saved on every click, so a change survives an unexpected exit.
        My.Settings.Save()
    End Sub

    Private Sub OnLoad(ByVal sender As KryptonForm, ByVal e As System.EventArgs) Handles Me.Load
        chkLargeListing.Checked = My.Settings.LargeListEntries
        chkHideOnMinimise.Checked = My.Settings.HideOnMinimise
        chkHideNotClose.Checked = My.Settings.HideNotClose
        chkStartup.Checked = My.Settings.Startup
        chkTaskbarIcon.Checked = My.Settings.TaskbarIcon
        chkRememberSize.Checked = My.Settings.RememberWindowData
        ' Otherwise the designer size and centred start position stay.
        If My.Settings.RememberWindowData Then
            Me.Size = My.Settings._WindowSize
            Me.Location = My.Settings._WindowLoc
        End If
    End Sub

End Class

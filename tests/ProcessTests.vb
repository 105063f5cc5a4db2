Imports Advanced_Task_Manager

''' <summary>The Processes tab's commands and the refresh, on two child processes that each test starts itself.</summary>
Public Class ProcessTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own two sleep children that
    ''' run for 300 seconds unless a test or Dispose ends them first.
    ''' </summary>
    Private ReadOnly _first As Process = Process.Start("sleep", "300")
    Private ReadOnly _second As Process = Process.Start("sleep", "300")

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A test may already have killed a child, so only the ones still running are killed here.
        For Each child In {_first, _second}.Where(Function(c) Not c.HasExited)
            child.Kill()
        Next
    End Sub

    Private Shared Function Entry(ByVal child As Process) As String
        ' The text of a list entry is the name and then the process id in brackets, so a child
        ' with id 4321 is listed as "sleep (4321)".
        Return "sleep (" & child.Id & ")"
    End Function

    ''' <summary>Shows the window, refreshes its list and selects the given children in it.</summary>
    Private Shared Function ShowWithSelected(ByVal ParamArray children() As Process) As frmMainForm
        Dim form = ShowMainForm()
        ' The refresh is needed so that children started after the window opened are in the list.
        form.btnRefresh.PerformClick()
        For Each child In children
            ' If the entry text differs from Entry, IndexOf gives -1 and SetSelected throws, so
            ' the test fails here rather than at an assertion.
            form.lstProcesses.SetSelected(form.lstProcesses.Items.IndexOf(Entry(child)), True)
        Next
        Return form
    End Function

    <Fact>
    Public Sub Refresh_ListsChildrenAndKeepsTheSelectedOne()
        Using form = ShowWithSelected(_second)
            _first.Kill()
            ' The test waits for the exit so that the refresh below no longer finds the killed
            ' child.
            _first.WaitForExit()
            form.btnRefresh.PerformClick()
            Assert.Equal({Entry(_second)}, form.lstProcesses.SelectedItems.Cast(Of String)())
            Assert.DoesNotContain(Entry(_first), form.lstProcesses.Items.Cast(Of String)())
            ' An entry is still selected after the refresh, so the Processes tab's context stays
            ' chosen.
            Assert.Equal("ProcessSelected", form.rbnMainRibbon.SelectedContext)
        End Using
    End Sub

    <Fact>
    Public Sub KillSelected_EndsThemAndReportsOneThatHadExited()
        Using form = ShowWithSelected(_first, _second)
            _first.Kill()
            ' The first child has already exited when the kill command runs, so the program must
            ' report it and still end the second one.
            _first.WaitForExit()
            Dim report As String = Nothing
            Answer = Sub(box)
                         ' Mono's message box keeps its text in this field.
                         report = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                         ' Closing the box lets PerformClick return.
                         box.Close()
                     End Sub
            form.btnKillSel.PerformClick()
            ' WaitForExit(5000) gives False if the second child still runs after five seconds.
            Assert.True(_second.WaitForExit(5000))
            Assert.StartsWith(Entry(_first), report)
            Assert.DoesNotContain(Entry(_second), report)
            Assert.DoesNotContain(Entry(_second), form.lstProcesses.Items.Cast(Of String)())
            ' Both ended entries leave the list, so nothing is selected and the context becomes
            ' empty.
            Assert.Equal("", form.rbnMainRibbon.SelectedContext)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePriority_SetsTheCommandChosenInTheDialog()
        Using form = ShowWithSelected(_first)
            Answer = Sub(dialog)
                         ' This checks that the dialog answered is the priority task dialog.
                         Assert.Equal(form.tskPrioritySelect.WindowTitle, dialog.Text)
                         ' The stub task dialog puts one panel first and gives a button to each
                         ' command. Clicking "Below Normal" raises that command's Click and then
                         ' closes the dialog with its DialogResult.
                         dialog.Controls(0).Controls.OfType(Of Button)().Single(Function(b) b.Text = "Below Normal").PerformClick()
                     End Sub
            form.btnPriority.PerformClick()
            ' Refresh drops the cached process data, so PriorityClass is read again.
            _first.Refresh()
            Assert.Equal(ProcessPriorityClass.BelowNormal, _first.PriorityClass)
        End Using
    End Sub

    <Fact>
    Public Sub HideSelected_LeavesAProcessWithoutAMainWindowAlone()
        Using form = ShowWithSelected(_first)
            form.btnHideSel.PerformClick()
            ' sleep has no main window, so hiding it must open no dialog at all, not even an
            ' error.
            Assert.Equal(0, DialogsShown)
            Assert.False(_first.HasExited)
        End Using
    End Sub
End Class

Imports Advanced_Task_Manager

''' <summary>The process jobs, on child processes that the tests start themselves.</summary>
Public Class ProcessTests
    Implements IDisposable
    Private ReadOnly _children As New List(Of Process)

    Private Function StartChild() As Process
        Dim child = Process.Start("sleep", "300")
        _children.Add(child)
        Return child
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each child In _children.Where(Function(c) Not c.HasExited)
            child.Kill()
        Next
    End Sub

    <Fact>
    Public Sub Refresh_ListsChildrenAndKeepsTheSelectedOne()
        Using form = ShowMainForm()
            Dim first = StartChild(), second = StartChild()
            form.btnRefresh.PerformClick()
            SelectEntry(form, second)
            first.Kill()
            first.WaitForExit()
            form.btnRefresh.PerformClick()
            Assert.Equal({"sleep (" & second.Id & ")"}, form.lstProcesses.SelectedItems.Cast(Of String)())
            Assert.DoesNotContain("sleep (" & first.Id & ")", form.lstProcesses.Items.Cast(Of String)())
            Assert.Equal("ProcessSelected", form.rbnMainRibbon.SelectedContext)
        End Using
    End Sub

    <Fact>
    Public Sub KillSelected_EndsThemAndReportsOneThatHadExited()
        Using form = ShowMainForm()
            Dim gone = StartChild(), running = StartChild()
            form.btnRefresh.PerformClick()
            SelectEntry(form, gone)
            SelectEntry(form, running)
            gone.Kill()
            gone.WaitForExit()
            Dim report As String = Nothing
            Answer = Sub(box)
                         ' Mono's message box keeps its text in this field.
                         report = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                         box.Close()
                     End Sub
            form.btnKillSel.PerformClick()
            Assert.True(running.WaitForExit(5000))
            Assert.StartsWith("sleep (" & gone.Id & ")", report)
            Assert.DoesNotContain("sleep (" & running.Id & ")", report)
            Assert.DoesNotContain("sleep (" & running.Id & ")", form.lstProcesses.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub ChangePriority_SetsTheCommandChosenInTheDialog()
        Using form = ShowMainForm()
            Dim child = StartChild()
            form.btnRefresh.PerformClick()
            SelectEntry(form, child)
            Answer = Sub(dialog)
                         Assert.Equal(form.tskPrioritySelect.WindowTitle, dialog.Text)
                         dialog.Controls(0).Controls.OfType(Of Button)().Single(Function(b) b.Text = "Below Normal").PerformClick()
                     End Sub
            form.btnPriority.PerformClick()
            child.Refresh()
            Assert.Equal(ProcessPriorityClass.BelowNormal, child.PriorityClass)
        End Using
    End Sub

    <Fact>
    Public Sub HideSelected_LeavesAProcessWithoutAMainWindowAlone()
        Using form = ShowMainForm()
            Dim child = StartChild()
            form.btnRefresh.PerformClick()
            SelectEntry(form, child)
            form.btnHideSel.PerformClick()
            Assert.Equal(0, DialogsShown)
            Assert.False(child.HasExited)
        End Using
    End Sub
End Class

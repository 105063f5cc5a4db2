Imports Advanced_Task_Manager

' The windows share one display and My.Settings, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestSupport
    ''' <summary>Answers the next dialog that opens over the window; with none set, a dialog is closed.</summary>
    Friend Answer As Action(Of Form)
    Friend DialogsShown As Integer

    Friend ReadOnly Property Settings As Advanced_Task_Manager.My.MySettings
        Get
            Return Advanced_Task_Manager.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Shows a new main window on the default settings, as the program does at its start.</summary>
    Friend Function ShowMainForm() As frmMainForm
        ' Mono's Settings.Reset() leaves the values as they are.
        For Each setting As Configuration.SettingsProperty In Settings.Properties
            Settings(setting.Name) = ComponentModel.TypeDescriptor.GetConverter(setting.PropertyType).ConvertFromInvariantString(CStr(setting.DefaultValue))
        Next
        Answer = Nothing
        DialogsShown = 0
        Dim form As New frmMainForm()
        Dim onIdle As EventHandler = Sub()
                                         For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot form).ToList()
                                             DialogsShown += 1
                                             If Answer Is Nothing Then dialog.Close() Else Answer(dialog)
                                         Next
                                     End Sub
        AddHandler Application.Idle, onIdle
        AddHandler form.Disposed, Sub() RemoveHandler Application.Idle, onIdle
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Gives the window manager a second to answer a change of the window's state.</summary>
    Friend Sub AwaitWindowManager()
        Dim until = Date.Now.AddSeconds(1)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Module

Namespace My

    'The user settings that frmMainForm reads and writes.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property HideNotClose() As Boolean
            Get
                Return CType(Me("HideNotClose"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HideNotClose") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Startup() As Boolean
            Get
                Return CType(Me("Startup"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Startup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property TaskbarIcon() As Boolean
            Get
                Return CType(Me("TaskbarIcon"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TaskbarIcon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property LargeListEntries() As Boolean
            Get
                Return CType(Me("LargeListEntries"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("LargeListEntries") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property HideOnMinimise() As Boolean
            Get
                Return CType(Me("HideOnMinimise"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HideOnMinimise") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property RememberWindowData() As Boolean
            Get
                Return CType(Me("RememberWindowData"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("RememberWindowData") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("642, 489")> _
        Public Property _WindowSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("_WindowSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("_WindowSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50, 50")> _
        Public Property _WindowLoc() As Global.System.Drawing.Point
            Get
                Return CType(Me("_WindowLoc"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("_WindowLoc") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Advanced_Task_Manager.My.MySettings
            Get
                Return Global.Advanced_Task_Manager.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

Public Class Hook
    ''' <summary>
    ''' All four events share one handler, so any of them counts as activity. KeyDown is not hooked,
    ''' so a held key registers only when it is released.
    ''' </summary>
    Public Shared Sub HookEvents()          'hooks with windows events to identify mouse and keyboar usage
        AddHandler Gma.UserActivityMonitor.HookManager.KeyUp, AddressOf HookManager_Event  'Hooks keyboar events (Up only) 
        AddHandler Gma.UserActivityMonitor.HookManager.MouseMove, AddressOf HookManager_Event 'Hooks Mouse events (Move)
        AddHandler Gma.UserActivityMonitor.HookManager.MouseUp, AddressOf HookManager_Event 'Hooks Mouse events (Click)
        AddHandler Gma.UserActivityMonitor.HookManager.MouseWheel, AddressOf HookManager_Event 'Hooks Mouse events (Scroll)
        'They call a method
    End Sub
    Public Shared Sub HookManager_Event(ByVal sender As Object, ByVal e As EventArgs)    'Called on every mouse and keyboar event
        ' Only the time of day is kept, with no date. Cycle subtracts it from Now.TimeOfDay.
        ErgoClock.Program.PC_Event = Now.TimeOfDay    'Set the TimeSpan to the most recent action time
    End Sub
End Class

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
        ' The date is kept with the time, so Cycle's Now - PC_Event holds across midnight.
        ErgoClock.Program.PC_Event = Now    'Set the Date to the most recent action time
    End Sub
End Class

''' <summary>
''' Stand-in for the Gma.UserActivityMonitor global keyboard and mouse hook library, whose Windows
''' hooks cannot run here. MouseMove is raised when polling finds that the desktop pointer has moved
''' (Control.MousePosition sees the whole X display); KeyUp, MouseUp and MouseWheel are raised for
''' input that reaches this program's own windows.
''' </summary>
Public Class HookManager
    Implements IMessageFilter

    Public Shared Event KeyUp As KeyEventHandler
    Public Shared Event MouseMove As MouseEventHandler
    Public Shared Event MouseUp As MouseEventHandler
    Public Shared Event MouseWheel As MouseEventHandler

    Private Shared WithEvents Poll As New Timer With {.Interval = 200, .Enabled = True}
    Private Shared LastPosition As Point = Control.MousePosition

    Shared Sub New()
        Application.AddMessageFilter(New HookManager)
    End Sub

    Private Shared Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        If Control.MousePosition <> LastPosition Then
            LastPosition = Control.MousePosition
            RaiseEvent MouseMove(Nothing, New MouseEventArgs(Control.MouseButtons, 0, LastPosition.X, LastPosition.Y, 0))
        End If
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        Dim p As Point = Control.MousePosition
        Select Case m.Msg
            Case &H101      'WM_KEYUP
                RaiseEvent KeyUp(Nothing, New KeyEventArgs(CType(m.WParam.ToInt32(), Keys)))
            Case &H202, &H205, &H208        'WM_LBUTTONUP, WM_RBUTTONUP, WM_MBUTTONUP
                RaiseEvent MouseUp(Nothing, New MouseEventArgs(If(m.Msg = &H202, MouseButtons.Left, If(m.Msg = &H205, MouseButtons.Right, MouseButtons.Middle)), 1, p.X, p.Y, 0))
            Case &H20A      'WM_MOUSEWHEEL: the delta is the high word of WParam
                RaiseEvent MouseWheel(Nothing, New MouseEventArgs(MouseButtons.None, 0, p.X, p.Y, CInt(m.WParam.ToInt64() >> 16)))
        End Select
        Return False
    End Function
End Class

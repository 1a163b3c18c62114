''' <summary>
''' Activity as Hook notes it, and the main timer's tick: the pop-up on activity on a weekday, a
''' restart otherwise.
''' </summary>
Public Class CycleTests
    Inherits DataFolderTest

    <Fact>
    Public Sub PointerMove_IsNotedAsActivity()
        Hook.HookEvents()
        ErgoClock.Program.PC_Event = TimeSpan.Zero

        Cursor.Position = New Drawing.Point(Cursor.Position.X Mod 100 + 10, 50)
        Dim start As Date = Now
        Do While ErgoClock.Program.PC_Event = TimeSpan.Zero And (Now - start).TotalSeconds < 5
            Application.DoEvents()
        Loop

        Assert.InRange((Now.TimeOfDay - ErgoClock.Program.PC_Event).TotalSeconds, 0, 5)
    End Sub

    <Fact>
    Public Sub Tick_AfterActivity_OpensPopUpOnWeekdays()
        Cycle.startTimer()
        ErgoClock.Program.PC_Event = Now.TimeOfDay

        Cycle.tempTimer_Tick(Nothing, EventArgs.Empty)

        If Today = DayOfWeek.Saturday Or Today = DayOfWeek.Sunday Then
            Assert.False(My.Forms.FrmPop.Visible)
            Assert.Contains("Conditions not met", Log())
        Else
            Assert.True(My.Forms.FrmPop.Visible)
            Assert.Contains("Pop up Exercise", Log())
            Assert.False(Cycle.temptimer.Enabled)
        End If
    End Sub

    <Fact>
    Public Sub Tick_WhenIdle_RestartsTheTimer()
        Setting("Inactive", "0")
        Cycle.startTimer()
        ErgoClock.Program.PC_Event = Now.TimeOfDay

        Cycle.tempTimer_Tick(Nothing, EventArgs.Empty)

        Assert.False(My.Forms.FrmPop.Visible)
        Assert.Contains("Conditions not met", Log())
        Assert.True(Cycle.temptimer.Enabled)
    End Sub
End Class

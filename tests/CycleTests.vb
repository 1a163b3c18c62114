''' <summary>
''' Activity as Hook notes it, and the main timer's tick: the pop-up on activity on a weekday, a
''' restart otherwise.
''' </summary>
Public Class CycleTests
    Inherits DataFolderTest

    <Fact>
    Public Sub PointerMove_IsNotedAsActivity()
        Hook.HookEvents()
        ErgoClock.Program.PC_Event = Date.MinValue

        Cursor.Position = New Drawing.Point(Cursor.Position.X Mod 100 + 10, 50)
        Dim start As Date = Now
        Do While ErgoClock.Program.PC_Event = Date.MinValue And (Now - start).TotalSeconds < 5
            Application.DoEvents()
        Loop

        Assert.InRange((Now - ErgoClock.Program.PC_Event).TotalSeconds, 0, 5)
    End Sub

    <Fact>
    Public Sub Tick_AfterActivity_OpensPopUpOnWeekdays()
        Cycle.startTimer()
        ErgoClock.Program.PC_Event = Now

        Cycle.mainTimer_Tick(Nothing, EventArgs.Empty)

        If Today = DayOfWeek.Saturday Or Today = DayOfWeek.Sunday Then
            Assert.False(My.Forms.FrmPop.Visible)
            Assert.Contains("Conditions not met", Log())
        Else
            Assert.True(My.Forms.FrmPop.Visible)
            Assert.Contains("Pop up Exercise", Log())
            Assert.False(Cycle.mainTimer.Enabled)
        End If
    End Sub

    <Fact>
    Public Sub Tick_WhenIdle_RestartsTheTimer()
        Setting("Inactive", "0")
        Cycle.startTimer()
        ErgoClock.Program.PC_Event = Now

        Cycle.mainTimer_Tick(Nothing, EventArgs.Empty)

        Assert.False(My.Forms.FrmPop.Visible)
        Assert.Contains("Conditions not met", Log())
        Assert.True(Cycle.mainTimer.Enabled)

        ' Last active yesterday at a later time of day than now: idle for almost a day.
        Setting("Inactive", "5")
        Cycle.startTimer()
        ErgoClock.Program.PC_Event = Now.AddDays(-1).AddMinutes(1)

        Cycle.mainTimer_Tick(Nothing, EventArgs.Empty)

        Assert.False(My.Forms.FrmPop.Visible)
    End Sub
End Class

''' <summary>
''' The exercise pop-up: its Load and countdown, and what Done, Close and More record.
''' </summary>
Public Class PopTests
    Inherits DataFolderTest

    ''' <summary>
    ''' The cycle is started first so each test can check whether Done, Close or More leaves the
    ''' main timer running or stopped.
    ''' </summary>
    Private Function ShowPopUp() As FrmPop
        Cycle.startTimer()
        My.Forms.FrmPop.Show(My.Forms.frmMain)
        Return My.Forms.FrmPop
    End Function

    <Fact>
    Public Sub Load_StartsTheCountdownAt5_AndEmptiesALaterWeekdaysDoneFile()
        ' Weekday numbers run from Sunday 0 to Saturday 6. A week-old record is planted in
        ' Saturday's done file only on days before Saturday, and the pop-up's Load is expected to
        ' empty it.
        If Today < 6 Then WriteRecords("ExercisesDone6.xml", Now.AddDays(-7), 1)
        Dim pop As FrmPop = ShowPopUp()
        Activate(pop)
        Assert.Equal(5, FrmPop.count)
        Assert.Contains("(5)", pop.Button2.Text)

        ' The tick is called by hand rather than waited for, so exactly one tick happens and the
        ' count goes from 5 to 4.
        pop.countdownTimer_Tick(Nothing, EventArgs.Empty)

        Assert.Equal(4, FrmPop.count)
        Assert.Contains("(4)", pop.Button2.Text)
        Assert.Empty(Records("ExercisesDone6.xml"))

        ' Focus leaves and comes back: the countdown restarts, and only one timer counts down.
        My.Forms.frmInfo.Show()
        Activate(My.Forms.frmInfo)
        Activate(pop)
        ' Reactivation restarts the count at 5, and within this wait it must have dropped by
        ' exactly one to 4. A countdown timer left running from the first activation would take it
        ' further.
        Dim start As Date = Now
        Do While (Now - start).TotalSeconds < 1.5
            Application.DoEvents()
        Loop
        Assert.Equal(4, FrmPop.count)
    End Sub

    <Fact>
    Public Sub Done_RecordsTheShownExerciseAsPresentedAndDone()
        ' Button2 is Done. With the copied empty files, the shown exercise becomes the single
        ' record in both of today's files.
        ShowPopUp().Button2.PerformClick()

        Dim presented As Integer() = Records("ExercisesPresented" & Today & ".xml")
        Assert.Single(presented)
        Assert.Equal(presented, Records("ExercisesDone" & Today & ".xml"))
        Assert.False(My.Forms.FrmPop.Visible)
        Assert.True(Cycle.mainTimer.Enabled)
    End Sub

    <Fact>
    Public Sub Close_RecordsTheShownExerciseAsPresentedOnly()
        ' Button1 is Close, which records the exercise as presented but leaves today's done file
        ' empty.
        ShowPopUp().Button1.PerformClick()

        Assert.Single(Records("ExercisesPresented" & Today & ".xml"))
        Assert.Empty(Records("ExercisesDone" & Today & ".xml"))
        Assert.True(Cycle.mainTimer.Enabled)
    End Sub

    <Fact>
    Public Sub More_RecordsBoth_OpensTheFullView_AndItsCloseRestartsTheCycle()
        ' Statistics and info are opened first so the test can show that More hides them while the
        ' full view is up.
        My.Forms.frmStats.Show(My.Forms.frmMain)
        My.Forms.frmStats.butInfo.PerformClick()
        Assert.True(My.Forms.frmInfo.Visible)

        ShowPopUp().butMore.PerformClick()

        Assert.Single(Records("ExercisesPresented" & Today & ".xml"))
        Assert.Single(Records("ExercisesDone" & Today & ".xml"))
        Assert.True(My.Forms.frmEx.Visible)
        Assert.NotNull(My.Forms.frmEx.DetExImg.Image)
        Assert.False(My.Forms.frmInfo.Visible)
        Assert.False(My.Forms.frmStats.Visible)
        Assert.False(Cycle.mainTimer.Enabled)

        ' Closing the full view runs its FormClosed handler, which restarts the main timer. The
        ' log's last line shows that.
        My.Forms.frmEx.Close()
        Application.DoEvents()

        Assert.True(Cycle.mainTimer.Enabled)
        Assert.EndsWith("Main timer started", Log().TrimEnd())
    End Sub

    <Fact>
    Public Sub PopUp_ShowsAnExerciseNotDoneToday_AndDoneAppendsToTodaysRecords()
        ' Exercises 0 and 2 are already done today, so the pop-up must offer another exercise. The
        ' expected 1 is appended after the existing records, keeping their order.
        WriteRecords("ExercisesPresented" & Today & ".xml", Now, 0, 2)
        WriteRecords("ExercisesDone" & Today & ".xml", Now, 0, 2)

        ShowPopUp().Button2.PerformClick()

        Assert.Equal(New Integer() {0, 2, 1}, Records("ExercisesPresented" & Today & ".xml"))
        Assert.Equal(New Integer() {0, 2, 1}, Records("ExercisesDone" & Today & ".xml"))
    End Sub

    <Fact>
    Public Sub Done_ReplacesAnEarlierWeeksRecords()
        ' Records dated seven days ago sit in today's weekday file. Done replaces them instead of
        ' appending, leaving one record in each file.
        WriteRecords("ExercisesPresented" & Today & ".xml", Now.AddDays(-7), 0, 1)
        WriteRecords("ExercisesDone" & Today & ".xml", Now.AddDays(-7), 0, 1)

        ShowPopUp().Button2.PerformClick()

        Assert.Single(Records("ExercisesPresented" & Today & ".xml"))
        Assert.Single(Records("ExercisesDone" & Today & ".xml"))
    End Sub
End Class

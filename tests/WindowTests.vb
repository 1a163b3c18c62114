''' <summary>
''' The statistics and settings windows, and the error log.
''' </summary>
Public Class WindowTests
    Inherits DataFolderTest

    <Fact>
    Public Sub Statistics_CountsEachWeekdaysRecords_AndRereadsThemOnActivation()
        ' Weekday 3 is Wednesday. Rows start at Monday, so Wednesday is row index 2, while
        ' Monday's row reads 0 from its copied file.
        WriteRecords("ExercisesPresented3.xml", Now, 0, 1)
        WriteRecords("ExercisesDone3.xml", Now, 1)

        My.Forms.frmStats.Show(My.Forms.frmMain)
        Dim wednesday As ListViewItem = My.Forms.frmStats.lvStats.Items(2)
        Assert.Equal({"Wednesday", "2", "1"}, wednesday.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        Assert.Equal("0", My.Forms.frmStats.lvStats.Items(0).SubItems(1).Text)

        ' The file is rewritten while the window is open, so only the reread on activation can
        ' make the row show 3.
        WriteRecords("ExercisesPresented3.xml", Now, 0, 1, 2)
        Activate(My.Forms.frmStats)
        Assert.Equal("3", My.Forms.frmStats.lvStats.Items(2).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub Settings_SavesTheFields_KeepsTC_AndTheNextCycleUsesTheInterval()
        Setting("TC", "true")
        My.Forms.frmStats.Show(My.Forms.frmMain)
        My.Forms.frmStats.butSettings.PerformClick()
        Dim window As frmSet = My.Forms.frmSet
        ' 20 is the interval held in the copied Settings.xml.
        Assert.Equal("20", window.txtInterval.Text)

        window.txtInterval.Text = "3"
        window.txtEmail.Text = "user@example.org"
        window.butSave.PerformClick()

        Dim stored As Settings = Settings()
        Assert.Equal(3, stored.Interval)
        Assert.Equal("user@example.org", stored.Email)
        Assert.True(stored.TC)
        ' Restarting the cycle rereads the saved Interval as minutes: 3 gives 3 * 60000 = 180000
        ' ms.
        Cycle.startTimer()
        Assert.Equal(3 * 60000, Cycle.mainTimer.Interval)
    End Sub

    <Fact>
    Public Sub LogError_AppendsEachLineAfterTheLast()
        LogError.logError("first")
        LogError.logError("second")

        ' Splitting on both CR and LF with empty entries dropped handles either line ending. The
        ' two new entries must be the last two lines, each ending in " - " and its message, after
        ' whatever the log already held.
        Dim lines As String() = Log().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.EndsWith(" - first", lines(lines.Length - 2))
        Assert.EndsWith(" - second", lines(lines.Length - 1))
    End Sub
End Class

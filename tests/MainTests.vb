''' <summary>
''' The start (frmMain's Load), the tray menu's Open and the terms window.
''' </summary>
Public Class MainTests
    Inherits DataFolderTest

    <Fact>
    Public Sub Start_OpensTermsUntilAgreed_ThenStatistics()
        ' The copied Settings.xml does not record agreement, so showing the main form opens the
        ' terms window instead of statistics. DoEvents lets the Load and the shows it triggers run
        ' before the checks.
        My.Forms.frmMain.Show()
        Application.DoEvents()
        Assert.True(My.Forms.TC.Visible)
        Assert.False(My.Forms.frmStats.Visible)

        ' Disposing both forms makes the next My.Forms access create fresh instances, so Load runs
        ' again and reads the edited Settings.xml.
        My.Forms.TC.Dispose()
        My.Forms.frmMain.Dispose()
        Setting("TC", "true")
        My.Forms.frmMain.Show()
        Application.DoEvents()
        Assert.True(My.Forms.frmStats.Visible)
        Assert.False(My.Forms.TC.Visible)

        ' An empty settings file counts as not agreed.
        My.Forms.frmStats.Dispose()
        My.Forms.frmMain.Dispose()
        File.WriteAllText(DataFile("Settings.xml"), "")
        My.Forms.frmMain.Show()
        Application.DoEvents()
        Assert.True(My.Forms.TC.Visible)
    End Sub

    <Fact>
    Public Sub TrayOpen_ShowsStatistics()
        ' Agreement is stored first so the start opens statistics. That window is then closed, so
        ' its Visible check afterwards can only pass if the tray item reopened it.
        Setting("TC", "true")
        My.Forms.frmMain.Show()
        Application.DoEvents()
        My.Forms.frmStats.Close()
        Application.DoEvents()

        ' Items(0) is the tray menu's Open entry.
        My.Forms.frmMain.CMenu.Items(0).PerformClick()

        Assert.True(My.Forms.frmStats.Visible)
    End Sub

    <Fact>
    Public Sub TermsAgree_StoresTC_KeepsOtherSettings_AndOpensStatistics()
        ' Interval is changed before agreeing so the stored file shows that Agree wrote back what
        ' it read. Inactive is expected to stay at its copied value, 5.
        Setting("Interval", "7")
        My.Forms.frmMain.Show()
        Application.DoEvents()

        My.Forms.TC.butAgree.PerformClick()

        Dim stored As Settings = Settings()
        Assert.True(stored.TC)
        Assert.Equal(7, stored.Interval)
        Assert.Equal(5, stored.Inactive)
        Assert.True(My.Forms.frmStats.Visible)
        Assert.False(My.Forms.TC.Visible)
    End Sub
End Class
